' Stand-in for the project web service host (projectws.svc, outside code that can't be had here):
' starts the SOAP server on 127.0.0.1 with its settings from the command line.
'
'   ProjectWS [--port 8731] [--storage DIR] [--outbox DIR] [--mail-from ADDRESS] [--users FILE] [--users-db FILE] [--log]
'
' --storage  folder of the stored files and their index (default ./projectws-data/storage)
' --outbox   folder the SendMail messages are written to as .eml (default ./projectws-data/outbox)
' --users-db optional SQLite file of the program's database (as the SQL Server stand-in keeps it): the name shown
'            with an uploaded file is PROJECT_Resources.Name of the uploading user
' --users    optional text file of "ID=Name" lines, used for users not found in --users-db
' --log      logs every request and reply to stderr
' When ready it prints "ProjectWS ready: http://127.0.0.1:<port>/projectws.svc" on stdout.

Namespace ProjectWS

    Public Module Program

        Public Function Main(args As String()) As Integer
            Dim port = 8731
            Dim storage = Path.Combine("projectws-data", "storage")
            Dim outbox = Path.Combine("projectws-data", "outbox")
            Dim mailFrom = "ixleza-project@localhost"
            Dim usersFile As String = Nothing
            Dim usersDb As String = Nothing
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
                        Case "--storage" : storage = NextValue()
                        Case "--outbox" : outbox = NextValue()
                        Case "--mail-from" : mailFrom = NextValue()
                        Case "--users" : usersFile = NextValue()
                        Case "--users-db" : usersDb = NextValue()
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

            If usersFile IsNot Nothing AndAlso Not File.Exists(usersFile) Then
                Console.Error.WriteLine("Users file not found: " & usersFile)
                Return 2
            End If
            Dim store As New FileStore(storage, New UserNames(usersDb, usersFile))
            Dim mail As New MailOutbox(outbox, mailFrom)
            Dim server As New SoapServer(port, store, mail, log)
            Try
                server.Start()
            Catch ex As Exception
                Console.Error.WriteLine("Cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
                Return 1
            End Try

            Console.WriteLine("ProjectWS storage: " & store.Root)
            Console.WriteLine("ProjectWS outbox: " & mail.Folder)
            Console.WriteLine("ProjectWS ready: " & server.ServiceUrl)
            Console.Out.Flush()
            ' Runs until SIGTERM or Ctrl+C (the host's console lifetime stops it).
            server.Run()
            Return 0
        End Function

        Private Sub Usage()
            Console.Error.WriteLine("ProjectWS [--port 8731] [--storage DIR] [--outbox DIR] [--mail-from ADDRESS] [--users FILE] [--users-db FILE] [--log]")
        End Sub

    End Module

End Namespace
