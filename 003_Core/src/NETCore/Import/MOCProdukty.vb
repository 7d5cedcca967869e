' Replaces the SKLAD_Produkty_Ceny rows with ID_Hladina 0 in one area for one supplier's products,
' using the purchase prices from an import batch. A single SQL batch first copies the qualifying
' import rows into the @Ceny table variable, with zero rebate and margin and the sale price equal
' to Cena_Nakupni. It then deletes the matching existing price rows and inserts @Ceny under IDs
' numbered past the current maximum.
Namespace NETCore.Import
Public Class MOCProdukty

        ''' <summary>
        ''' PrepsatZamcene True also replaces the prices of products flagged Price_Locked. False
        ''' leaves them, and a null flag counts as unlocked. On an exception OK is False and ErrText
        ''' carries the method signature and message.
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal IDArea As Integer, ByVal IDDodavatel As Integer) As ImportResult
            Dim Result As ImportResult

            Try

                Dim cmd As SqlClient.SqlCommand
                Dim SQLString As String = ""

            SQLString &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            SQLString &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni) " & _
                        " SELECT 	    IMPORT_KartySkupin.ID_Produkt as IDProdukt, " & _
                        "	                0.0, " & _
                        "	                0.0, " & _
                        "	                0.0,  " & _
                        "	                0.0,  " & _
                        "                   IMPORT_KartySkupin.Cena_Nakupni" & _
                        " FROM         IMPORT_KartySkupin " & _
                        "                   JOIN SKLAD_Produkty Produkty ON IMPORT_KartySkupin.ID_Produkt=Produkty.ID" & _
                        " WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & _
                        " AND  Produkty.ID_Dodavatel=" & IDDodavatel & _
                        " AND  IMPORT_KartySkupin.ID_Produkt != -1 " & IIf(PrepsatZamcene = False, " AND isnull(Produkty.Price_Locked,0)=0 ", "") & " "

        ' This DELETE uses the same import, supplier, -1 and lock filters as the @Ceny fill, so
        ' the products that get a new price are the ones that lose their old one. isnull maps a
        ' null ID_Area to -1, so passing IDArea -1 removes prices that have no area.
        SQLString &= "DELETE " & _
                        "	    SKLAD_Produkty_Ceny" & _
                        " FROM         SKLAD_Produkty_Ceny " & _
                        "                   JOIN " & _
                        "                   IMPORT_KartySkupin " & _
                        "                   ON IMPORT_KartySkupin.ID_Produkt=SKLAD_Produkty_Ceny.ID_Produkt " & _
                        "                   JOIN SKLAD_Produkty Produkty ON IMPORT_KartySkupin.ID_Produkt=Produkty.ID" & _
                        " WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & _
                        " AND Produkty.ID_Dodavatel=" & IDDodavatel & _
                        " AND  IMPORT_KartySkupin.ID_Produkt != -1 AND isnull(SKLAD_Produkty_Ceny.ID_Area,-1) = " & IDArea & " AND SKLAD_Produkty_Ceny.ID_Hladina=0 " & IIf(PrepsatZamcene = False, " AND isnull(Produkty.Price_Locked,0)=0 ", "") & " "

        ' This value is read after the DELETE, so new IDs follow the highest remaining ID. With a
        ' maximum of 1000, @Ceny rows 1 and 2 become 1001 and 1002.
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
