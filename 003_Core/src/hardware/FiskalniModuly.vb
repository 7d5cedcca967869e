' Used by its callers (EventsWatcher.SyseventsUsers, Uzivatele.Uzivatel, Printing.Print,
' sctlSetFM520/sctlSetFT4000): which station the fiscal modules and printers belong to. In a
' terminal (RDP) session the station is the client computer, otherwise this computer.
Namespace hardware
    Partial Public Class FiskalniModuly

        Public Class ComputerInfo
            Public Property ComputerName As String = ""
            Public Property IsRDPSession As Boolean = False
        End Class

        Public Shared Function GetComputerInfo() As ComputerInfo
            Dim Info As New ComputerInfo
            Info.IsRDPSession = System.Windows.Forms.SystemInformation.TerminalServerSession
            Dim Client As String = Environment.GetEnvironmentVariable("CLIENTNAME") & ""
            If Info.IsRDPSession AndAlso Client.Trim.Length > 0 Then
                Info.ComputerName = Client.Trim
            Else
                Info.ComputerName = Environment.MachineName
            End If
            Return Info
        End Function

    End Class
End Namespace
