' Lets the user pick a connection script file (*.ns) from a configured folder and a UI language,
' then checks and opens the database connections that file describes before the dialog may close.
' Nacist fills both combos from the folder and from saved settings. Pressing OK, or having
' auto-connect checked at load, sets DialogResult, and FormClosing then runs TestScript.
' TestScript reads the chosen file through GetConnectFile, probes the main database, and opens
' ADODB and SqlClient connections to the main and files databases. When every step succeeds, the
' connections are published to Connections and Ulozit saves the choices; otherwise closing is
' cancelled.
Option Explicit On
Friend Class frmConnect
    '------- Private Atributy -------'
    Dim iLangID As Integer
    '-------------------------------------------'
    ' ---------------------- Translate DARs
    '-------------------------------------------' 
    Private Sub Translate()
        ' Layout is suspended so all captions change in one pass; the window title is set after
        ' TranslateContainer so it keeps its own string.
        Me.SuspendLayout()

        AxCaption1.Description = Translator.LocalizedString(26)
        AxCaption1.Caption = Translator.LocalizedString(25)

        Translator.TranslateContainer(Me)
        Me.Text = Translator.LocalizedString(20)
        Me.ResumeLayout()
    End Sub
    '-------------------------------------------'
    ' ---------------------- Konstruktor
    '-------------------------------------------'
    Public Sub New()
        ' Kalli navrhar (designer)
        InitializeComponent()
        ' The progress bar stays hidden until TestScript shows it.
        UP1.Visible = False ' BacControl

        ' Loading here means ChkAutoConnect already holds its saved value when the Load handler
        ' checks it.
        Nacist()
    End Sub
    '-------------------------------------------'
    ' ---------------------- Naplnit combo spojeni
    '-------------------------------------------' 
    Private Sub Nacist()
        Try
            'Naplnit jazyky
            FillLanguageCombo()

            CboPripojeni.Items.Clear()
            ' The placeholder keyed "_" is added first, so the list is not empty even when the
            ' folder holds no scripts.
            CboPripojeni.Items.Add("_", "<---<není>--->")
            Dim cFileName, cPath As String
            ' The script folder defaults to the application directory; the trailing backslash lets
            ' file names be appended directly.
            cPath = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "SCRIPT_PATH", My.Application.Info.DirectoryPath) & "\"

            ' Dir with a pattern starts the listing; each later Dir() returns the next match, and
            ' an empty string ends the loop.
            cFileName = Dir(cPath & "*.ns", FileAttribute.Normal)
            While cFileName <> vbNullString
                If (GetAttr(cPath & cFileName) And FileAttribute.Normal) = 0 Then
                    ' The full path is stored as the item value and the bare file name is shown;
                    ' TestScript passes this value to GetConnectFile.
                    CboPripojeni.Items.Add(cPath & cFileName, cFileName)
                End If
                cFileName = Dir()
            End While

            ' Automaticky spoustet? 
            ChkAutoConnect.Checked = CBool(GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT_AUTO", CStr(False)))
            ' Restores the text that Ulozit last saved from CboPripojeni.Text.
            CboPripojeni.Text = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT", "")
        Catch ex As Exception
            ' A failure here is only reported, and the combos keep whatever was filled before it.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    '-------------------------------------------'
    ' ---------------------- Property
    '-------------------------------------------'
    Public Property LangID() As Integer
        Get
            LangID = iLangID
        End Get
        Set(ByVal Value As Integer)
            iLangID = Value
        End Set
    End Property
    '-------------------------------------------'
    ' ---------------------- Naplnit jazyky
    '-------------------------------------------'
    Private Sub FillLanguageCombo()
        LangID = TranslatorDefaults.LangID
        cboJazyk.Items.Clear()

        Dim i As Integer
        Dim item As New Infragistics.Win.ValueListItem
        ' DataValue is the language ID that is compared with TranslatorDefaults.LangID and saved
        ' under LANGUAGE.
        item.DataValue = 0
        item.DisplayText = " Česky "
        ' Set the image for the list item.
        item.Appearance.Image = My.Resources.Czech_Republic_Flag_16
        ' Add the item to the combo box
        cboJazyk.Items.Add(item)

        Dim item2 As New Infragistics.Win.ValueListItem
        item2.DataValue = 1
        item2.DisplayText = " Polski "
        ' Set the image for the list item.
        item2.Appearance.Image = My.Resources.Poland_Flag_16
        ' Add the item to the combo box
        cboJazyk.Items.Add(item2)

        For i = 0 To cboJazyk.Items.Count - 1
            If cboJazyk.Items.Item(i).DataValue = TranslatorDefaults.LangID Then
                ' Selects the index equal to LangID; because items 0 and 1 carry DataValue 0 and
                ' 1, index and value match, so LangID 1 selects the Polski item.
                cboJazyk.SelectedIndex = LangID
                Exit For
            End If
        Next
    End Sub

    Private Function Get_ConnectionString(ByVal cDbServer As String, ByVal Database As String) As String
        Dim _conn As String

        ' Example: server SRV and database DB give "...Initial Catalog=DB;Data
        ' Source=SRV;Pooling=False"; the user name and password are passed separately to Open.
        _conn = "Provider=SQLOLEDB.1;Persist Security Info=False;User ID=Administrator;Initial Catalog=" & Database & ";Data Source=" & cDbServer & ";Pooling=False"

        Return _conn
    End Function

    Private Sub Ulozit()
        ' Takes the language from the combo so the saved value matches what is shown.
        LangID = cboJazyk.SelectedItem.DataValue
        SaveSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT", CboPripojeni.Text)
        SaveSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT_AUTO", CStr(ChkAutoConnect.Checked))
        SaveSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "LANGUAGE", CStr(LangID))
    End Sub

    Function TestScript() As Boolean
        Dim ber As DBConnector.ConnectFile
        Dim sConnStr As String
        Dim oConn, oConnF As ADODB.Connection
        Dim sqlConn, sqlConnF As SqlClient.SqlConnection

        ' Progress runs from 0 to 4, one step per stage; Refresh repaints the form because the
        ' work blocks the UI thread.
        UP1.Visible = True
        UP1.Maximum = 4
        UP1.Value = 0
        LblInfo.Text = Translator.LocalizedString(61)
        LblInfo.Text = LblInfo.Text & ": " & CboPripojeni.Text
        Me.Refresh()
        Try
            oConn = New ADODB.ConnectionClass

            ' IF SET TIMEOUT ON CONECTION
            ber = New DBConnector.ConnectFile()
            LblInfo.Text = "1. " & Translator.LocalizedString(63)
            UP1.Value = 1
            Me.Refresh()
            ber = GetConnectFile(CStr(CboPripojeni.SelectedItem.DataValue))

            LblInfo.Text = "2. " & Translator.LocalizedString(64)
            UP1.Value = 2
            Me.Refresh()
            sConnStr = Get_ConnectionString(ber.DBServerName, ber.DBDatabaseName)

            ' nastavit timeout pripojeni pokud nepripojime do 3 sec ukoncíme
            oConn.ConnectionTimeout = 3
            LblInfo.Text = "3. " & Translator.LocalizedString(65)
            UP1.Value = 3
            Me.Refresh()
            ' The 3-second probe fails fast on an unreachable server, and the connection is closed
            ' right after it succeeds.
            oConn.Open(sConnStr, ber.DBUserName, ber.DBUserPwd)

            ' Set early, but any later exception jumps to Catch, which sets False.
            TestScript = True
            oConn.Close()

            LblInfo.Text = "4. " & Translator.LocalizedString(66)
            UP1.Value = 4
            Me.Refresh()

            oConn = Nothing
            ' These two are opened into locals and published only after every connection has opened.
            oConn = New ADODB.ConnectionClass
            ' The connections kept for the session get a far longer timeout than the probe.
            oConn.ConnectionTimeout = 5000000
            oConn.Open(Get_ConnectionString(ber.DBServerName, ber.DBDatabaseName), ber.DBUserName, ber.DBUserPwd)
            oConnF = New ADODB.ConnectionClass
            oConnF.ConnectionTimeout = 5000000
            oConnF.Open(Get_ConnectionString(ber.DBFilesServerName, ber.DBFilesDatabaseName), ber.DBFilesUserName, ber.DBFilesUserPwd)

            ' The SqlClient strings are built from the same connect-file fields as the ADODB ones,
            ' one for the main database and one for the files database.
            sqlConn = New SqlClient.SqlConnection("server=" & ber.DBServerName & ";Database=" & ber.DBDatabaseName & ";User ID=" & ber.DBUserName & ";password=" & ber.DBUserPwd & ";")
            sqlConnF = New SqlClient.SqlConnection("server=" & ber.DBFilesServerName & ";Database=" & ber.DBFilesDatabaseName & ";User ID=" & ber.DBFilesUserName & ";password=" & ber.DBFilesUserPwd & ";")
            sqlConn.Open()
            sqlConnF.Open()
            ' Connections is assigned only after all four opens succeed, so a failure leaves its
            ' earlier values untouched.
            Connections.ADODB = oConn
            Connections.ADODBFiles = oConnF
            Connections.NETSQL = sqlConn
            Connections.NETSQLFiles = sqlConnF
            ' Connect file for Script object
            Connections.ActiveConnectFile = ber
            UP1.Visible = False ' BacControl
            TestScript = True
        Catch
            ' Only the ADODB connections that are actually open get closed; returning False makes
            ' FormClosing keep the dialog open.
            If oConn IsNot Nothing AndAlso oConn.State = Global.ADODB.ObjectStateEnum.adStateOpen Then oConn.Close()
            If oConnF IsNot Nothing AndAlso oConnF.State = Global.ADODB.ObjectStateEnum.adStateOpen Then oConnF.Close()
            If sqlConn IsNot Nothing Then sqlConn.Close()
            LblInfo.Text = "4. Nelze otevřít databázi...CHYBA"
            UP1.Value = 4
            Me.Refresh()
            UP1.Visible = False ' BacControl
            ' chyba conn-u
            TestScript = False
        End Try
    End Function
    '-------------------------------------------'
    ' ---------------------- Event - Click ButtonOK
    '-------------------------------------------'
    Private Sub BtnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        ' Setting DialogResult closes the modal dialog through FormClosing (no Close: under Mono it would close again, past a cancelled check).
    End Sub
    '-------------------------------------------'
    ' ---------------------- Event - Click  ButtonCancel
    '-------------------------------------------'
    Private Sub BtnCancel_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    '-------------------------------------------'
    ' ---------------------- Event - Closing
    '-------------------------------------------'
    Private Sub frmConnect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only OK closes are validated; Cancel closes without testing or saving.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If TestScript() Then
                Ulozit()
            Else
                e.Cancel = True
                ' Resetting to None keeps the modal dialog running so the user can pick another
                ' script.
                Me.DialogResult = DialogResult.None
            End If
        End If
    End Sub

    Private Sub frmConnect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S: = binds tighter than And, so this tests Control together with KeyCode equal to
        ' S.
        If e.Control And e.KeyCode = System.Windows.Forms.Keys.S Then

            Dim Sfb As New FolderBrowserDialog
            Sfb.RootFolder = Environment.SpecialFolder.MyComputer
            Sfb.SelectedPath = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "SCRIPT_PATH", My.Application.Info.DirectoryPath)
            Sfb.ShowNewFolderButton = True
            Sfb.Description = "Výchozí adresář připojovacích scriptů"
            If Sfb.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The new folder is saved first so that Nacist, which reads SCRIPT_PATH, lists
                ' scripts from it.
                SaveSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "SCRIPT_PATH", Sfb.SelectedPath)
                Nacist()
            End If
        End If
    End Sub

    Private Sub frmConnect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub frmConnect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With auto-connect saved, the dialog tries to connect at once; if TestScript fails, the
        ' form stays open for a manual choice.
        If ChkAutoConnect.Checked Then
            Me.DialogResult = DialogResult.OK
            ' Setting DialogResult closes the modal dialog through FormClosing (no Close: under Mono it would close again, past a cancelled check).
        End If
    End Sub

    Private Sub CboPripojeni_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CboPripojeni.EditorButtonClick
        If e.Button.Key = "Edit" Then
            Dim frm As New FrmConnectFiles
            frm.ShowDialog()
            ' Reloads the list because the editor dialog may have added or removed script files.
            Nacist()
        End If
    End Sub

    Private Sub cboJazyk_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJazyk.ValueChanged
        If cboJazyk.SelectedItem IsNot Nothing Then
            ' Updates the shared language ID as soon as a language is picked; FillLanguageCombo
            ' reads this value on the next reload.
            TranslatorDefaults.LangID = cboJazyk.SelectedItem.DataValue
        End If
    End Sub
End Class
