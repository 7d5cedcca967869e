' Turns the product rows of one import batch in IMPORT_KartySkupin into the catalog's four-level
' structure of group, subgroup, assortment and name, and then stamps each import row with the ID
' of its matching catalog name. The single shared function reads the distinct combinations and
' passes each one to Produkty.Struktura.Add, and only after that runs an UPDATE that joins the
' import rows to the catalog. Both queries replace blank text with the same placeholders, so a row
' is only matched if that substitution stays the same in both. The outcome goes back to the caller
' in an ImportResult instead of as an exception.
Imports Core.NETCore

Namespace NETCore.Import

    Public Class Struktura

        Public Shared Function CreateStructureByImportDifferentialDatabase(IDImport As Integer, OnlyNew As Boolean) As ImportResult
            Dim result As ImportResult
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim reader As SqlClient.SqlDataReader = Nothing
            Dim sSQL As String

            sSQL = ""

            Try

                ' A null or empty name becomes 'bez názvu' and any other empty level becomes
                ' 'nezařazeno'. GROUP BY then merges repeated combinations, so each one reaches
                ' Add only once. When OnlyNew is True, only rows with New=1 are read.
                sSQL = "SELECT Nazev, Sortiment, Podskupina, Skupina FROM (" +
                       "SELECT  CASE WHEN Len(isnull(Nazev,'')) > 0 THEN Nazev ELSE 'bez názvu' END as Nazev , " +
                       "               CASE WHEN Len(isnull(Sortiment,'')) > 0 THEN Sortiment ELSE 'nezařazeno' END as Sortiment,  " +
                       "                 CASE WHEN Len(isnull(ProduktovaPodskupina,'')) > 0 THEN ProduktovaPodskupina ELSE 'nezařazeno' END as Podskupina, " +
                       "               CASE WHEN Len(isnull(ProduktovaSkupina,'')) > 0 THEN ProduktovaSkupina ELSE 'nezařazeno' END as Skupina" +
                       " FROM         IMPORT_KartySkupin" +
                       " WHERE	    ID_Import = " & IDImport & " " & IIf(OnlyNew, " AND New=1 ", "") & " ) DTBL" +
                       " Group By Nazev, Sortiment, Podskupina, Skupina "

                cmd = New SqlClient.SqlCommand(sSQL, Database.Connection)
                cmd.CommandTimeout = 600000

                reader = cmd.ExecuteReader

                While reader.Read

                    ' The levels are passed from the top down: group, subgroup, assortment, name.
                    ' This has to happen before the UPDATE below, which can only find names that
                    ' are already in the catalog.
                    NETCore.Produkty.Struktura.Add(reader("Skupina") & "", reader("Podskupina"), reader("Sortiment") & "", reader("Nazev") & "", IDImport)

                End While

                ' The reader has to be closed here, because the same connection runs the next
                ' command.
                Database.Close(reader, cmd)

                ' Each import row is normalized again by its ID. The catalog is then flattened:
                ' each name is joined to its assortment, a level-2 subgroup and that subgroup's
                ' level-1 parent, and any missing link is filled with the same placeholders. For
                ' example, a row with an empty Sortiment matches a name that has no assortment,
                ' because both sides read 'nezařazeno'. Rows with no match get ID_Nazev -1.
                sSQL = ""
                sSQL += "UPDATE	IMPORT_KartySkupin "
                sSQL += "SET		ID_Nazev=isnull(StrukturaSystem.ID_Nazev,-1) "
                sSQL += "FROM	IMPORT_KartySkupin "
                sSQL += "		JOIN "
                sSQL += "		( "
                sSQL += "		SELECT	ID,  "
                sSQL += "				CASE WHEN Len(isnull(Nazev,'')) > 0 THEN Nazev ELSE 'bez názvu' END as Nazev ,  "
                sSQL += "				CASE WHEN Len(isnull(Sortiment,'')) > 0 THEN Sortiment ELSE 'nezařazeno' END as Sortiment,  "
                sSQL += "				CASE WHEN Len(isnull(ProduktovaPodskupina,'')) > 0 THEN ProduktovaPodskupina ELSE 'nezařazeno' END as Podskupina,  "
                sSQL += "				CASE WHEN Len(isnull(ProduktovaSkupina,'')) > 0 THEN ProduktovaSkupina ELSE 'nezařazeno' END as Skupina "
                sSQL += "		FROM	IMPORT_KartySkupin  "
                sSQL &= "		WHERE	ID_Import = " & IDImport & " " & IIf(OnlyNew, " AND New=1 ", "")
                sSQL += "		) StrukturaImported	ON IMPORT_KartySkupin.ID=StrukturaImported.ID "
                sSQL += "		LEFT JOIN "
                sSQL += "		(SELECT isnull(SKLAD_CIS_Nazvy.ID,-1) as ID_Nazev , "
                sSQL += "				isnull(SKLAD_CIS_Sortimenty.ID,-1) as ID_Sortiment, "
                sSQL += "				isnull(PPodskupiny.ID,-1) as ID_Podskupina, "
                sSQL += "				isnull(PSkupiny.ID,-1) as ID_Skupina, "
                sSQL += "				isnull(SKLAD_CIS_Nazvy.Nazev,'bez názvu') as Nazev , "
                sSQL += "				isnull(SKLAD_CIS_Sortimenty.Nazev,'nezařazeno') as Sortiment, "
                sSQL += "				isnull(PPodskupiny.Nazev,'nezařazeno') as Podskupina, "
                sSQL += "				isnull(PSkupiny.Nazev,'nezařazeno') as Skupina "
                sSQL += "		FROM	SKLAD_CIS_Nazvy  "
                sSQL += "				LEFT JOIN "
                sSQL += "				SKLAD_CIS_Sortimenty ON SKLAD_CIS_Nazvy.ID_Sortiment=SKLAD_CIS_Sortimenty.ID "
                sSQL += "				LEFT JOIN "
                sSQL += "				(SELECT ID, ID_Parent,Nazev FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=2) PPodskupiny "
                sSQL += "				ON PPodskupiny.ID=SKLAD_CIS_Sortimenty.ID_Skupina "
                sSQL += "				LEFT JOIN "
                sSQL += "				(SELECT ID, ID_Parent,Nazev FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=1) PSkupiny "
                sSQL += "				ON PSkupiny.ID=PPodskupiny.ID_Parent) StrukturaSystem "
                sSQL += "		ON	StrukturaImported.Nazev=StrukturaSystem.Nazev AND "
                sSQL += "				StrukturaImported.Sortiment=StrukturaSystem.Sortiment AND "
                sSQL += "				StrukturaImported.Podskupina=StrukturaSystem.Podskupina AND "
                sSQL += "				StrukturaImported.Skupina=StrukturaSystem.Skupina "

                cmd = New SqlClient.SqlCommand(sSQL, Database.Connection)
                cmd.CommandTimeout = 600000
                ' This counts every import row the filter selects, whether or not it found a
                ' match.
                result.RowsAffected = cmd.ExecuteNonQuery()
                Database.Close(reader, cmd)

                result.OK = True
                result.ErrText = ""

            Catch exc As Exception
                ' The close is skipped when no command was ever created. The error text is the
                ' method signature followed by the exception message.
                If cmd IsNot Nothing Then Database.Close(reader, cmd)
                result.RowsAffected = 0
                result.OK = False
                result.ErrText = Reflection.MethodInfo.GetCurrentMethod.ToString & " " & exc.Message.ToString
            End Try

            Return result

        End Function

    End Class

End Namespace
