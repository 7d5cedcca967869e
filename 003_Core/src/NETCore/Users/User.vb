' Declares an empty User class with only a parameterless constructor.
Namespace NETCore.Users
Public Class User
   

    Public Sub New()
    End Sub

End Class
End Namespace
