' Shows and edits the current user's SMTP mail settings, keyed by ProjectUsers.IDUser through
' ProjectSetting.User.Email. Both constructors fill the controls through Nacist. The closing
' handler writes the values back through Ulozit only when the dialog result is OK. The test-mail
' button also calls Ulozit before sending, so those edits are stored even if the dialog is later
' cancelled.
Imports Core
Imports Core.Uzivatele
Imports Core.Uzivatele.Nastaveni
Imports Core.Uzivatele.PersonalSetting
Imports Core.Languages

Public Class frmPersonalSetting

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads each stored value for the current user into its control. Both constructors call it
    ''' after InitializeComponent, which must run first so the controls exist.
    ''' </summary>
    Private Sub Nacist()
        With New ProjectSetting.User.Email
            txtSMTPServer.Text = .SMTPServer(ProjectUsers.IDUser)
            txtSMTPLogin.Text = .SMTPServerLogin(ProjectUsers.IDUser)
            txtSMTPPass.Text = .SMTPServerPass(ProjectUsers.IDUser)
            txtMailFrom.Text = .SMTPServerMailFrom(ProjectUsers.IDUser)
            ' NumericUpDown accepts only values from 0 to 65535. A stored port outside that range
            ' throws here, so the constructor fails.
            nmSMTPPort.Value = .SMTPServerPort(ProjectUsers.IDUser)
            chkUseSSL.Checked = .UseSMTPSSL(ProjectUsers.IDUser)
            chkSendInfoEmail.Checked = .SendInfoEmail(ProjectUsers.IDUser)
        End With
    End Sub

    ''' <summary>
    ''' Mirrors Nacist: writes every control back under the same user id, overwriting each stored
    ''' value without comparing it to the old one.
    ''' </summary>
    Private Sub Ulozit()
        With New ProjectSetting.User.Email
            .SMTPServer(ProjectUsers.IDUser) = txtSMTPServer.Text
            .SMTPServerLogin(ProjectUsers.IDUser) = txtSMTPLogin.Text
            .SMTPServerPass(ProjectUsers.IDUser) = txtSMTPPass.Text
            .SMTPServerMailFrom(ProjectUsers.IDUser) = txtMailFrom.Text
            .SMTPServerPort(ProjectUsers.IDUser) = nmSMTPPort.Value
            .UseSMTPSSL(ProjectUsers.IDUser) = chkUseSSL.Checked
            .SendInfoEmail(ProjectUsers.IDUser) = chkSendInfoEmail.Checked
        End With
    End Sub

    ''' <summary>
    ''' Returns True in every case, so closing with OK always saves.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Both buttons set DialogResult before calling Close, so only btnOK leads here with OK. Any
    ''' other result closes without saving.
    ''' </summary>
    Private Sub frmNastaveni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case MyBase.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                End If
        End Select
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Nacist()

    End Sub

    Public Sub New(ByVal Section As PersonalSettingSectionList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Nacist()

    End Sub

    Private Sub btnSendTestEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendTestEmail.Click
        ' Saves first so the send uses the values currently on the form.
        Ulozit()
        Dim Prijemce As String = InputBox("Příjemce emailu")
        ' InputBox returns an empty string when cancelled or left blank, so no mail is sent then.
        If Prijemce.Length > 0 Then
            If ProjectWS.SendMail(Prijemce, "Testmail from Ixleza personal account", "Test email send from Ixleza application (personal account)", False) Then
                MsgBox("Email byl odeslán.", MsgBoxStyle.Information)
            Else
                MsgBox("Email se nepodařilo odeslat.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
End Class
