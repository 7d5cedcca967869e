' Declares an empty Print class in the NETCore.Printing namespace, with no members.
Namespace NETCore.Printing
Public Class Print

End Class
End Namespace
