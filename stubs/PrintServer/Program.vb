' Stand-in for the print server (NETCOM "PrintServer", outside the repo): reads the jobs that Core queued in
' NETCOM_PrintSpooler with Printed = '0', prints each on the printer, copies and queries it names through
' Core.Printing.Print.PrintOnLocal (the Crystal Reports stand-in renders it), then marks the row Printed = '1'
' (or '-1' when the print failed) and raises NETPRINT_DocumnetPrinted for the clients.
'   PrintServer --sql <server,port> [--db IXLEZA] [--user sa] [--password sa] [--once] [--interval seconds]
Imports System.Data.SqlClient

Namespace PrintServer

    Public Module Program

        Function Arg(ByVal args As String(), ByVal name As String, ByVal def As String) As String
            Dim i As Integer = Array.IndexOf(args, name)
            If i >= 0 AndAlso i + 1 < args.Length Then Return args(i + 1)
            Return def
        End Function

        Function Main(ByVal args As String()) As Integer
            Dim Server As String = Arg(args, "--sql", "127.0.0.1,1433")
            Dim Db As String = Arg(args, "--db", "IXLEZA")
            Dim User As String = Arg(args, "--user", "sa")
            Dim Pwd As String = Arg(args, "--password", "sa")
            Dim Once As Boolean = args.Contains("--once")
            Dim Interval As Integer = CInt(Arg(args, "--interval", "2"))

            ' The server connects Core as the program does (connect file, ADO connection, a non-interactive user).
            Dim cf As New Core.DBConnector.DBConnector.ConnectFile
            cf.DBServerName = Server : cf.DBDatabaseName = Db : cf.DBUserName = User : cf.DBUserPwd = Pwd
            Dim Ado As New ADODB.Connection
            Ado.Open("Provider=SQLOLEDB;Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd)
            Core.CurrentConnection.mdCurrent.SetConnection(Ado, cf)
            Core.CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(0, 0, 0, "PrintServer", "PrintServer", False, "", 0, 0, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Server, New Microsoft.VisualBasic.Collection)
            Core.NETCore.UserInterface.MainForm.SetNew(New NoWindow)
            Console.WriteLine("PrintServer ready on " & Server & "/" & Db)

            Do
                Dim n As Integer = PrintQueue()
                If n > 0 Then Console.WriteLine("printed " & n & " job(s)")
                If Once Then Exit Do
                Threading.Thread.Sleep(Interval * 1000)
            Loop
            Return 0
        End Function

        ''' <summary>Prints every waiting job, oldest first; returns how many were handled.</summary>
        Function PrintQueue() As Integer
            Dim Jobs As New DataTable
            Using da As New SqlDataAdapter("SELECT * FROM NETCOM_PrintSpooler WHERE Printed='0' ORDER BY ID", Core.NETCore.Database.Connection)
                da.Fill(Jobs)
                Core.NETCore.Database.Close(da.SelectCommand)
            End Using
            For Each r As DataRow In Jobs.Rows
                Dim Copies As String = If(Val(r("ReportCopies") & "") < 1, "1", CStr(CInt(Val(r("ReportCopies") & ""))))
                Dim Ok As Boolean = Core.Printing.Print.PrintOnLocal(CInt(r("ID_Report")), r("ReportQry") & "", r("ReportQry2") & "", r("ReportQry3") & "", r("ReportQry4") & "", r("ReportQry5") & "",
                                                                     r("ReportPrinter") & "", Copies, Core.Printing.Enums.QryType.Vychozi, r("ReportName") & "", 0, 0, False)
                Dim cmd As New SqlCommand("UPDATE NETCOM_PrintSpooler SET Printed=@Printed WHERE ID=@ID", Core.NETCore.Database.Connection)
                cmd.Parameters.AddWithValue("@Printed", If(Ok, "1", "-1"))
                cmd.Parameters.AddWithValue("@ID", CInt(r("ID")))
                cmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(cmd)
                Console.WriteLine("job " & CStr(r("ID")) & " '" & r("ReportName") & "' on '" & r("ReportPrinter") & "': " & If(Ok, "printed", "failed"))
                If Ok Then Core.NETCore.EventsWatcher.UI.AddEvent(Core.NETCore.EventsWatcher.Enums.Events.NETPRINT_DocumnetPrinted)
            Next
            Return Jobs.Rows.Count
        End Function

    End Module

    ''' <summary>No main window here: Core's progress reports go nowhere.</summary>
    Public Class NoWindow
        Public Sub RaiseProgress()
        End Sub
        Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String)
        End Sub
        Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean)
        End Sub
        Public Sub SetCursor(ByVal c As System.Windows.Forms.Cursor)
        End Sub
    End Class

End Namespace
