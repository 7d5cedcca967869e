' Maintains SYSTEM_Kontakty_Cross, which links a supplier's order code and brand to a
' SKLAD_Produkty record with ID_Level 1, from one import batch. The product is found by matching
' the import's Kod_Zbozi and Znacka against the product's Kod_Zbozi and TecDoc_BrandName.
' UpdateByImportDifferentialDatabase refreshes the supplier's existing links, and
' CreateByImportDifferentialDatabase adds links for order code and brand pairs the supplier lacks.
' Both ignore import rows with an empty order code or no matching product, and in both Overeno
' writes Is_True as 1 or 0.
Namespace NETCore.Import
    Public Class Minicross

        ''' <summary>
        ''' Returns the number of cross rows updated. On an exception RowsAffected is 0, OK is False
        ''' and ErrText holds the method signature and message.
        ''' </summary>
        Public Shared Function UpdateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer, ByVal Overeno As Boolean) As ImportResult
            Dim Result As ImportResult
            Try

                Dim IDNew As Integer = Database.NewID("SKLAD_Produkty")

                'PROVEDEM AKTUALIZACI ZMENENYCH POLOZEK  NAME_Aktualizace
                Dim SQLStringUpdate As String


                ' The GROUP BY over every selected column removes only exact duplicate import
                ' rows, so two rows that differ only in ObjednaciNazev both reach the join. The
                ' brand test against SYSTEM_Kontakty_Cross.Znacka sits in the product join's ON
                ' clause, but since every join is inner it filters exactly as a WHERE term would.
                ' ID_Produkt is re-pointed to whichever product now matches, so an existing link
                ' can move to another product.
                SQLStringUpdate = _
                " UPDATE         SYSTEM_Kontakty_Cross  " & _
                "SET            ID_Produkt = Skupiny.ID , " & _
                "               Cizi_Nazev = IMPORT_KartySkupin.ObjednaciNazev, " & _
                "               Is_True = " & IIf(Overeno, 1, 0) & ", " & _
                "               BarCode = IMPORT_KartySkupin.ObjednaciBarkod " & _
                "FROM      SYSTEM_Kontakty_Cross " & _
                "               JOIN " & _
                "               (SELECT Kod_Objednaci,ObjednaciNazev,ObjednaciBarkod, ObjednaciZnacka,Kod_Zbozi,Znacka FROM  IMPORT_KartySkupin with (nolock) WHERE IMPORT_KartySkupin.ID_Import=" & IDImport & " GROUP BY Kod_Objednaci,ObjednaciNazev,ObjednaciBarkod, ObjednaciZnacka,Kod_Zbozi,Znacka ) IMPORT_KartySkupin " & _
                "               ON IMPORT_KartySkupin.Kod_Objednaci=SYSTEM_Kontakty_Cross.Cizi_Kod " & _
                "               JOIN " & _
                "               (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1 AND Kod_Zbozi != '') Skupiny " & _
                "               ON IMPORT_KartySkupin.Kod_Zbozi=Skupiny.Kod_Zbozi AND IMPORT_KartySkupin.Znacka=Skupiny.TecDoc_BrandName AND " & _
                "                IMPORT_KartySkupin.ObjednaciZnacka = SYSTEM_Kontakty_Cross.Znacka " & _
                "               " & _
                "WHERE   SYSTEM_Kontakty_Cross.ID is not null AND " & _
                "               IMPORT_KartySkupin.Kod_Objednaci != '' AND " & _
                "               SYSTEM_Kontakty_Cross.ID_Kontakt=" & IDDodavatel


                Dim cmdUpdate As SqlClient.SqlCommand
                cmdUpdate = New SqlClient.SqlCommand(SQLStringUpdate, Database.Connection)
                cmdUpdate.CommandTimeout = 600000

                Result.RowsAffected = cmdUpdate.ExecuteNonQuery

                Database.Close(cmdUpdate)

                Result.OK = True
                Result.ErrText = ""

            Catch e As Exception

                Result.RowsAffected = 0
                Result.OK = False
                Result.ErrText = System.Reflection.MethodInfo.GetCurrentMethod().ToString + " " + e.Message.ToString

            End Try

            Return Result

        End Function

        ''' <summary>
        ''' Returns the number of new cross rows. Errors are reported as in the update.
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer, ByVal Overeno As Boolean) As ImportResult
            Dim Result As ImportResult

            Try


                Dim SQLString As String

                ' Pairs the supplier already has are dropped by the MinicrossOld LEFT JOIN
                ' together with the MinicrossOld.ID is null test. The Skupiny.ID is not null test
                ' turns the product LEFT JOIN into a required match. New rows get ID_Oem -1, and
                ' their IDs are @MaxID plus the identity, so with Max(ID) 200 and two new rows the
                ' IDs are 231 and 232.
                SQLString = _
                    " DECLARE @MaxID int ; SET @MaxID = isnull((SELECT Max(ID) FROM SYSTEM_Kontakty_Cross with (nolock)),0) + 30 " & _
                    "DECLARE @TempTable Table (ID int identity(1,1), ID_Kontakt int, ID_Produkt int, Cizi_Kod nvarchar(60),Cizi_Nazev nvarchar(250),ID_Oem int, Is_True int, BarCode nvarchar(60), Znacka nvarchar(80))  " & _
                    "INSERT INTO    @TempTable " & _
                    "                (" & _
                    "                ID_Kontakt, " & _
                    "                ID_Produkt," & _
                    "                Cizi_Kod," & _
                    "                Cizi_Nazev," & _
                    "                ID_Oem," & _
                    "                Is_True," & _
                    "                BarCode," & _
                    "                Znacka" & _
                    "                ) " & _
                    "SELECT " & IDDodavatel & " as IDDodavatel ,  " & _
                    "               Skupiny.ID as ID_Skupina , " & _
                    "               IMPORT_KartySkupin.Kod_Objednaci , " & _
                    "               IMPORT_KartySkupin.ObjednaciNazev , " & _
                    "               -1 , " & _
                    "               " & IIf(Overeno, 1, 0) & ", " & _
                    "               IMPORT_KartySkupin.ObjednaciBarkod ,  " & _
                    "               IMPORT_KartySkupin.ObjednaciZnacka  " & _
                    "FROM      (SELECT Kod_Objednaci,ObjednaciNazev,ObjednaciBarkod, ObjednaciZnacka,Kod_Zbozi,Znacka FROM  IMPORT_KartySkupin with (nolock) WHERE IMPORT_KartySkupin.ID_Import=" & IDImport & " GROUP BY Kod_Objednaci,ObjednaciNazev,ObjednaciBarkod, ObjednaciZnacka,Kod_Zbozi,Znacka ) IMPORT_KartySkupin " & _
                    "               LEFT JOIN " & _
                    "               (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1 AND Kod_Zbozi != '') Skupiny " & _
                    "               ON IMPORT_KartySkupin.Kod_Zbozi=Skupiny.Kod_Zbozi AND IMPORT_KartySkupin.Znacka=Skupiny.TecDoc_BrandName " & _
                    "               LEFT  JOIN " & _
                    "               (SELECT ID,Cizi_Kod , Znacka  FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Kontakt=" & IDDodavatel & ") MinicrossOld " & _
                    "               ON IMPORT_KartySkupin.Kod_Objednaci = MinicrossOld.Cizi_Kod AND " & _
                    "                IMPORT_KartySkupin.ObjednaciZnacka = MinicrossOld.Znacka " & _
                    "WHERE    MinicrossOld.ID is null AND " & _
                    "               IMPORT_KartySkupin.Kod_Objednaci != '' AND " & _
                    "               Skupiny.ID is not null " & _
                    "               " & _
                    "INSERT INTO    SYSTEM_Kontakty_Cross " & _
                    " " & _
                    "               ( " & _
                    "               ID, " & _
                    "               ID_Kontakt,  " & _
                    "               ID_Produkt, " & _
                    "               Cizi_Kod, " & _
                    "               Cizi_Nazev, " & _
                    "               ID_Oem, " & _
                    "               Is_True, " & _
                    "               BarCode, " & _
                    "               Znacka " & _
                    "               ) " & _
                    "SELECT         ID + @MaxID , " & _
                    "               ID_Kontakt,  " & _
                    "               ID_Produkt, " & _
                    "               Cizi_Kod, " & _
                    "               Cizi_Nazev, " & _
                    "               ID_Oem, " & _
                    "               Is_True, " & _
                    "               BarCode, " & _
                    "               Znacka " & _
                    "FROM           @TempTable "

                Dim cmd As SqlClient.SqlCommand
                cmd = New SqlClient.SqlCommand(SQLString, Database.Connection)
                cmd.CommandTimeout = 600000

                Result.RowsAffected = cmd.ExecuteNonQuery

                ' Both INSERTs move the same rows, so the sum from ExecuteNonQuery is halved. Two
                ' new links give 4 and report 2.
                Result.RowsAffected = IIf(Result.RowsAffected > 0, Result.RowsAffected / 2, Result.RowsAffected)

                Database.Close(cmd)

                Result.OK = True
                Result.ErrText = ""

            Catch e As Exception

                Result.RowsAffected = 0
                Result.OK = False
                Result.ErrText = System.Reflection.MethodInfo.GetCurrentMethod().ToString + " " + e.Message.ToString

            End Try

            Return Result
        End Function


    End Class
End Namespace
