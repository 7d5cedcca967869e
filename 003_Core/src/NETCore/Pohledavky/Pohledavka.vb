' Declares Pohledavka as a public class with no members.
Namespace NETCore.Pohledavky
    Public Class Pohledavka

    End Class
End Namespace
