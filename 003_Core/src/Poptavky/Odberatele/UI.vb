' Looks up the ID_Typ of one POPTAVKY_Polozky row by its ID over the shared SqlClient connection
' and returns it as a TypPolozky value.
Imports Core.Poptavky.Enums

Namespace Poptavky.Odberatele
    Public Class UI
        Public Shared ReadOnly Property TypPolozky(ByVal ID As Integer) As TypPolozky

            Get

                Dim oRecordSet As New ADODB.Recordset
                Dim sqlCmd As SqlClient.SqlCommand
                Dim sqlRead As SqlClient.SqlDataReader

                sqlCmd = New SqlClient.SqlCommand("SELECT ID_Typ FROM POPTAVKY_Polozky where ID=" & ID, Core.NETCore.Database.Connection)
                sqlRead = sqlCmd.ExecuteReader
                ' When no row has this ID the result is -1. When ID_Typ is NULL the result is 0,
                ' because Val of an empty string is 0.
                If sqlRead.Read Then
                    TypPolozky = Val(sqlRead("ID_Typ") & "")
                Else
                    TypPolozky = -1
                End If
                ' Reader and command are closed here, before the property returns.
                Core.NETCore.Database.Close(sqlRead, sqlCmd)

            End Get

        End Property
    End Class

End Namespace
