' Keeps a supplier's price list in SYSTEM_Kontakty_Cenik in step with one batch of
' IMPORT_KartySkupin rows, matching them on order code plus brand (Kod_Objednaci to Cizi_Kod and
' ObjednaciZnacka to Znacka). UpdateByImportDifferentialDatabase rewrites the name, price, minimum
' quantity and update date of pairs the supplier already has. CreateByImportDifferentialDatabase
' inserts the pairs it lacks. Both skip import rows with an empty order code or a zero purchase
' price, and both report through an ImportResult instead of letting the exception escape.
Namespace NETCore.Import
Public Class CenikDodavatele

    ''' <summary>
    ''' Returns OK with RowsAffected equal to the number of SYSTEM_Kontakty_Cenik rows of supplier
    ''' IDDodavatel changed from import IDImport. On any exception it returns OK False, RowsAffected
    ''' 0 and ErrText holding the method signature followed by the exception message.
    ''' </summary>
    Public Shared Function UpdateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer) As ImportResult
        Dim Result As ImportResult

        Try

            Dim SQLStringUpdate As String

            ' The inner join means only price rows that already exist for the supplier and have a
            ' counterpart in this import are touched. Datum_Akt takes the database server's
            ' current time, not the client's.
            SQLStringUpdate = _
                    " UPDATE         SYSTEM_Kontakty_Cenik  " & _
                    "SET            SYSTEM_Kontakty_Cenik.Cizi_Nazev = IMPORT_KartySkupin.ObjednaciNazev , " & _
                    "               SYSTEM_Kontakty_Cenik.Cena = IMPORT_KartySkupin.Cena_Nakupni , " & _
                    "               SYSTEM_Kontakty_Cenik.Datum_Akt = GetDate(), " & _
                    "               SYSTEM_Kontakty_Cenik.MinMnozstvi =  IMPORT_KartySkupin.ObjednaciMnozstvi " & _
                    "FROM           SYSTEM_Kontakty_Cenik " & _
                    "               JOIN " & _
                    "               IMPORT_KartySkupin " & _
                    "               ON IMPORT_KartySkupin.Kod_Objednaci=SYSTEM_Kontakty_Cenik.Cizi_Kod AND " & _
                    "               IMPORT_KartySkupin.ObjednaciZnacka = SYSTEM_Kontakty_Cenik.Znacka " & _
                    "               WHERE    IMPORT_KartySkupin.ID_Import=" & IDImport & " AND " & _
                    "               SYSTEM_Kontakty_Cenik.ID is not null AND " & _
                    "               IMPORT_KartySkupin.Kod_Objednaci != '' AND " & _
                    "               IMPORT_KartySkupin.Cena_Nakupni != 0.0 AND " & _
                    "               SYSTEM_Kontakty_Cenik.ID_Kontakt=" & IDDodavatel


            Dim cmdUpdate As SqlClient.SqlCommand
            cmdUpdate = New SqlClient.SqlCommand(SQLStringUpdate, Database.Connection)
            ' CommandTimeout is counted in seconds, so a long import is not cut off by the client.
            cmdUpdate.CommandTimeout = 600000

            Result.RowsAffected = cmdUpdate.ExecuteNonQuery

            Database.Close(cmdUpdate)

            Result.OK = True
            Result.ErrText = ""

        Catch e As Exception

            Result.RowsAffected = 0
            Result.OK = False
            ' GetCurrentMethod().ToString yields the signature (return type, name and Int32
            ' parameter types), so the caller can tell which import step failed.
            Result.ErrText = System.Reflection.MethodInfo.GetCurrentMethod().ToString + " " + e.Message.ToString

        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Inserts price rows for import pairs the supplier does not yet have and returns how many were
    ''' inserted. Failures are reported the same way as in the update.
    ''' </summary>
    Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer) As ImportResult
        Dim Result As ImportResult

        Try


            Dim SQLString As String

            ' The whole batch runs in one transaction, and updlock with holdlock on the Max(ID)
            ' read keeps that read locked until COMMIT TRAN. New IDs are @MaxID plus the table
            ' variable's identity. With Max(ID) 500, @MaxID is 530 and three new rows get 531, 532
            ' and 533. An empty table gives @MaxID 30, so IDs start at 31.
            SQLString = _
                " BEGIN TRAN ; DECLARE @MaxID int ; SET @MaxID = isnull((SELECT Max(ID) FROM SYSTEM_Kontakty_Cenik with (updlock, holdlock)),0) + 30 " & _
                    "DECLARE @TempTable Table (ID int identity(1,1), ID_Kontakt int, Cizi_Kod nvarchar(60),Cizi_Nazev nvarchar(250), Cena decimal(19,5), Znacka nvarchar(80), MinMnozstvi decimal(18,2)) " & _
               " INSERT INTO    @TempTable " & _
                "                (" & _
                "                ID_Kontakt, " & _
                "                Cizi_Kod," & _
                "                Cizi_Nazev," & _
                "                Cena," & _
                "                Znacka," & _
                "                MinMnozstvi" & _
                "                ) " & _
                "SELECT         " & IDDodavatel & " as IDDodavatel ,  " & _
                "               IMPORT_KartySkupin.Kod_Objednaci , " & _
                "               IMPORT_KartySkupin.ObjednaciNazev , " & _
                "               IMPORT_KartySkupin.Cena_Nakupni,  " & _
                "               IMPORT_KartySkupin.ObjednaciZnacka,  " & _
                "               IMPORT_KartySkupin.ObjednaciMnozstvi " & _
                " FROM           IMPORT_KartySkupin " & _
                "               LEFT JOIN " & _
                "               (SELECT ID,Cizi_Kod , Znacka FROM SYSTEM_Kontakty_Cenik with (nolock) WHERE ID_Kontakt=" & IDDodavatel & ") CenikOld " & _
                "               ON IMPORT_KartySkupin.Kod_Objednaci = CenikOld.Cizi_Kod AND " & _
                "               IMPORT_KartySkupin.ObjednaciZnacka = CenikOld.Znacka " & _
                "WHERE          IMPORT_KartySkupin.ID_Import=" & IDImport & " AND " & _
                "                CenikOld.ID is null AND " & _
                "               IMPORT_KartySkupin.Kod_Objednaci != '' AND " & _
                "               IMPORT_KartySkupin.Cena_Nakupni != 0.0 " & _
                "               INSERT INTO    SYSTEM_Kontakty_Cenik " & _
                "                ( " & _
                "               ID, " & _
                "               ID_Kontakt, " & _
                "                Cizi_Kod, " & _
                "               Cizi_Nazev, " & _
                "               Cena, " & _
                "               Datum, " & _
                "               Datum_Akt,  " & _
                "               Znacka, " & _
                "               MinMnozstvi " & _
                "               ) " & _
                "SELECT         ID + @MaxID , " & _
                "               ID_Kontakt, " & _
                "                Cizi_Kod, " & _
                "               Cizi_Nazev, " & _
                "               Cena, " & _
                "               GetDate(), " & _
                "               GetDate(), " & _
                "               Znacka, " & _
                "               MinMnozstvi " & _
                "FROM           @TempTable  " & _
                " COMMIT TRAN "

            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand(SQLString, Database.Connection)
            cmd.CommandTimeout = 600000

            Result.RowsAffected = cmd.ExecuteNonQuery

            ' ExecuteNonQuery adds the counts of both INSERT statements, which move the same rows,
            ' so the total is halved. Three new price rows give 6 and report 3, and a zero count
            ' stays 0.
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
