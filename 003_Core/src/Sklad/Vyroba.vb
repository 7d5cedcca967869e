' Keeps an ADO connection, given directly or taken from the current session; each read of either
' shared property builds a new instance.
Option Explicit On

Namespace Sklad
Public Class Vyroba
    Private ADO As ADODB.Connection
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn

    End Sub

    Public Shared ReadOnly Property DefaultInstance As Vyroba
        Get
            Return New Vyroba(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Vyroba
        Get
            Return New Vyroba(AdoCn)
        End Get
    End Property
End Class
End Namespace
