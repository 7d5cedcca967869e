' Stand-in for the project web service endpoint <URL>/projectws.svc (WCF service, BasicHttpBinding, SOAP 1.1)
' that 005 calls through pws.ProjectWSClient: contract IProjectWS in the namespace http://tempuri.org/,
' actions http://tempuri.org/IProjectWS/<Op>, data contracts in the namespace
' http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes (members in alphabetical order, as the
' data contract serializer writes and expects them). Listens on 127.0.0.1 only (Kestrel).
Imports System.Net
Imports System.Text
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.Logging
Imports System.Xml

Namespace ProjectWS

    Public Class SoapServer
        Public Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Public Const ServiceNs As String = "http://tempuri.org/"
        Public Const ActionPrefix As String = "http://tempuri.org/IProjectWS/"
        Public Const DataNs As String = "http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes"
        Public Const XsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"
        Public Const StatusOK As Integer = 0
        Public Const StatusError As Integer = -1

        Private ReadOnly mStore As FileStore
        Private ReadOnly mOutbox As MailOutbox
        Private ReadOnly mPort As Integer
        Private ReadOnly mLog As Boolean
        Private mApp As WebApplication
        Private ReadOnly mLogLock As New Object

        Public Sub New(port As Integer, store As FileStore, outbox As MailOutbox, log As Boolean)
            mPort = port
            mStore = store
            mOutbox = outbox
            mLog = log
        End Sub

        Public ReadOnly Property ServiceUrl As String
            Get
                Return "http://127.0.0.1:" & mPort.ToString() & "/projectws.svc"
            End Get
        End Property

        ''' <summary>
        ''' Starts Kestrel on 127.0.0.1:port (it sends with TCP NoDelay, so a reply of a 32 KB block doesn't wait
        ''' for the client's delayed ACK, as it does behind HttpListener). Throws when the port can't be bound.
        ''' </summary>
        Public Sub Start()
            Dim builder = WebApplication.CreateSlimBuilder()
            builder.Logging.ClearProviders()
            builder.WebHost.ConfigureKestrel(Sub(o)
                                                 o.Listen(IPAddress.Loopback, mPort)
                                                 ' UploadFile may carry a whole file in one message.
                                                 o.Limits.MaxRequestBodySize = 512L * 1024 * 1024
                                             End Sub)
            mApp = builder.Build()
            mApp.Run(AddressOf HandleAsync)
            mApp.StartAsync().GetAwaiter().GetResult()
        End Sub

        Public Sub [Stop]()
            Try
                mApp?.StopAsync().GetAwaiter().GetResult()
            Catch
            End Try
        End Sub

        ''' <summary>Serves requests until the host is told to stop (SIGTERM, SIGINT/Ctrl+C), then stops it.</summary>
        Public Sub Run()
            mApp.Lifetime.ApplicationStopping.WaitHandle.WaitOne()
            [Stop]()
        End Sub

        Private Sub WriteLog(text As String)
            If Not mLog Then Return
            SyncLock mLogLock
                System.Console.Error.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & text)
            End SyncLock
        End Sub

#Region "HTTP"
        Private Async Function HandleAsync(ctx As HttpContext) As Task
            Dim req = ctx.Request
            Dim resp = ctx.Response
            Dim pathOk = req.Path.Value.TrimEnd("/"c).EndsWith("/projectws.svc", StringComparison.OrdinalIgnoreCase)
            Dim headOnly = HttpMethods.IsHead(req.Method)
            If HttpMethods.IsGet(req.Method) OrElse headOnly Then
                If pathOk Then
                    ' Any GET or HEAD on the service path, with or without a query such as ?wsdl,
                    ' gets this one line of plain text, because only the path is checked; a WCF
                    ' service answers with its HTML help page, and with WSDL when its metadata is
                    ' published.
                    Await Send(resp, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("ProjectWS stand-in: POST SOAP 1.1 requests to " & ServiceUrl & vbLf), headOnly)
                Else
                    Await Send(resp, 404, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("Not found" & vbLf), headOnly)
                End If
                Return
            End If
            If Not HttpMethods.IsPost(req.Method) OrElse Not pathOk Then
                Await Send(resp, If(pathOk, 405, 404), "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("Not supported" & vbLf), False)
                Return
            End If

            Dim body As Byte()
            Using ms As New MemoryStream()
                Await req.Body.CopyToAsync(ms)
                body = ms.ToArray()
            End Using
            Dim action = req.Headers("SOAPAction").ToString().Trim().Trim(""""c)
            WriteLog("POST " & req.Path.Value & " SOAPAction=" & action & " Content-Type=" & req.ContentType &
                     " Length=" & body.Length & If(req.Headers.ContainsKey("Expect"), " Expect=" & req.Headers("Expect").ToString(), ""))
            If mLog Then WriteLog("  request: " & Abbreviate(Encoding.UTF8.GetString(body)))

            Dim reply As Byte()
            Dim status As Integer = 200
            Try
                ' The request's Content-Type is only logged, never checked, so a SOAP 1.2 request
                ' sent as application/soap+xml is parsed like any other; WCF's BasicHttpBinding
                ' answers such a request with HTTP 415.
                reply = Dispatch(action, body)
            Catch ex As Exception
                status = 500
                ' Every fault here carries s:Client or s:Server along with the exception's own
                ' message. WCF's basicHttp faults use their own codes, such as
                ' a:ActionNotSupported or a:InternalServiceFault. For an internal error, WCF sends
                ' a generic text unless exception details are enabled in the service's
                ' configuration.
                reply = Fault(If(TypeOf ex Is SoapClientException, "s:Client", "s:Server"), ex.Message)
                WriteLog("  fault: " & ex.Message)
            End Try
            If mLog Then WriteLog("  reply " & status & ": " & Abbreviate(Encoding.UTF8.GetString(reply)))
            Await Send(resp, status, "text/xml; charset=utf-8", reply, False)
        End Function

        Private Shared Async Function Send(resp As HttpResponse, status As Integer, contentType As String, data As Byte(), headOnly As Boolean) As Task
            resp.StatusCode = status
            resp.ContentType = contentType
            resp.ContentLength = data.Length
            If Not headOnly Then Await resp.Body.WriteAsync(data, 0, data.Length)
        End Function

        Private Shared Function Abbreviate(s As String) As String
            If s.Length <= 1500 Then Return s
            Return s.Substring(0, 1500) & "... (" & s.Length & " chars)"
        End Function
#End Region

#Region "SOAP"
        ''' <summary>A request the service can't understand (fault code s:Client).</summary>
        Private Class SoapClientException
            Inherits Exception
            Public Sub New(message As String)
                MyBase.New(message)
            End Sub
        End Class

        Private Function Dispatch(action As String, body As Byte()) As Byte()
            Dim doc As XDocument
            Try
                Using ms As New MemoryStream(body)
                    doc = XDocument.Load(ms)
                End Using
            Catch ex As XmlException
                Throw New SoapClientException("The request is not well-formed XML: " & ex.Message)
            End Try
            Dim env = doc.Root
            If env Is Nothing OrElse env.Name <> XName.Get("Envelope", SoapNs) Then
                Throw New SoapClientException("The request is not a SOAP 1.1 envelope.")
            End If
            Dim soapBody = env.Element(XName.Get("Body", SoapNs))
            Dim opElem = soapBody?.Elements().FirstOrDefault()
            If opElem Is Nothing Then Throw New SoapClientException("The SOAP body is empty.")

            ' WCF dispatches by the action; with no SOAPAction header the body element names the operation.
            Dim op As String
            If action.Length > 0 Then
                If Not action.StartsWith(ActionPrefix, StringComparison.Ordinal) Then
                    Throw New SoapClientException("The message with Action '" & action & "' cannot be processed at the receiver (ActionNotSupported).")
                End If
                op = action.Substring(ActionPrefix.Length)
            Else
                op = opElem.Name.LocalName
            End If
            If opElem.Name <> XName.Get(op, ServiceNs) Then
                Throw New SoapClientException("The body element " & opElem.Name.ToString() & " does not match the operation " & op & ".")
            End If

            Dim result As Action(Of XmlWriter)
            Select Case op
                Case "UploadFileBegin"
                    result = RunStatus(Sub() mStore.Begin(IntArg(opElem, "IDProject"), IntArg(opElem, "IDProjectItem"), IntArg(opElem, "IDUser"),
                                                          StrArg(opElem, "FileName"), StrArg(opElem, "FileExt"), LongArg(opElem, "TotalSize")))
                Case "UploadFile"
                    result = RunStatus(Sub() mStore.Append(IntArg(opElem, "IDProject"), IntArg(opElem, "IDProjectItem"), IntArg(opElem, "IDUser"),
                                                           StrArg(opElem, "FileName"), StrArg(opElem, "FileExt"), LongArg(opElem, "TotalSize"),
                                                           BytesArg(opElem, "Data")))
                Case "UploadFileCommit"
                    result = RunStatus(Sub() mStore.Commit(IntArg(opElem, "IDProject"), IntArg(opElem, "IDProjectItem"), IntArg(opElem, "IDUser"),
                                                           StrArg(opElem, "FileName"), StrArg(opElem, "FileExt"), LongArg(opElem, "TotalSize")))
                Case "GetFileInfo"
                    Dim f = mStore.GetInfo(IntArg(opElem, "ID"))
                    result = Sub(w) WriteFileMembers(w, f)
                Case "DownloadFileBlock"
                    Dim fileInfo = opElem.Element(XName.Get("FileInfo", ServiceNs))
                    If fileInfo Is Nothing OrElse IsNil(fileInfo) Then Throw New SoapClientException("DownloadFileBlock: FileInfo is missing.")
                    Dim id = IntArg(fileInfo, "ID", DataNs)
                    Dim data = mStore.ReadBlock(id, LongArg(opElem, "Offset"), IntArg(opElem, "BlockSize"))
                    result = Sub(w)
                                 w.WriteElementString("Data", DataNs, Convert.ToBase64String(data))
                                 w.WriteStartElement("Response", DataNs)
                                 WriteResponseMembers(w, StatusOK, Nothing)
                                 w.WriteEndElement()
                             End Sub
                Case "GetFilesCount"
                    Dim n = mStore.Count(IntArg(opElem, "IDProject"), IntArg(opElem, "IDProjectItem"))
                    result = Sub(w) w.WriteString(XmlConvert.ToString(n))
                Case "DeleteFile"
                    result = RunStatus(Sub() mStore.Delete(IntArg(opElem, "ID")))
                Case "GetFileList"
                    Dim files = mStore.List(IntArg(opElem, "IDProject"), IntArg(opElem, "IDProjectItem"))
                    result = Sub(w)
                                 w.WriteStartElement("Items", DataNs)
                                 For Each f In files
                                     w.WriteStartElement("File", DataNs)
                                     WriteFileMembers(w, f)
                                     w.WriteEndElement()
                                 Next
                                 w.WriteEndElement()
                                 w.WriteStartElement("Response", DataNs)
                                 WriteResponseMembers(w, StatusOK, Nothing)
                                 w.WriteEndElement()
                             End Sub
                Case "SendMail"
                    Dim sent As Boolean
                    Try
                        Dim eml = mOutbox.Send(StrArg(opElem, "mailto"), StrArg(opElem, "subject"), StrArg(opElem, "body"), BoolArg(opElem, "ishtml"))
                        WriteLog("  mail written: " & eml)
                        sent = True
                    Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ServiceException OrElse TypeOf ex Is IOException
                        ' The contract has only True/False for the outcome.
                        WriteLog("  mail not sent: " & ex.Message)
                        sent = False
                    End Try
                    result = Sub(w) w.WriteString(XmlConvert.ToString(sent))
                Case Else
                    Throw New SoapClientException("The message with Action '" & ActionPrefix & op & "' cannot be processed at the receiver (ActionNotSupported).")
            End Select

            Return Envelope(op, result)
        End Function

        ''' <summary>Runs a store operation and answers with a wsResponse: Status 0, or -1 with the error text.</summary>
        Private Function RunStatus(work As Action) As Action(Of XmlWriter)
            Dim status = StatusOK
            Dim errText As String = Nothing
            Try
                work()
            Catch ex As ServiceException
                status = StatusError
                errText = ex.Message
                WriteLog("  status -1: " & ex.Message)
            End Try
            Return Sub(w) WriteResponseMembers(w, status, errText)
        End Function

        ''' <summary>The reply envelope: &lt;OpResponse xmlns="http://tempuri.org/"&gt;&lt;OpResult&gt;...&lt;/OpResult&gt;&lt;/OpResponse&gt;.</summary>
        Private Shared Function Envelope(op As String, writeResult As Action(Of XmlWriter)) As Byte()
            Dim settings As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .OmitXmlDeclaration = True}
            Using ms As New MemoryStream()
                Using w = XmlWriter.Create(ms, settings)
                    w.WriteStartElement("s", "Envelope", SoapNs)
                    w.WriteStartElement("Body", SoapNs)
                    w.WriteStartElement(op & "Response", ServiceNs)
                    w.WriteStartElement(op & "Result", ServiceNs)
                    w.WriteAttributeString("xmlns", "a", Nothing, DataNs)
                    w.WriteAttributeString("xmlns", "i", Nothing, XsiNs)
                    writeResult(w)
                    w.WriteEndElement()
                    w.WriteEndElement()
                    w.WriteEndElement()
                    w.WriteEndElement()
                End Using
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function Fault(code As String, text As String) As Byte()
            Dim settings As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .OmitXmlDeclaration = True}
            Using ms As New MemoryStream()
                Using w = XmlWriter.Create(ms, settings)
                    w.WriteStartElement("s", "Envelope", SoapNs)
                    w.WriteStartElement("Body", SoapNs)
                    w.WriteStartElement("Fault", SoapNs)
                    w.WriteElementString("faultcode", code)
                    w.WriteStartElement("faultstring")
                    w.WriteAttributeString("xml", "lang", Nothing, "cs-CZ")
                    w.WriteString(text)
                    w.WriteEndElement()
                    w.WriteEndElement()
                    w.WriteEndElement()
                    w.WriteEndElement()
                End Using
                Return ms.ToArray()
            End Using
        End Function

        ' wsResponse members, alphabetical: ErrText, Status.
        Private Shared Sub WriteResponseMembers(w As XmlWriter, status As Integer, errText As String)
            WriteString(w, "ErrText", errText)
            w.WriteElementString("Status", DataNs, XmlConvert.ToString(status))
        End Sub

        ' File members, alphabetical: FileDesc, FileExt, FileFullStoragePath, FileName, FileSize, ID, IDProject,
        ' IDProjectItem, IDUser, RelativePath, UploadDate, UserName, Valid.
        Private Shared Sub WriteFileMembers(w As XmlWriter, f As StoredFile)
            WriteString(w, "FileDesc", f.FileDesc)
            WriteString(w, "FileExt", f.FileExt)
            WriteString(w, "FileFullStoragePath", f.FullStoragePath)
            WriteString(w, "FileName", f.FileName)
            w.WriteElementString("FileSize", DataNs, XmlConvert.ToString(f.FileSize))
            w.WriteElementString("ID", DataNs, XmlConvert.ToString(f.ID))
            w.WriteElementString("IDProject", DataNs, XmlConvert.ToString(f.IDProject))
            w.WriteElementString("IDProjectItem", DataNs, XmlConvert.ToString(f.IDProjectItem))
            w.WriteElementString("IDUser", DataNs, XmlConvert.ToString(f.IDUser))
            WriteString(w, "RelativePath", f.RelativePath)
            w.WriteElementString("UploadDate", DataNs, XmlConvert.ToString(f.UploadDate, XmlDateTimeSerializationMode.RoundtripKind))
            WriteString(w, "UserName", f.UserName)
            w.WriteElementString("Valid", DataNs, XmlConvert.ToString(f.Valid))
        End Sub

        Private Shared Sub WriteString(w As XmlWriter, name As String, value As String)
            w.WriteStartElement(name, DataNs)
            If value Is Nothing Then
                w.WriteAttributeString("nil", XsiNs, "true")
            Else
                w.WriteString(value)
            End If
            w.WriteEndElement()
        End Sub
#End Region

#Region "Arguments"
        Private Shared Function IsNil(e As XElement) As Boolean
            Dim a = e.Attribute(XName.Get("nil", XsiNs))
            Return a IsNot Nothing AndAlso (a.Value = "true" OrElse a.Value = "1")
        End Function

        Private Shared Function Arg(parent As XElement, name As String, ns As String) As XElement
            Dim e = parent.Element(XName.Get(name, ns))
            If e Is Nothing OrElse IsNil(e) Then Return Nothing
            Return e
        End Function

        Private Shared Function IntArg(parent As XElement, name As String, Optional ns As String = ServiceNs) As Integer
            Dim e = Arg(parent, name, ns)
            If e Is Nothing Then Return 0
            Try
                Return XmlConvert.ToInt32(e.Value.Trim())
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Throw New SoapClientException("Argument " & name & ": '" & e.Value & "' is not an Int32.")
            End Try
        End Function

        Private Shared Function LongArg(parent As XElement, name As String) As Long
            Dim e = Arg(parent, name, ServiceNs)
            If e Is Nothing Then Return 0
            Try
                Return XmlConvert.ToInt64(e.Value.Trim())
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Throw New SoapClientException("Argument " & name & ": '" & e.Value & "' is not an Int64.")
            End Try
        End Function

        Private Shared Function BoolArg(parent As XElement, name As String) As Boolean
            Dim e = Arg(parent, name, ServiceNs)
            If e Is Nothing Then Return False
            Try
                Return XmlConvert.ToBoolean(e.Value.Trim())
            Catch ex As FormatException
                Throw New SoapClientException("Argument " & name & ": '" & e.Value & "' is not a Boolean.")
            End Try
        End Function

        Private Shared Function StrArg(parent As XElement, name As String) As String
            Return Arg(parent, name, ServiceNs)?.Value
        End Function

        Private Shared Function BytesArg(parent As XElement, name As String) As Byte()
            Dim e = Arg(parent, name, ServiceNs)
            If e Is Nothing Then Return Nothing
            Try
                Return Convert.FromBase64String(e.Value)
            Catch ex As FormatException
                Throw New SoapClientException("Argument " & name & " is not base64 data.")
            End Try
        End Function
#End Region

    End Class

End Namespace
