' Stand-in for Chilkat.MailMan and Chilkat.Email (outside code): a mail server is not rebuilt. SendEmail writes
' the whole message as a MIME .eml file (UTF-8) into an outbox folder: the environment variable
' CHILKAT_MAIL_OUTBOX, else <temp>/ixleza-outbox. The SMTP settings given are kept in the message headers.
Imports System.IO
Imports System.Text

Namespace Chilkat

    Public Class Email
        Public Property From As String = ""
        Public Property Subject As String = ""
        ''' <summary>
        ''' Charset is never read, so body and subject are always written as UTF-8; Chilkat encodes
        ''' the message in the charset given here.
        ''' </summary>
        Public Property Charset As String = "utf-8"
        Public Property Body As String = ""
        Friend IsHtml As Boolean
        Friend ReadOnly ToList As New List(Of String)
        Friend ReadOnly Attachments As New List(Of String)

        Public Sub SetHtmlBody(ByVal html As String)
            Body = html
            IsHtml = True
        End Sub

        Public Function AddTo(ByVal friendlyName As String, ByVal emailAddress As String) As Boolean
            Dim a = If(emailAddress, "").Trim()
            If a = "" Then Return False
            ToList.Add(If(String.IsNullOrEmpty(friendlyName), a, """" & friendlyName & """ <" & a & ">"))
            Return True
        End Function

        Public Function AddFileAttachment(ByVal path As String) As String
            If Not File.Exists(path) Then Return Nothing
            Attachments.Add(path)
            Return GetContentType(path)
        End Function

        Friend Shared Function GetContentType(ByVal path As String) As String
            Select Case System.IO.Path.GetExtension(path).ToLowerInvariant()
                Case ".pdf" : Return "application/pdf"
                Case ".txt" : Return "text/plain"
                Case ".htm", ".html" : Return "text/html"
                Case ".png" : Return "image/png"
                Case ".jpg", ".jpeg" : Return "image/jpeg"
                Case Else : Return "application/octet-stream"
            End Select
        End Function
    End Class

    Public Class MailMan
        Public Property SmtpHost As String = ""
        ''' <summary>
        ''' SmtpUsername and SmtpPassword are never read in this stub, whereas Chilkat's MailMan
        ''' uses them to authenticate to the SMTP server.
        ''' </summary>
        Public Property SmtpUsername As String = ""
        Public Property SmtpPassword As String = ""
        Public Property SmtpPort As Integer = 25
        Public Property SmtpSsl As Boolean
        Public Property LastErrorText As String = ""
        ''' <summary>The .eml file written by the last successful SendEmail.</summary>
        Public Property LastSentFile As String = ""

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return True
        End Function

        Public Shared ReadOnly Property OutboxFolder As String
            Get
                Dim d = Environment.GetEnvironmentVariable("CHILKAT_MAIL_OUTBOX")
                If String.IsNullOrEmpty(d) Then d = Path.Combine(Path.GetTempPath(), "ixleza-outbox")
                Return d
            End Get
        End Property

        ''' <summary>Writes the message to the outbox; False (with LastErrorText) when it has no sender or no recipient.</summary>
        Public Function SendEmail(ByVal email As Email) As Boolean
            LastErrorText = ""
            ' Only a missing recipient or sender fails here. Chilkat's SendEmail can also fail on
            ' connecting or authenticating, but this stub never contacts a server.
            If email Is Nothing OrElse email.ToList.Count = 0 Then
                LastErrorText = "No recipients"
                Return False
            End If
            If String.IsNullOrEmpty(email.From) Then
                LastErrorText = "No sender (From)"
                Return False
            End If
            Try
                Dim boundary = "----=_Part_" & Guid.NewGuid().ToString("N")
                Dim sb As New StringBuilder()
                sb.Append("From: ").Append(email.From).Append(vbCrLf)
                sb.Append("To: ").Append(String.Join(", ", email.ToList)).Append(vbCrLf)
                sb.Append("Subject: =?utf-8?B?").Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(email.Subject))).Append("?=").Append(vbCrLf)
                sb.Append("Date: ").Append(DateTime.Now.ToString("r")).Append(vbCrLf)
                sb.Append("X-Mailer: Chilkat MailMan stand-in").Append(vbCrLf)
                sb.Append("X-SMTP-Server: ").Append(SmtpHost).Append(":").Append(SmtpPort).Append(If(SmtpSsl, " ssl", "")).Append(vbCrLf)
                sb.Append("MIME-Version: 1.0").Append(vbCrLf)
                sb.Append("Content-Type: multipart/mixed; boundary=""").Append(boundary).Append("""").Append(vbCrLf).Append(vbCrLf)
                sb.Append("--").Append(boundary).Append(vbCrLf)
                sb.Append("Content-Type: ").Append(If(email.IsHtml, "text/html", "text/plain")).Append("; charset=utf-8").Append(vbCrLf)
                sb.Append("Content-Transfer-Encoding: base64").Append(vbCrLf).Append(vbCrLf)
                sb.Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(email.Body), Base64FormattingOptions.InsertLineBreaks)).Append(vbCrLf)
                For Each att In email.Attachments
                    sb.Append("--").Append(boundary).Append(vbCrLf)
                    sb.Append("Content-Type: ").Append(Email.GetContentType(att)).Append("; name=""").Append(Path.GetFileName(att)).Append("""").Append(vbCrLf)
                    sb.Append("Content-Disposition: attachment; filename=""").Append(Path.GetFileName(att)).Append("""").Append(vbCrLf)
                    sb.Append("Content-Transfer-Encoding: base64").Append(vbCrLf).Append(vbCrLf)
                    sb.Append(Convert.ToBase64String(File.ReadAllBytes(att), Base64FormattingOptions.InsertLineBreaks)).Append(vbCrLf)
                Next
                sb.Append("--").Append(boundary).Append("--").Append(vbCrLf)
                Directory.CreateDirectory(OutboxFolder)
                Dim target = Path.Combine(OutboxFolder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml")
                File.WriteAllText(target, sb.ToString(), New UTF8Encoding(False))
                LastSentFile = target
                Return True
            Catch ex As Exception
                LastErrorText = ex.Message
                Return False
            End Try
        End Function
    End Class

End Namespace
