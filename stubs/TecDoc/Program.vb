' Stand-in for the TecDoc catalogue web service host (outside service that can't be reached here): starts the
' SOAP server on 127.0.0.1 with the catalogue data file.
'
'   TecDoc [--port 14490] [--data catalog.xml] [--log]
'
' --data  the catalogue (default catalog.xml beside the program)
' --log   logs every request and reply to stderr
' When ready it prints "TecDoc ready: http://127.0.0.1:<port>/" on stdout; the TecDoc URL setting of the program
' (Z_SYSTEM_GLOBAL_SETTING 60000108) points there.

Namespace TecDoc

    Public Module Program

        Public Function Main(args As String()) As Integer
            Dim port = 14490
            Dim data = Path.Combine(AppContext.BaseDirectory, "catalog.xml")
            Dim log = False

            Dim i = 0
            While i < args.Length
                Dim a = args(i)
                Dim NextValue = Function() As String
                                    If i + 1 >= args.Length Then Throw New ArgumentException("Missing value after " & a)
                                    i += 1
                                    Return args(i)
                                End Function
                Try
                    Select Case a.ToLowerInvariant()
                        Case "--port" : port = Integer.Parse(NextValue())
                        Case "--data" : data = NextValue()
                        Case "--log" : log = True
                        Case "-h", "--help", "/?"
                            Usage()
                            Return 0
                        Case Else
                            Throw New ArgumentException("Unknown argument " & a)
                    End Select
                Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                    Console.Error.WriteLine(ex.Message)
                    Usage()
                    Return 2
                End Try
                i += 1
            End While
            If port < 1 OrElse port > 65535 Then
                Console.Error.WriteLine("Port out of range: " & port)
                Return 2
            End If

            Dim cat As Catalog
            Try
                cat = New Catalog(data)
            Catch ex As Exception
                Console.Error.WriteLine("Cannot read the catalogue " & data & ": " & ex.Message)
                Return 1
            End Try
            Dim server As New SoapServer(port, cat, log)
            Try
                server.Start()
            Catch ex As Exception
                Console.Error.WriteLine("Cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
                Return 1
            End Try

            Console.WriteLine("TecDoc catalogue: " & cat.Source & " (" & cat.Counts & ")")
            Console.WriteLine("TecDoc ready: " & server.ServiceUrl)
            Console.Out.Flush()
            ' Runs until SIGTERM or Ctrl+C (the host's console lifetime stops it).
            server.Run()
            Return 0
        End Function

        Private Sub Usage()
            Console.Error.WriteLine("TecDoc [--port 14490] [--data catalog.xml] [--log]")
        End Sub

    End Module

End Namespace
