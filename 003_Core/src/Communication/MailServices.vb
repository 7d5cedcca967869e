Imports Chilkat


Namespace Communication

     Namespace Mail
        Public Class MailServices


#Region "Metody pro Vlastni SystemoveMailem"

        ''' <summary>
        ''' "none" is the no-attachment marker; both short overloads send with the system SMTP
        ''' settings.
        ''' </summary>
        Public Shared Function sendmail(ByVal Mail_To As String, ByVal Mail_subject As String, ByVal Mail_text As String, ByVal ishtml As Boolean) As Boolean
            ' Both wrappers return exactly the Boolean of the six-argument overload, which is the
            ' only one that builds and sends a message.
            If sendmail(Settings.System.Email.SMTPSetting, Mail_To, Mail_subject, Mail_text, "none", ishtml) = True Then Return True
            Return False
        End Function

        Public Shared Function sendmail(ByVal Mail_to As String, ByVal Mail_subject As String, ByVal Mail_text As String, ByVal Mail_attach As String, ByVal ishtml As Boolean) As Boolean
            If sendmail(Settings.System.Email.SMTPSetting, Mail_to, Mail_subject, Mail_text, Mail_attach, ishtml) = True Then Return True
            Return False
        End Function

        Public Shared Function sendmail(ByVal Sender As Settings.SMTPSetting, ByVal Mail_to As String, ByVal Mail_subject As String, ByVal Mail_text As String, ByVal Mail_attach As String, ByVal Ishtml As Boolean) As Boolean

            Dim mailman As New MailMan()
            Dim arr() As String
            Dim i As Integer
            mailman.UnlockComponent("YOUR_CHILKAT_MAIL_UNLOCK_CODE")
            ' Every connection setting comes from the passed Sender, so one method can send
            ' through whichever configured account the caller supplies.
            mailman.SmtpHost = Sender.SMTPServer
            mailman.SmtpUsername = Sender.SMTPServerLogin
            mailman.SmtpPassword = Sender.SMTPServerPass
            mailman.SmtpPort = Sender.SMTPServerPort
            mailman.SmtpSsl = Sender.SMTPUseSSL


            Dim email As New Email()
            ' The From address is always the sender account's own address, whatever the recipients
            ' are.
            email.From = Sender.SMTPServerMailFrom
            email.Subject = Mail_subject
            ' UTF-8 lets non-ASCII subject and body text pass through unchanged.
            email.Charset = "utf8"


            ' Only one body is set: plain text when Ishtml is False, otherwise an HTML body.
            If Ishtml = False Then
                email.Body = Mail_text
            Else
                email.SetHtmlBody(Mail_text)
            End If


            'Adresy
            arr = Split(Mail_to, ";")
            ' Recipients are split on semicolons, so "a@x;b@y" yields two addresses, each added
            ' with an empty display name; a trailing semicolon adds an empty entry too.
            For i = 0 To arr.Length - 1
                email.AddTo("", arr(i))
            Next

            'Prilohy
            If Mail_attach <> "none" Then
                ' Attachment paths that do not exist are skipped, so the mail still goes out
                ' without them.
                Dim arr_att() As String
                ' Attachment paths use the same semicolon separator as the recipients.
                arr_att = Split(Mail_attach, ";")
                For i = 0 To arr_att.Length - 1
                    If System.IO.File.Exists(arr_att(i)) Then
                        email.AddFileAttachment(arr_att(i))
                    End If
                Next
            End If

            ' The result of UnlockComponent is not checked, so SendEmail's Boolean is the method's
            ' only success signal.
            Return mailman.SendEmail(email)

        End Function

#End Region

        End Class
    End Namespace
End Namespace
