' Used by its callers (Mzdy/Vyplata.vb, Uzivatele/Add_Uzivatel.vb,
' Setting/ActiveXControls/EditForms/addMzdaPolozka): an employee is a user (UZIVATELE) with an employment
' (PERSONALISTIKA_PracovniPomer, ID_Zamestnanec = user ID); the employment names the wage group (MZDY_CIS_Skupiny).
Namespace Zamestnanci
    Public Class Zamestnanec

        ''' <summary>
        ''' True when the user has at least one employment, active or not.
        ''' </summary>
        Public Shared Function JeZamestnanec(ByVal IDUzivatel As Integer) As Boolean
            Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(ID) FROM PERSONALISTIKA_PracovniPomer WHERE ID_Zamestnanec=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDUzivatel)
            Dim Pocet As Integer = CInt(Val(cmd.ExecuteScalar() & ""))
            NETCore.Database.Close(cmd)
            Return Pocet > 0
        End Function

        ''' <summary>
        ''' The wage group of the employment; -1 when the employment is missing or has none.
        ''' </summary>
        Public Shared Function IDMzdovaSkupina(ByVal IDPracPomer As Integer) As Integer
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_MzdovaSkupina FROM PERSONALISTIKA_PracovniPomer WHERE ID=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDPracPomer)
            Dim Hodnota As Object = cmd.ExecuteScalar()
            NETCore.Database.Close(cmd)
            If Hodnota Is Nothing OrElse IsDBNull(Hodnota) Then Return -1
            Return CInt(Hodnota)
        End Function

        ''' <summary>
        ''' The user's active employment that has already begun (the newest one first); -1 when there is none.
        ''' </summary>
        Public Shared Function IDAktivniPracovniPomer(ByVal IDUzivatel As Integer) As Integer
            Dim cmd As New SqlClient.SqlCommand("SELECT TOP 1 ID FROM PERSONALISTIKA_PracovniPomer WHERE ID_Zamestnanec=@ID AND Aktivni=1 AND Vznik<=@Dnes ORDER BY Vznik DESC", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDUzivatel)
            cmd.Parameters.AddWithValue("@Dnes", Now)
            Dim Hodnota As Object = cmd.ExecuteScalar()
            NETCore.Database.Close(cmd)
            If Hodnota Is Nothing OrElse IsDBNull(Hodnota) Then Return -1
            Return CInt(Hodnota)
        End Function

    End Class
End Namespace
