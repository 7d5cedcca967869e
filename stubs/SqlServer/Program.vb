' Stand-in for Microsoft SQL Server: the console program.
'   SqlServer --port 1433 --data <folder> [--db IXLEZA] [--init file.sql ...]
' Listens on 127.0.0.1 only; prints "ready on 127.0.0.1:<port>" when it accepts connections.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port = 1433
        Dim data = "data"
        Dim dbName = "IXLEZA"
        Dim inits As New List(Of String)
        Dim i = 0
        While i < args.Length
            Select Case args(i).ToLowerInvariant()
                Case "--port" : i += 1 : port = CInt(args(i))
                Case "--data" : i += 1 : data = args(i)
                Case "--db" : i += 1 : dbName = args(i)
                Case "--init" : i += 1 : inits.Add(args(i))
                Case Else
                    Console.Error.WriteLine("unknown argument: " & args(i))
                    Console.Error.WriteLine("usage: SqlServer --port 1433 --data <folder> [--db IXLEZA] [--init file.sql ...]")
                    Return 2
            End Select
            i += 1
        End While
        Directory.CreateDirectory(data)
        Database.DataFolder = Path.GetFullPath(data)
        Try
            For Each f In ExpandInits(inits)
                RunScript(f, dbName)
            Next
        Catch ex As Exception
            Console.Error.WriteLine("init failed: " & ex.Message)
            Return 1
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("ready on 127.0.0.1:" & port)
        Console.Out.Flush()
        While True
            Dim c = listener.AcceptTcpClient()
            Dim conn As New TdsConnection(c)
            Dim th As New Thread(AddressOf conn.Run)
            th.IsBackground = True
            th.Start()
        End While
        Return 0
    End Function

    ''' <summary>--init takes a file, a folder (its *.sql in name order) or a pattern such as db/parts/*.sql (no match: nothing).</summary>
    Public Function ExpandInits(inits As List(Of String)) As List(Of String)
        Dim r As New List(Of String)
        For Each f In inits
            If Directory.Exists(f) Then
                r.AddRange(Directory.GetFiles(f, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal))
            ElseIf f.Contains("*"c) OrElse f.Contains("?"c) Then
                Dim dir = Path.GetDirectoryName(f)
                If String.IsNullOrEmpty(dir) Then dir = "."
                If Directory.Exists(dir) Then r.AddRange(Directory.GetFiles(dir, Path.GetFileName(f)).OrderBy(Function(x) x, StringComparer.Ordinal))
            Else
                r.Add(f)
            End If
        Next
        Return r
    End Function

    ''' <summary>Runs a T-SQL script (batches separated by GO lines). An object that already exists is skipped.</summary>
    Public Sub RunScript(file As String, dbName As String)
        Dim script = IO.File.ReadAllText(file)
        Dim batches = System.Text.RegularExpressions.Regex.Split(script, "^\s*GO\s*;?\s*$", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim s As New Session(dbName, 1)
        ' Creating an object that already exists is counted in Skipped and the script goes on,
        ' whereas SQL Server stops the batch with error 2714 ("There is already an object named
        ' ...").
        s.SkipExisting = True
        Dim ok = 0
        Try
            For Each b In batches
                If b.Trim().Length = 0 Then Continue For
                Try
                    s.Execute(b, Nothing)
                    ok += 1
                Catch ex As BatchError
                    Throw New Exception(Path.GetFileName(file) & ": " & ex.Err.Message & " in: " & Left(b.Trim(), 300))
                End Try
            Next
        Finally
            s.Close()
        End Try
        Console.WriteLine("init " & file & ": " & ok & " batches run, " & s.Skipped & " objects already there")
    End Sub
End Module
