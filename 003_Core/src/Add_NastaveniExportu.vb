Imports System.ComponentModel
Imports Core.CurrentConnection

Public Class Add_NastaveniExportu
    ''' <summary>
    ''' Primary key of the DOPRAVA_CIS_Dopravci row that this form edits. The constructor always
    ''' replaces the -1 default, and both Nacist and Ulozit select their row by this value.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        ' InitializeComponent runs first so that the controls exist before Nacist fills them; the
        ' ID must be stored before that call, because Nacist builds its query from iID.
        iID = ID
        Me.AddNewMode = AddNewMode
        Call Nacist()
    End Sub
    Public Sub Nacist()
        Dim rst As New ADODB.Recordset
        ' Only one row can match, because the query filters on ID. If no row matches, EOF is true,
        ' and every control keeps its designer value.
        rst.Open("SELECT * from DOPRAVA_CIS_Dopravci WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' Concatenating with "" turns a database Null into a string, so Trim never receives
            ' Null and an empty column shows as an empty box.
            TxtNazev.Text = Trim(rst.Fields("Nazev").Value & "")
            txtemail.Text = Trim(rst.Fields("email").Value & "")
            txtSubject.Text = Trim(rst.Fields("predmet").Value & "")
            txtWebServiceURL.Text = Trim(rst.Fields("WebServiceURL").Value & "")

            ' A flag counts as on only when its numeric value is exactly 1. A Null or empty flag
            ' becomes "", which Val reads as 0, so the box is unchecked. Example: a stored 1
            ' checks the box, while 0 or Null clears it.
            If Val(rst.Fields("odeslat").Value & "") = 1 Then
                chkemail.Checked = True
            Else
                chkemail.Checked = False
                ' With email sending off, this branch disables the email inputs and also the three
                ' FTP inputs, whatever the FTP flag holds.
                txtemail.Enabled = False
                txtSubject.Enabled = False
                txtemailtext.Enabled = False
                txtftppass.Enabled = False
                txtftpuser.Enabled = False
                txtftpserver.Enabled = False
            End If
            If Val(rst.Fields("odeslatftp").Value & "") = 1 Then
                chkftp.Checked = True
            Else
                chkftp.Checked = False
                txtftppass.Enabled = False
                txtftpuser.Enabled = False
                txtftpserver.Enabled = False
            End If
            ' The web service flag follows the same 1-or-other rule, and the URL box is editable
            ' only while it is on.
            If Val(rst.Fields("OdeslatWebService").Value & "") = 1 Then
                chkUseWebService.Checked = True
                txtWebServiceURL.Enabled = True
            Else
                chkUseWebService.Checked = False
                txtWebServiceURL.Enabled = False
            End If

            ' The FTP and email text values are filled in regardless of the flags, so a disabled
            ' field still shows its stored value.
            txtftpserver.Text = Trim(rst.Fields("ftpserver").Value & "")
            txtftpuser.Text = Trim(rst.Fields("ftpuser").Value & "")
            txtftppass.Text = Trim(rst.Fields("ftppass").Value & "")
            txtemailtext.Text = Trim(rst.Fields("text").Value & "")
        End If
        rst.Close()
        rst = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rst As New ADODB.Recordset
        ' The recordset is opened with an optimistic lock so that the field assignments below can
        ' be written back by Update.
        rst.Open("SELECT * from DOPRAVA_CIS_Dopravci WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            rst.Fields("Nazev").Value = TxtNazev.Text
            rst.Fields("email").Value = txtemail.Text
            rst.Fields("predmet").Value = txtSubject.Text
            rst.Fields("ftpserver").Value = txtftpserver.Text
            rst.Fields("ftpuser").Value = txtftpuser.Text
            rst.Fields("ftppass").Value = txtftppass.Text
            rst.Fields("text").Value = txtemailtext.Text
            rst.Fields("WebServiceURL").Value = txtWebServiceURL.Text
            ' Flags are written as 1 or 0, which matches the Val(...) = 1 test in Nacist, so a
            ' save followed by a reload restores the same check states.
            If chkemail.Checked = True Then
                rst.Fields("odeslat").Value = 1
            Else
                rst.Fields("odeslat").Value = 0
            End If
            If chkftp.Checked = True Then
                rst.Fields("odeslatftp").Value = 1
            Else
                rst.Fields("odeslatftp").Value = 0
            End If
            If chkUseWebService.Checked = True Then
                rst.Fields("OdeslatWebService").Value = 1
            Else
                rst.Fields("OdeslatWebService").Value = 0
            End If


        End If

        rst.Update()
        rst.Close()
        rst = Nothing
    End Sub

    Private Function ValidateForm() As Boolean
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Saving happens before DialogResult is set, so a caller that sees OK can reload the row
        ' and get the values just written.
        Call Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub

    Private Sub DeleteOnCancelNew()

    End Sub

   
    Private Sub UltraTextEditor3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.ValueChanged

    End Sub

    Private Sub UltraTabPageControl3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles UltraTabPageControl3.Paint

    End Sub

    Private Sub Add_NastaveniExportu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The FTP password starts masked, and the reveal box starts unchecked, so the mask and the
        ' check box agree when the form opens.
        txtftppass.PasswordChar = "*"
        chcksafepass.Checked = False

    End Sub

    Private Sub UltraTabPageControl2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles UltraTabPageControl2.Paint

    End Sub

    Private Sub chcksafepass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chcksafepass.CheckedChanged
        ' A checked reveal box shows the password in clear text; unchecking it masks the password
        ' again with asterisks.
        If chcksafepass.Checked = True Then
            txtftppass.PasswordChar = ""
        Else
            txtftppass.PasswordChar = "*"
        End If
    End Sub

    Private Sub chkemail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkemail.CheckedChanged
        ' Only the three email inputs follow this box; the FTP inputs have their own handler
        ' below.
        If chkemail.Checked = True Then

            txtemail.Enabled = True
            txtSubject.Enabled = True
            txtemailtext.Enabled = True
        Else
            txtemail.Enabled = False
            txtSubject.Enabled = False
            txtemailtext.Enabled = False
        End If
    End Sub

    Private Sub chkftp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkftp.CheckedChanged
        If chkftp.Checked = True Then

            txtftppass.Enabled = True
            txtftpuser.Enabled = True
            txtftpserver.Enabled = True
        Else
            txtftppass.Enabled = False
            txtftpuser.Enabled = False
            txtftpserver.Enabled = False
        End If
    End Sub

    Private Sub test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles test.Click
        ' An empty server name is rejected before any connection is tried.
        If txtftpserver.Text <> "" Then
            Dim res As Boolean
            ' The test uses the current, unsaved text of the three FTP boxes, so settings can be
            ' checked before pressing OK.
            res = Communication.ftp.Ftpclient.TestFtpServer(txtftpserver.Text, txtftpuser.Text, txtftppass.Text)


            ' The Boolean result only chooses which localized message appears, an information
            ' message on success or a critical one on failure; nothing is saved here.
            If res = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:1438#>"), MsgBoxStyle.Information)
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:1439#>"), MsgBoxStyle.Critical)
            End If
        Else
            MsgBox(Translator.LocalizedStringByKey("<LS:1440#>"), MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub chkUseWebService_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWebService.CheckedChanged
        ' While the box is checked, the URL field is enabled, and it is disabled when the box is
        ' unchecked, the same rule that Nacist applies when loading.
        If chkUseWebService.Checked = True Then
            chkUseWebService.Checked = True
            txtWebServiceURL.Enabled = True
        Else
            chkUseWebService.Checked = False
            txtWebServiceURL.Enabled = False
        End If
    End Sub
End Class
