' Used by its callers (Settings.System.Email, Settings.User.Email, EmailMessage, MailServices,
' setUzivatelEmailovyUcet, 005 CONFIG_System): the outgoing mail server settings handed around as one value.
Namespace Settings
    Public Structure SMTPSetting
        Public SMTPServer As String
        Public SMTPServerPort As Integer
        Public SMTPServerLogin As String
        Public SMTPServerPass As String
        Public SMTPServerMailFrom As String
        Public SMTPUseSSL As Boolean
    End Structure
End Namespace
