' Rewrites the SKLAD_Produkty_Ceny rows with ID_Hladina 0 in one area for groups referenced by an
' import batch. It follows the same fill, delete and insert sequence as the product variant, but
' is keyed on ID_Skupina and has no supplier filter. Groups are looked up in SKLAD_Produkty by ID,
' and their IDs go into the ID_Produkt column of the price table. The new sale price is the
' group's purchase price with zero rebate and margin.
Namespace NETCore.Import
Public Class MOCSkupiny

        ''' <summary>
        ''' PrepsatZamcene False skips groups flagged Price_Locked, and a null flag counts as
        ''' unlocked. Errors come back as OK False, with the method signature and message in
        ''' ErrText.
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal IDArea As Integer) As ImportResult
            Dim Result As ImportResult

            Try

                Dim cmd As SqlClient.SqlCommand
                Dim SQLString As String = ""

            SQLString &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            ' The derived table collapses the import to one row per group and import, keeping the
            ' highest purchase price. Two rows for group 7 priced 120 and 150 give one @Ceny row
            ' with 150.
            SQLString &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni) " & _
                        " SELECT 	    IMPORT_KartySkupin.ID_Skupina as IDProdukt, " & _
                        "	                0.0, " & _
                        "	                0.0, " & _
                        "	                0.0,  " & _
                        "	                0.0,  " & _
                        "                   IMPORT_KartySkupin.Cena_Nakupni" & _
                        " FROM         (SELECT Max(Cena_Nakupni) as Cena_Nakupni, ID_Skupina, ID_Import FROM IMPORT_KartySkupin GROUP BY ID_Skupina, ID_Import ) IMPORT_KartySkupin " & _
                        "                   JOIN SKLAD_Produkty Skupiny ON IMPORT_KartySkupin.ID_Skupina=Skupiny.ID" & _
                        " WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & _
                        " AND  IMPORT_KartySkupin.ID_Skupina != -1 " & IIf(PrepsatZamcene = False, " AND isnull(Skupiny.Price_Locked,0)=0 ", "") & " "

            ' The DELETE joins the ungrouped import rows, but each price row is deleted once
            ' however many import rows point at its group. A null ID_Area matches only when IDArea
            ' is -1.
            SQLString &= "DELETE " & _
                        "	    SKLAD_Produkty_Ceny" & _
                        " FROM         SKLAD_Produkty_Ceny " & _
                        "                   JOIN " & _
                        "                   IMPORT_KartySkupin " & _
                        "                   ON IMPORT_KartySkupin.ID_Skupina=SKLAD_Produkty_Ceny.ID_Produkt " & _
                        "                   JOIN SKLAD_Produkty Skupiny ON IMPORT_KartySkupin.ID_Skupina=Skupiny.ID" & _
                        " WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & _
                        " AND  IMPORT_KartySkupin.ID_Skupina != -1 AND isnull(SKLAD_Produkty_Ceny.ID_Area,-1) = " & IDArea & " AND SKLAD_Produkty_Ceny.ID_Hladina=0 " & IIf(PrepsatZamcene = False, " AND isnull(Skupiny.Price_Locked,0)=0 ", "") & " "

            SQLString &= "DECLARE @CURMAXID int ; SET @CURMAXID= isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            SQLString &= "INSERT INTO SKLAD_Produkty_Ceny (ID  ,ID_PRodukt,ID_Hladina,Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni, ID_Area) "
            SQLString &= "SELECT 	ID + @CURMAXID , IDProdukt, 0, Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni , " & IDArea & " "
            SQLString &= "FROM	@Ceny "

            cmd = New SqlClient.SqlCommand(SQLString, Database.Connection)
            cmd.CommandTimeout = 100000
            cmd.ExecuteNonQuery()

            Result.OK = True
            Result.ErrText = ""

        Catch e As Exception

                Result.RowsAffected = 0
                Result.OK = False
                Result.ErrText = Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.Message.ToString
            End Try

            Return Result
        End Function

    End Class
End Namespace
