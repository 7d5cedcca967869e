''' <summary>
''' Declares the class, which adds no members or behavior of its own here.
''' </summary>
Public Class ctlProjectItems

End Class
