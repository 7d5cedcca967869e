' Declares DataServer in the NETCore namespace as a class with no members.
Namespace NETCore
    Public Class DataServer

    End Class
End Namespace
