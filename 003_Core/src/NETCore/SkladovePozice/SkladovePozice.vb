' Turns one SKLAD_Cis_Pozice row into a label joining its Patro, rada, regal, police and oddil
' values with hyphens, such as "1-2-3-4-5".
Namespace NETCore.SkladovePozice
Public Class SkladovePozice
    Shared Function GetPoziceNazev(ByVal IDPozice As Integer) As String
        Dim nvysledek As String = ""
        Dim nobjcmd As New SqlClient.SqlCommand("SELECT convert(nvarchar(25),SKLAD_Cis_Pozice.Patro)  + '-' + convert(nvarchar(25),SKLAD_Cis_Pozice.rada) + '-' + convert(nvarchar(25),SKLAD_Cis_Pozice.regal) + '-' + convert(nvarchar(25),SKLAD_Cis_Pozice.police) + '-' + convert(nvarchar(25),SKLAD_Cis_Pozice.oddil) as PoziceText  FROM SKLAD_Cis_Pozice where ID=" & IDPozice, Database.Connection)
        nvysledek = Trim(nobjcmd.ExecuteScalar & "")
        Database.Close(nobjcmd)
        ' Drops one trailing hyphen, so "1-2-" becomes "1-2"; a lone "-" is kept because the
        ' length must exceed 1.
        If nvysledek.Length > 1 AndAlso Mid(nvysledek, nvysledek.Length, 1) = "-" Then
            nvysledek = Mid(nvysledek, 1, nvysledek.Length - 1)
        End If

        Return nvysledek

    End Function

End Class
End Namespace
