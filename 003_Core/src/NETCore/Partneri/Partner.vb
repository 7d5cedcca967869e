' Used by its callers (Partneri.UI, Doprava.Exporter, NakladoveListy, sctlSetDopravyVyjimky...):
' a business partner in SYSTEM_Kontakty. A branch (Je_Provozovna = 1) belongs to its head office
' (ID_Centraly).
Imports System.Data.SqlClient

Namespace NETCore.Partneri
    Partial Public Class Partner

        ''' <summary>
        ''' True when the contact is a branch of another partner.
        ''' </summary>
        Public Shared Function JeProvozovna(ByVal IDKontakt As Integer) As Boolean
            Dim cmd As New SqlCommand("SELECT isnull(Je_Provozovna,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return Val(cmd.ExecuteScalar & "") <> 0
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' The head office of a branch; a contact that is not a branch (or has no head office
        ''' set) is its own head office.
        ''' </summary>
        Public Shared Function IDSidla(ByVal IDKontakt As Integer) As Integer
            Dim cmd As New SqlCommand("SELECT isnull(Je_Provozovna,0), isnull(ID_Centraly,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                If rd.Read Then
                    If Val(rd(0) & "") <> 0 AndAlso Val(rd(1) & "") > 0 Then Return CInt(Val(rd(1) & ""))
                End If
                Return IDKontakt
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
        End Function

        ''' <summary>
        ''' The partner's name (SYSTEM_Kontakty.Nazev), "" for an unknown contact.
        ''' </summary>
        Public Shared Function Nazev(ByVal IDKontakt As Integer) As String
            Dim cmd As New SqlCommand("SELECT Nazev FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return Trim(cmd.ExecuteScalar & "")
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

    End Class
End Namespace
