' Value-type record holding one computer's numeric ID and two name strings.
Namespace CurrentConnection
Public Structure currentComputer
    Public ComputerID As Int32
    Public ComputerName As String
    Public ComputerNameSystem As String
End Structure
End Namespace
