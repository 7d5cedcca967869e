''' <summary>
''' Holds one printer setting for TCP-server use, which starts at the uDefault enum value and is
''' read and written through a property with no checks.
''' </summary>
Public Class AX_Printers
    Dim iUSETCPServer As Core.Enums.PrinterUseTCPServer = Enums.PrinterUseTCPServer.uDefault

    Public Property USETCPServer() As Core.Enums.PrinterUseTCPServer
        Get
            Return iUSETCPServer
        End Get
        Set(ByVal value As Core.Enums.PrinterUseTCPServer)
            iUSETCPServer = value
        End Set
    End Property
    Private Sub Nacist()

    End Sub

End Class
