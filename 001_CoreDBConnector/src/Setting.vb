Public Class Setting
    ''' <summary>
    ''' The getter always returns False and the setter discards its value.
    ''' </summary>
    Public Shared Property AutoConnect() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

End Class
