' Stand-in for the mail sending of the project web service (SendMail): a mail server is not rebuilt; each
' message is written as an .eml file (MIME, UTF-8) into an outbox folder.
Imports System.Net.Mail
Imports System.Text

Namespace ProjectWS

    Public Class MailOutbox
        Private ReadOnly mDir As String
        Private ReadOnly mFrom As String

        Public Sub New(dir As String, from As String)
            mDir = Path.GetFullPath(dir)
            mFrom = from
            Directory.CreateDirectory(mDir)
        End Sub

        Public ReadOnly Property Folder As String
            Get
                Return mDir
            End Get
        End Property

        ''' <summary>
        ''' Writes one message to every address in mailTo (separated by ; or ,). Returns the .eml path;
        ''' throws FormatException/ServiceException when there is no valid recipient.
        ''' </summary>
        Public Function Send(mailTo As String, subject As String, body As String, isHtml As Boolean) As String
            Dim addresses = If(mailTo, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries Or StringSplitOptions.TrimEntries)
            If addresses.Length = 0 Then Throw New ServiceException("Chybí adresa příjemce.")

            Using msg As New MailMessage()
                msg.From = New MailAddress(mFrom)
                For Each a In addresses
                    ' MailAddress refuses malformed addresses (FormatException), as a mail server would.
                    msg.To.Add(New MailAddress(a))
                Next
                msg.Subject = If(subject, "")
                msg.SubjectEncoding = Encoding.UTF8
                msg.Body = If(body, "")
                msg.BodyEncoding = Encoding.UTF8
                msg.IsBodyHtml = isHtml
                msg.Headers.Add("X-Mailer", "IxleZa ProjectWS stand-in")

                ' The pickup-directory delivery writes the whole MIME message as <guid>.eml; it is then renamed so
                ' the outbox lists in sending order.
                Dim tmpDir = Path.Combine(mDir, ".writing-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(tmpDir)
                Try
                    Using smtp As New SmtpClient()
                        smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                        smtp.PickupDirectoryLocation = tmpDir
                        smtp.Send(msg)
                    End Using
                    Dim written = Directory.GetFiles(tmpDir, "*.eml").Single()
                    Dim target = Path.Combine(mDir, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Path.GetFileName(written))
                    File.Move(written, target)
                    Return target
                Finally
                    Directory.Delete(tmpDir, True)
                End Try
            End Using
        End Function
    End Class

End Namespace
