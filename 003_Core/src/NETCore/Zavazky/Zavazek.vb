' Declares Zavazek as a public class with no members.
Namespace NETCore.Zavazky
    Public Class Zavazek

    End Class
End Namespace
