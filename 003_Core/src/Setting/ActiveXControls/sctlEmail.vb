' A settings page for outgoing SMTP email. LoadSetting fills the server, login, password, sender,
' port and SSL controls from Core.Settings.System.Email, and SaveSetting writes them back. Each
' control change raises SettingChange, which this class also handles to set the flag read through
' SettingChanged. The test button saves first, asks for a recipient and sends one message.
Imports Core.NETCore.EmailCommunication

Namespace Setting.ActiveXControls
Public Class sctlEmail

#Region "Propertes"
    Public Event SettingChange()
    ''' <summary>
    ''' True once a control has changed since the last LoadSetting.
    ''' </summary>
    Private iSettingChange As Boolean = False
    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Always true, so this page never blocks a save.
            Return True
        End Get
    End Property
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
#End Region

    Sub LoadSetting()
        txtSMTPServer.Text = Core.Settings.System.Email.SMTPServer()
        txtSMTPLogin.Text = Core.Settings.System.Email.SMTPServerLogin()
        txtSMTPPass.Text = Core.Settings.System.Email.SMTPServerPass()
        txtMailFrom.Text = Core.Settings.System.Email.SMTPServerMailFrom()
        ' The port box accepts 0 to 65535, so a stored port outside that range throws here.
        nmSMTPPort.Value = CDec(Core.Settings.System.Email.SMTPServerPort)
        chkUseSSL.Checked = Core.Settings.System.Email.UseSMTPSSL
        ' Filling the controls above fires their change handlers, which set the flag. Resetting it
        ' last keeps a fresh load from counting as an edit.
        iSettingChange = False
    End Sub

    Sub SaveSetting()
        Core.Settings.System.Email.SMTPServer() = txtSMTPServer.Text
        Core.Settings.System.Email.SMTPServerLogin() = txtSMTPLogin.Text
        Core.Settings.System.Email.SMTPServerPass() = txtSMTPPass.Text
        Core.Settings.System.Email.SMTPServerMailFrom() = txtMailFrom.Text
        Core.Settings.System.Email.SMTPServerPort = CInt(nmSMTPPort.Value)
        Core.Settings.System.Email.UseSMTPSSL = chkUseSSL.Checked
    End Sub

    Private Sub SetTlacitka()
    End Sub

    ''' <summary>
    ''' Every control handler below routes through this event, so outside listeners and the flag see
    ''' the same changes.
    ''' </summary>
    Private Sub sctlEmail_SettingChange() Handles Me.SettingChange
        iSettingChange = True
    End Sub

    Private Sub txtMailFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMailFrom.ValueChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub txtSMTPServer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMTPServer.ValueChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub nmSMTPPort_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmSMTPPort.ValueChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub txtSMTPLogin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMTPLogin.ValueChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub txtSMTPPass_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMTPPass.ValueChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub chkUseSSL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseSSL.CheckedChanged
        RaiseEvent SettingChange()
    End Sub

    Private Sub btnSendTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTestEmail.Click
        ' The message below takes its SMTP values from Core.Settings, so the on-screen values are
        ' stored before it is built.
        Me.SaveSetting()
        Dim Receiver As String = InputBox("Příjemce emailu", "")

        ' InputBox returns an empty string on Cancel or blank input, so nothing is sent then.
        If Receiver.Length > 0 Then
            Dim Message As New EmailMessage(Core.Settings.System.Email.SMTPSetting(), Receiver, "Testmail from Ixleza", "Test email send from Ixleza application")
            ' Only success or failure is reported, with no error detail.
            If (Email.SendMessage(Message)) Then
                MsgBox("Email byl odeslán.", MsgBoxStyle.Information)
            Else
                MsgBox("Email se nepodařilo odeslat.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Public Sub New()
        ' Volání metody je nezbytné pro Návrháře Windows Form.
        InitializeComponent()
    End Sub


End Class
End Namespace
