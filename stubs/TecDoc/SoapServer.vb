' Stand-in for the TecDoc catalogue web service endpoint (TecdocToCatWL, SOAP 1.1 document/literal, namespace
' http://server.cat.tecdoc.net) that 003 calls through Core.TecDocProxy.TecdocToCatService. Each call is a
' <op><in>request</in></op> body element; the answer is <opResponse><opReturn><data><array>record</array>...
' </data></opReturn></opResponse>. A request the catalogue refuses is answered with a SOAP fault (HTTP 500), as
' the proxy turns it into a SoapException (the empty detail marks it a fault of the body, not of a header). Listens on 127.0.0.1 only (Kestrel); POST to any path.
Imports System.Net
Imports System.Text
Imports System.Xml
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.Logging

Namespace TecDoc

    Public Class SoapServer
        Public Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Public Const ServiceNs As String = "http://server.cat.tecdoc.net"
        Public Const XsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"

        Private ReadOnly mCatalog As Catalog
        Private ReadOnly mPort As Integer
        Private ReadOnly mLog As Boolean
        Private mApp As WebApplication
        Private ReadOnly mLogLock As New Object

        Public Sub New(port As Integer, catalog As Catalog, log As Boolean)
            mPort = port
            mCatalog = catalog
            mLog = log
        End Sub

        Public ReadOnly Property ServiceUrl As String
            Get
                Return "http://127.0.0.1:" & mPort.ToString() & "/"
            End Get
        End Property

        ''' <summary>Starts Kestrel on 127.0.0.1:port. Throws when the port can't be bound.</summary>
        Public Sub Start()
            Dim builder = WebApplication.CreateSlimBuilder()
            builder.Logging.ClearProviders()
            builder.WebHost.ConfigureKestrel(Sub(o) o.Listen(IPAddress.Loopback, mPort))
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
            If HttpMethods.IsGet(req.Method) OrElse HttpMethods.IsHead(req.Method) Then
                Await Send(resp, 200, "text/plain; charset=utf-8",
                           Encoding.UTF8.GetBytes("TecDoc stand-in: POST SOAP 1.1 requests to " & ServiceUrl & " (" & mCatalog.Counts & ")" & vbLf),
                           HttpMethods.IsHead(req.Method))
                Return
            End If
            If Not HttpMethods.IsPost(req.Method) Then
                Await Send(resp, 405, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("Not supported" & vbLf), False)
                Return
            End If

            Dim body As Byte()
            Using ms As New MemoryStream()
                Await req.Body.CopyToAsync(ms)
                body = ms.ToArray()
            End Using
            If mLog Then WriteLog("POST " & req.Path.Value & " request: " & Encoding.UTF8.GetString(body))

            Dim reply As Byte()
            Dim status As Integer = 200
            Try
                reply = Dispatch(body)
            Catch ex As Exception
                status = 500
                reply = Fault(If(TypeOf ex Is SoapClientException, "soapenv:Client", "soapenv:Server"), ex.Message)
                WriteLog("  fault: " & ex.Message)
            End Try
            If mLog Then WriteLog("  reply " & status & ": " & Encoding.UTF8.GetString(reply))
            Await Send(resp, status, "text/xml; charset=utf-8", reply, False)
        End Function

        Private Shared Async Function Send(resp As HttpResponse, status As Integer, contentType As String, data As Byte(), headOnly As Boolean) As Task
            resp.StatusCode = status
            resp.ContentType = contentType
            resp.ContentLength = data.Length
            If Not headOnly Then Await resp.Body.WriteAsync(data, 0, data.Length)
        End Function
#End Region

#Region "SOAP"
        ''' <summary>A request the service can't understand (fault code Client).</summary>
        Private Class SoapClientException
            Inherits Exception
            Public Sub New(message As String)
                MyBase.New(message)
            End Sub
        End Class

        Private Function Dispatch(body As Byte()) As Byte()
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
            Dim opElem = env.Element(XName.Get("Body", SoapNs))?.Elements().FirstOrDefault()
            If opElem Is Nothing Then Throw New SoapClientException("The SOAP body is empty.")
            If opElem.Name.NamespaceName <> ServiceNs Then
                Throw New SoapClientException("The operation " & opElem.Name.ToString() & " is not in the namespace " & ServiceNs & ".")
            End If
            Dim op = opElem.Name.LocalName
            Dim rq = opElem.Elements().FirstOrDefault(Function(e) e.Name.LocalName = "in")
            If rq Is Nothing Then Throw New SoapClientException(op & ": the request element 'in' is missing.")
            WriteLog("  " & op)

            Dim records As New List(Of XElement)
            Select Case op
                Case "getVehicleManufacturers3"
                    mCatalog.CheckProvider(IntArg(rq, "provider"))
                    mCatalog.CheckLanguage(StrArg(rq, "lang"))
                    Dim carType = IntArg(rq, "carType")
                    Catalog.CheckCarType(carType)
                    Dim countries = mCatalog.Countries(StrArg(rq, "countriesCarSelection"), BoolArg(rq, "countryGroupFlag"))
                    Dim evalFavor = BoolArg(rq, "evalFavor")
                    For Each m In mCatalog.VehicleManufacturers(carType, countries, IntArg(rq, "favouredList") = 1)
                        records.Add(Rec(New XElement(N("manuId"), m.Id), New XElement(N("manuName"), m.Name),
                                        New XElement(N("favorFlag"), If(evalFavor AndAlso m.Favoured, 1, 0))))
                    Next
                Case "getVehicleModels2"
                    mCatalog.CheckProvider(IntArg(rq, "provider"))
                    mCatalog.CheckLanguage(StrArg(rq, "lang"))
                    Dim carType = IntArg(rq, "carType")
                    Catalog.CheckCarType(carType)
                    Dim countries = mCatalog.Countries(StrArg(rq, "countriesCarSelection"), BoolArg(rq, "countryGroupFlag"))
                    Dim evalFavor = BoolArg(rq, "evalFavor")
                    For Each md In mCatalog.VehicleModels(IntArg(rq, "manuId"), carType, countries)
                        records.Add(Rec(New XElement(N("modelId"), md.Id), New XElement(N("modelname"), md.Name),
                                        New XElement(N("yearOfConstrFrom"), md.YearFrom), New XElement(N("yearOfConstrTo"), md.YearTo),
                                        New XElement(N("favorFlag"), If(evalFavor AndAlso md.Favoured, 1, 0))))
                    Next
                Case "getVehicleSimplifiedSelection4"
                    mCatalog.CheckProvider(IntArg(rq, "provider"))
                    mCatalog.CheckLanguage(StrArg(rq, "lang"))
                    Dim carType = IntArg(rq, "carType")
                    Catalog.CheckCarType(carType)
                    Dim countries = mCatalog.Countries(StrArg(rq, "countriesCarSelection"), BoolArg(rq, "countryGroupFlag"))
                    For Each v In mCatalog.Vehicles(IntArg(rq, "manuId"), IntArg(rq, "modId"), carType, countries, BoolArg(rq, "linked"), IntArg(rq, "favouredList") = 1)
                        records.Add(Rec(New XElement(N("carId"), v.Id), New XElement(N("carName"), v.Name),
                                        New XElement(N("yearOfConstrFrom"), v.YearFrom), New XElement(N("yearOfConstrTo"), v.YearTo),
                                        New XElement(N("powerKw"), v.Kw), New XElement(N("powerHp"), v.Hp)))
                    Next
                Case "getLinkedChildNodesAllLinkingTarget"
                    mCatalog.CheckProvider(IntArg(rq, "provider"))
                    Dim lang = StrArg(rq, "lang")
                    mCatalog.CheckLanguage(lang)
                    Dim targetType = StrArg(rq, "linkingTargetType")
                    If String.IsNullOrWhiteSpace(targetType) Then Throw New CatalogException("linkingTargetType is missing.")
                    For Each h In mCatalog.LinkedNodes(targetType, IntArg(rq, "linkingTargetId"), lang, IntArg(rq, "parentNodeId"), BoolArg(rq, "childNodes"))
                        records.Add(Rec(New XElement(N("assemblyGroupNodeId"), h.Node.Id), New XElement(N("assemblyGroupName"), h.Name),
                                        New XElement(N("hasChilds"), If(h.HasChilds, "true", "false")), New XElement(N("parentNodeId"), h.Node.ParentId)))
                    Next
                Case "getBrandsForAssortment"
                    For Each b In mCatalog.BrandsForAssortment(IntArg(rq, "provider"))
                        records.Add(Rec(New XElement(N("brandNo"), b.No), New XElement(N("brandName"), b.Name)))
                    Next
                Case Else
                    Throw New SoapClientException("No such operation '" & op & "'.")
            End Select
            WriteLog("  " & records.Count & " records")

            Dim answer As New XElement(N(op & "Response"),
                                       New XElement(N(op & "Return"),
                                                    New XElement(N("data"), records)))
            Return Envelope(answer)
        End Function

        Private Shared Function N(name As String) As XName
            Return XName.Get(name, ServiceNs)
        End Function

        Private Shared Function Rec(ParamArray members As XElement()) As XElement
            Return New XElement(N("array"), members)
        End Function

        Private Shared Function Envelope(content As XElement) As Byte()
            Dim doc As New XDocument(New XElement(XName.Get("Envelope", SoapNs),
                                                  New XAttribute(XNamespace.Xmlns + "soapenv", SoapNs),
                                                  New XElement(XName.Get("Body", SoapNs), content)))
            Return Serialize(doc)
        End Function

        Private Shared Function Fault(code As String, text As String) As Byte()
            Dim doc As New XDocument(New XElement(XName.Get("Envelope", SoapNs),
                                                  New XAttribute(XNamespace.Xmlns + "soapenv", SoapNs),
                                                  New XElement(XName.Get("Body", SoapNs),
                                                               New XElement(XName.Get("Fault", SoapNs),
                                                                            New XElement("faultcode", code),
                                                                            New XElement("faultstring", text),
                                                                            New XElement("detail")))))
            Return Serialize(doc)
        End Function

        Private Shared Function Serialize(doc As XDocument) As Byte()
            Dim settings As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)}
            Using ms As New MemoryStream()
                Using w = XmlWriter.Create(ms, settings)
                    doc.Save(w)
                End Using
                Return ms.ToArray()
            End Using
        End Function
#End Region

#Region "Arguments"
        ' The members of the request element, by local name (a client may write them qualified or not).
        Private Shared Function Arg(parent As XElement, name As String) As XElement
            Dim e = parent.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
            If e Is Nothing Then Return Nothing
            Dim nil = e.Attribute(XName.Get("nil", XsiNs))
            If nil IsNot Nothing AndAlso (nil.Value = "true" OrElse nil.Value = "1") Then Return Nothing
            Return e
        End Function

        Private Shared Function IntArg(parent As XElement, name As String) As Integer
            Dim e = Arg(parent, name)
            If e Is Nothing Then Return 0
            Try
                Return XmlConvert.ToInt32(e.Value.Trim())
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Throw New SoapClientException("Argument " & name & ": '" & e.Value & "' is not an int.")
            End Try
        End Function

        Private Shared Function BoolArg(parent As XElement, name As String) As Boolean
            Dim e = Arg(parent, name)
            If e Is Nothing Then Return False
            Try
                Return XmlConvert.ToBoolean(e.Value.Trim())
            Catch ex As FormatException
                Throw New SoapClientException("Argument " & name & ": '" & e.Value & "' is not a boolean.")
            End Try
        End Function

        Private Shared Function StrArg(parent As XElement, name As String) As String
            Return Arg(parent, name)?.Value
        End Function
#End Region

    End Class

End Namespace
