' Reads and writes the UsePrintServer flag of one PRINT_Report row, chosen by ID, converting
' between the stored number and the PrinterUseTCPServer enum.
Imports Core.Enums
Imports System.Data.SqlClient

Namespace NETCore.Printing
Public Class ReportSetting
    Public Shared Property UsePrintServer(ByVal ID As Integer) As PrinterUseTCPServer
        Get
            Dim str As String = "SELECT UsePrintServer FROM PRINT_Report with (nolock) WHERE ID=" & ID
            Dim cmd As New SqlCommand(str, Database.Connection)

            Dim iRET As PrinterUseTCPServer
            ' A NULL result or missing row concatenates to an empty string, which Val turns into
            ' 0, so only a stored 1 gives uTrue; a stored 2, for example, gives uFalse.
            iRET = IIf(Val(cmd.ExecuteScalar & "") = 1, PrinterUseTCPServer.uTrue, PrinterUseTCPServer.uFalse)

            Database.Close(cmd)
            Return iRET

        End Get
        Set(ByVal Value As PrinterUseTCPServer)
            ' Any value other than uTrue is written as 0, which the getter reads back as uFalse.
            Dim cmd As New SqlCommand("UPDATE PRINT_Report SET UsePrintServer=" & IIf(Value = PrinterUseTCPServer.uTrue, 1, 0) & "  WHERE ID=" & ID, Database.Connection)
            Dim i As Integer = cmd.ExecuteNonQuery()

            Database.Close(cmd)
        End Set
    End Property

End Class
End Namespace
