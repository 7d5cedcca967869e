' Wraps an ADODB connection given at construction. Each read of either shared property builds a
' new instance: one on the current session connection, one on a connection the caller passes.
Namespace Ucto.DPH
    Public Class Setting
        Private ADO As ADODB.Connection = Nothing
        Public Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn

        End Sub
        Public Shared ReadOnly Property DefaultInstance() As Setting
            Get
                Dim inst As New Setting(CurrentConnection.mdCurrent.ADO)
                Return inst
            End Get
        End Property
        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Setting
            Get
                Dim inst As New Setting(AdoCn)
                Return inst
            End Get
        End Property

    End Class
End Namespace
