' Copies product replacement pairs from the IMPORT_KartySkupin staging table into
' SKLAD_Produkty_Nahrady, then recomputes the Has_Replacing flag on level-1 products. The public
' method can first delete older rows, then inserts the new pairs, and on success calls the private
' flag update. Errors come back in an ImportResult with OK set to False, and each command is
' closed through Database.Close in Finally.
Namespace NETCore.Import
Public Class Zameny

    Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal DeleteOld As Boolean) As ImportResult

        Dim S As Data.SqlClient.SqlCommand

        S = New Data.SqlClient.SqlCommand
        S.Connection = Database.Connection
        ' CommandTimeout is in seconds, so this is 600000 seconds.
        S.CommandTimeout = 600000

        Try
            If DeleteOld Then
                ' Only rows from the current import survive, so re-running the same import keeps
                ' its earlier pairs.
                S.CommandText = "DELETE FROM SKLAD_Produkty_Nahrady WHERE ID_Import <> " & IDImport
                S.ExecuteNonQuery()
            End If
            ' The new ID is the current max ID plus the staging ID, so max 500 and staging ID 7
            ' gives 507. Both codes must match level-1 products by code and brand. The N1/N2 joins
            ' skip pairs already stored in either direction.
            S.CommandText = " DECLARE @MaxID int ; SET @MaxID = isnull((SELECT MAX(ID) FROM SKLAD_Produkty_Nahrady with (nolock)),0)" &
 " INSERT INTO SKLAD_Produkty_Nahrady (ID, ID_Produkt ,ID_Nahrada ,ID_TypNahrady ,ID_Import ,Poznamka )" &
 " SELECT     @MaxID + IMPORT_KartySkupin.ID, Skupiny1.ID , Skupiny2.ID, -1, " & IDImport & ", ''" &
 " FROM" & vbTab & vbTab & vbTab & "IMPORT_KartySkupin with (nolock)  " &
 vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT JOIN (SELECT ID, Kod_Zbozi as Kod, TecDoc_BrandName as Vyrobce , ID_Level FROM SKLAD_Produkty with (nolock) ) Skupiny1 ON IMPORT_KartySkupin.Kod_Zbozi=Skupiny1.Kod  AND IMPORT_KartySkupin.Znacka=Skupiny1.Vyrobce  " &
 vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT JOIN (SELECT ID, Kod_Zbozi as Kod, TecDoc_BrandName as Vyrobce , ID_Level FROM SKLAD_Produkty with (nolock) ) Skupiny2 ON IMPORT_KartySkupin.Kod_Objednaci=Skupiny2.Kod  AND IMPORT_KartySkupin.ObjednaciZnacka=Skupiny2.Vyrobce  " &
 vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT JOIN SKLAD_Produkty_Nahrady N1 ON N1.ID_Produkt = Skupiny1.ID AND N1.ID_Nahrada = Skupiny2.ID  " &
 vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT JOIN SKLAD_Produkty_Nahrady N2 ON N2.ID_Nahrada  = Skupiny1.ID AND N2.ID_Produkt = Skupiny2.ID  " &
 "WHERE" & vbTab & vbTab & "IMPORT_KartySkupin.ID_Import=" & IDImport & " AND Skupiny1.ID_Level=1 AND Skupiny1.ID is not null and Skupiny2.ID_Level=1 AND Skupiny2.ID is not null and n1.ID is null and n2.ID is null "

            ' RowsAffected is the count of inserted pairs. The flag update runs only after the
            ' insert succeeds, and its Boolean result does not affect OK.
            CreateByImportDifferentialDatabase.RowsAffected = S.ExecuteNonQuery
            CreateByImportDifferentialDatabase.OK = True
            CreateByImportDifferentialDatabase.ErrText = ""
            UpdateReplacingStates()

        Catch ex As Exception
            CreateByImportDifferentialDatabase.RowsAffected = 0
            CreateByImportDifferentialDatabase.OK = False
            CreateByImportDifferentialDatabase.ErrText = System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.Message.ToString

        Finally
            Database.Close(S)

        End Try

    End Function

    Private Shared Function UpdateReplacingStates() As Boolean
        Dim C As New SqlClient.SqlCommand
        Try
            ' The flag is 1 when the product appears as either ID_Produkt or ID_Nahrada in any
            ' replacement row, and 0 otherwise.
            C.CommandText = "update sklad_produkty set Has_Replacing = case when isnull(Nahrady1.Pocet,0) > 0 OR isnull(Nahrady2.Pocet,0) > 0 THEN 1 ELSE 0 END FROM SKLAD_Produkty LEFT JOIN (SELECT Count(ID) as Pocet, ID_Produkt FROM SKLAD_Produkty_Nahrady group by ID_PRodukt) Nahrady1 ON Nahrady1.ID_PRodukt=SKLAD_Produkty.ID LEFT JOIN (SELECT Count(ID) as Pocet, ID_Nahrada FROM SKLAD_Produkty_Nahrady group by ID_Nahrada) Nahrady2 ON Nahrady2.ID_Nahrada=SKLAD_Produkty.ID where sklad_produkty.ID_Level=1"
            C.Connection = Database.Connection
            C.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' The exception is discarded, and the caller ignores this result.
            Return False
        Finally
            Database.Close(C)

        End Try
    End Function

End Class
End Namespace
