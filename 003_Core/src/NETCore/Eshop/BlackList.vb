' Maintains the SHOP_BlackList table of IP addresses: both AddToBlackList overloads look the
' address up first and write it only when no row carries it yet, while RemoveFromBlackList deletes
' every row with that address. Each command runs on the shared Connection and is handed to
' Database.Close afterwards.
Namespace NETCore.Eshop
Public Class BlackList
    Public Shared Sub AddToBlackList(ByVal IPAdresa As String)
        Dim sc As SqlClient.SqlCommand
        Dim i As Integer = -1
        sc = New SqlClient.SqlCommand("SELECT ID FROM SHOP_BlackList with (nolock) WHERE IPAdresa=@IPAdresa ", Connection)
        ' The lookup compares only the first 20 characters, and a Nothing address is searched as
        ' an empty string.
        sc.Parameters.AddWithValue("@IPAdresa", Left(If(IPAdresa, ""), 20))
        ' ExecuteScalar gives Nothing or DBNull when no row matches; appending "" makes that an
        ' empty string, which Val reads as 0, so 0 means not listed yet.
        i = Val(sc.ExecuteScalar & "")
        Database.Close(sc)

        If i = 0 Then
            Dim ID As Integer = Database.NewID("SHOP_BlackList")
            sc = New SqlClient.SqlCommand("UPDATE SHOP_BlackList SET IPAdresa='" & CorrectSQLString(IPAdresa, 20) & "' WHERE ID=" & ID, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End If
    End Sub

    Public Shared Sub AddToBlackList(ByVal IDZaznam As Integer, ByVal IPAdresa As String)
        Dim sc As SqlClient.SqlCommand
        Dim i As Integer = -1
        sc = New SqlClient.SqlCommand("SELECT ID FROM SHOP_BlackList with (nolock) WHERE IPAdresa=@IPAdresa ", Connection)
        sc.Parameters.AddWithValue("@IPAdresa", Left(If(IPAdresa, ""), 20))
        i = Val(sc.ExecuteScalar & "")
        Database.Close(sc)

        If i = 0 Then
            ' Here the caller names the row to overwrite, so the address lands on IDZaznam instead
            ' of an ID from Database.NewID.
            sc = New SqlClient.SqlCommand("UPDATE SHOP_BlackList SET IPAdresa='" & CorrectSQLString(IPAdresa, 20) & "' WHERE ID=" & IDZaznam, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End If
    End Sub

    Public Shared Sub RemoveFromBlackList(ByVal IPAdresa As String)
        Dim sc As New SqlClient.SqlCommand("DELETE SHOP_BlackList where IPAdresa = @IPAdresa", Connection)
        sc.Parameters.AddWithValue("@IPAdresa", Left(If(IPAdresa, ""), 20))
        sc.ExecuteNonQuery()
        Database.Close(sc)
    End Sub
End Class
End Namespace
