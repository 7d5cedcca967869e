' Edits the call recorder's FTP and SQL store connection values and its new-records check time,
' held in SettingForCallRecorder. The constructor fills the fields from those settings. OK and
' Cancel set DialogResult and close; the closing handler writes the fields back only when the
' result is OK, so any other way of closing drops the edits. A separate button tests the typed FTP
' values without saving them.
Imports Core.Communication.ftp

Namespace Setting.Forms
Public Class set_MatrixRec

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Nacist()
    End Sub

    Private Sub Nacist()
        ' An exception stops the load at the failing assignment, so that field and every later one
        ' keep their designer values.
        Try
            txtFTPIPAdress.Text = SettingForCallRecorder.CallRecorderFTPIPAdress.ToString
            txtFTPPort.Text = SettingForCallRecorder.CallRecorderFTPTCPPort.ToString
            txtFTPUser.Text = SettingForCallRecorder.CallRecorderFTPUser.ToString
            txtFTPPass.Text = SettingForCallRecorder.CallRecorderFTPPassword.ToString

            txtSQLIPAdress.Text = SettingForCallRecorder.CallRecorderSQLStoreServerIPAdress.ToString
            txtSLQUser.Text = SettingForCallRecorder.CallRecorderSQLStoreUser.ToString
            txtSQLPass.Text = SettingForCallRecorder.CallRecorderSQLStorePassword.ToString
            nm_checkTime.Value = SettingForCallRecorder.CallRecorderNewRecordsCheckTime

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Ulozit()
        SettingForCallRecorder.CallRecorderFTPIPAdress = txtFTPIPAdress.Text
        ' Val reads only the leading number, so "21abc" gives 21 and empty text gives 0. CInt
        ' rounds, so "21.6" becomes 22.
        SettingForCallRecorder.CallRecorderFTPTCPPort = CInt(Val(txtFTPPort.Text & ""))
        SettingForCallRecorder.CallRecorderFTPUser = txtFTPUser.Text
        SettingForCallRecorder.CallRecorderFTPPassword = txtFTPPass.Text

        SettingForCallRecorder.CallRecorderSQLStoreServerIPAdress = txtSQLIPAdress.Text
        SettingForCallRecorder.CallRecorderSQLStoreUser = txtSLQUser.Text
        SettingForCallRecorder.CallRecorderSQLStorePassword = txtSQLPass.Text
        SettingForCallRecorder.CallRecorderNewRecordsCheckTime = CInt(nm_checkTime.Value)

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub set_MatrixRec_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving here lets every close path pass through one OK check.
        If (DialogResult = System.Windows.Forms.DialogResult.OK) Then Ulozit()

    End Sub

    Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Dim connectionOK As Boolean = True
        Dim testOK As Boolean = Ftpclient.TestFtpServer(txtFTPIPAdress.Text, CInt(Val(txtFTPPort.Text & "")), txtFTPUser.Text, txtFTPPass.Text)
        ' connectionOK is always True, so this branch runs when the test returns False, and the
        ' Else branch shows the success message otherwise.
        If testOK = Not connectionOK Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1565#>"), vbCritical)
        Else
            If (testOK = connectionOK) Then MsgBox(Translator.LocalizedStringByKey("<LS:1564#>"), vbInformation)

        End If
    End Sub
End Class
End Namespace
