' Stand-in for the NetworkComputers library (outside code; NetServerEnum browsing of the LAN): no network
' browsing is rebuilt. The collection holds this computer's domain or workgroup with this computer in it,
' plus the computers named in the environment variable NETWORK_COMPUTERS (separated by ; or ,).
Namespace NetworkComputers

    Public Class Workstation
        Public Property Name As String = ""
    End Class

    Public Class WorkstationCollection
        Inherits List(Of Workstation)
    End Class

    Public Class Domain
        Public Property Name As String = ""
        Public ReadOnly Property Workstations As New WorkstationCollection
    End Class

    Public Class DomainCollection
        Inherits List(Of Domain)

        Public Sub New()
            Dim d As New Domain With {.Name = Environment.UserDomainName}
            d.Workstations.Add(New Workstation With {.Name = Environment.MachineName})
            Dim extra = Environment.GetEnvironmentVariable("NETWORK_COMPUTERS")
            If Not String.IsNullOrEmpty(extra) Then
                For Each n In extra.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If Not d.Workstations.Any(Function(w) String.Equals(w.Name, n.Trim(), StringComparison.OrdinalIgnoreCase)) Then
                        d.Workstations.Add(New Workstation With {.Name = n.Trim()})
                    End If
                Next
            End If
            Add(d)
        End Sub
    End Class

End Namespace
