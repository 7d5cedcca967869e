' A dialog for editing the global web-service address and the SMTP mail settings kept in
' ProjectSetting.System. Both constructors fill the controls from those settings through Nacist
' and store the loaded address in iPuvodniURL. OK only sets the dialog result. The FormClosing
' handler then validates the form, writes the controls back through Ulozit and, if the address
' changed, points the ProjectWS endpoint at the new one. Closing with any other result drops the
' edits, except the e-mail values that the test-mail button has already written.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinListView
Imports Core
Imports Core.Enums
Public Class frmSettingGlobal

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' In a modal dialog, setting DialogResult is enough to close the form. The close still
        ' goes through the FormClosing handler, which may cancel it.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub Nacist()
        txtWebServiceURL.Text = ProjectSetting.System.WebService.WebServiceURL
        iPuvodniURL = txtWebServiceURL.Text
        txtSMTPServer.Text = ProjectSetting.System.Email.SMTPServer
        txtSMTPLogin.Text = ProjectSetting.System.Email.SMTPServerLogin
        txtSMTPPass.Text = ProjectSetting.System.Email.SMTPServerPass
        txtMailFrom.Text = ProjectSetting.System.Email.SMTPServerMailFrom
        ' NumericUpDown throws if the stored port lies outside its 0 to 65535 range.
        nmSMTPPort.Value = ProjectSetting.System.Email.SMTPServerPort
        chkUseSSL.Checked = ProjectSetting.System.Email.UseSMTPSSL
    End Sub

    Private Sub Ulozit()
        ProjectSetting.System.WebService.WebServiceURL = txtWebServiceURL.Text
        ProjectSetting.System.Email.SMTPServer = txtSMTPServer.Text
        ProjectSetting.System.Email.SMTPServerLogin = txtSMTPLogin.Text
        ProjectSetting.System.Email.SMTPServerPass = txtSMTPPass.Text
        ProjectSetting.System.Email.SMTPServerMailFrom = txtMailFrom.Text
        ProjectSetting.System.Email.SMTPServerPort = nmSMTPPort.Value
        ProjectSetting.System.Email.UseSMTPSSL = chkUseSSL.Checked
    End Sub

    ''' <summary>
    ''' An empty or whitespace-only address passes and later selects the default endpoint. Any other
    ''' text must pass VerifyIsStringURL; if it fails, a message is shown and the close is
    ''' cancelled.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Trim(txtWebServiceURL.Text).Length > 0 Then
            If ProjectSetting.System.WebService.VerifyIsStringURL(txtWebServiceURL.Text) Then
                Return True
            Else
                MsgBox("Zadali jste neplatnou adresu webové služby. Zadejte adresu ve formátu např. http://server.example", MsgBoxStyle.Information)
                Return False
            End If
        Else
            Return True
        End If
    End Function

    Private Sub frmNastaveni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()

                    If iPuvodniURL <> txtWebServiceURL.Text Then
                        If Trim(txtWebServiceURL.Text) = "" Then
                            ProjectWS.Endpoint.Address = New ServiceModel.EndpointAddress("Http://webservice.example/projectws.svc")
                        Else
                            ProjectWS.Endpoint.Address = New ServiceModel.EndpointAddress(ProjectSetting.System.WebService.WebServiceURL & "/projectws.svc")
                        End If
                    End If

                Else
                    ' Cancelling the close keeps the dialog open so the address can be corrected.
                    ' Nothing from this attempt has been saved yet.
                    e.Cancel = True
                End If

        End Select

    End Sub

    Sub New()
        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        Nacist()

    End Sub

    Sub New(ByVal Section As Core.Uzivatele.PersonalSetting.PersonalSettingSectionList)
        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        Nacist()
    End Sub

    Private Sub btnSendTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTestEmail.Click
        Dim Email As String

        ' Stores the on-screen e-mail values first; they stay stored even if the dialog is then closed
        ' with Zavřít. The service address stays as loaded until the dialog is confirmed.
        Ulozit()
        ProjectSetting.System.WebService.WebServiceURL = iPuvodniURL

        Email = InputBox("Příjemce emailu", , "")
        ' A cancelled InputBox returns an empty string, so cancelling the prompt sends nothing.
        If Email.Length > 0 Then
            Try
            If ProjectWS.SendMail(Email, "Testmail from Ixleza global account", "Test email send from Ixleza application (global account)", False) = True Then
                MsgBox("Email byl odeslán.", MsgBoxStyle.Information)
            Else
                MsgBox("Email se nepodařilo odeslat.", MsgBoxStyle.Exclamation)
            End If
            Catch ex As Exception
                ' The web service can't be reached (e.g. a closed port): report it instead of ending the program.
                MsgBox("Email se nepodařilo odeslat." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Holds the web-service address as loaded by Nacist. It is compared on OK to decide whether
    ''' ProjectWS needs a new endpoint, and the test-mail button writes it back into the settings.
    ''' </summary>
    Private iPuvodniURL As String = ""

End Class
