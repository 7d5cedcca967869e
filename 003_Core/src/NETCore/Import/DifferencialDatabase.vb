Imports System.Data.SqlClient

Namespace NETCore.Import
''' <summary>
''' Stages rows in IMPORT_KartySkupin per import run (ID_Import), compares them with the groups and
''' products in SKLAD_Produkty or with a supplier cross table, exports the rows found to be new, and
''' clears the staging rows. Rows come in one at a time through InsertImportRow or in bulk through
''' the nested batch classes; one of the CreateDifferentialDatabase variants must run before an
''' export, because New is only set there. Every method runs on the shared Connection.
''' </summary>
Public Class DifferencialDatabase


    ''' <summary>
    ''' Inserts one staging row at once. Errors are shown to the user or logged as an event and then
    ''' swallowed, so a caller cannot tell a failed insert from a successful one.
    ''' </summary>
    Public Shared Sub InsertImportRow(ByVal IDImport As Integer, _
                                      ByVal KodZbozi As String, _
                                      ByVal KodTecDoc As String, _
                                      ByVal Znacka As String, _
                                      ByVal Nazev As String, _
                                      ByVal Sortiment As String, _
                                      ByVal ProduktPodskupina As String, _
                                      ByVal ProduktSkupina As String, _
                                      ByVal Nazev2 As String, _
                                      ByVal Poznamka As String, _
                                      ByVal TecDocBrandID As Integer, _
                                      ByVal NakupniCena As Double, _
                                      ByVal ObjednaciKod As String, _
                                      ByVal IgnorovatKodSkupinyaZnacku As Boolean, _
                                      ByVal ObjednaciZnacka As String, _
                                      ByVal ObjednaciNazev As String, _
                                      ByVal ObjednaciBarkod As String, _
                                      ByVal ObjednaciMnozstvi As Double)
        'SPOLECNE NASTAVENI
        If IgnorovatKodSkupinyaZnacku = False Then
            ' In strict mode a row needs both a goods code and a brand; a row where either is
            ' blank after Trim is silently skipped.
            If Len(Trim(KodZbozi)) = 0 Then
                Exit Sub
            End If
            If Len(Trim(Znacka)) = 0 Then
                Exit Sub
            End If
        Else
            ' In lenient mode a blank goods code or brand is filled from the ordering code or
            ' ordering brand. For example, KodZbozi "  " with ObjednaciKod "A1" is stored as "A1".
            ' If both the code and its fallback are blank, the row is still inserted.
            If Len(Trim(KodZbozi)) = 0 And Len(Trim(ObjednaciKod)) > 0 Then
                KodZbozi = ObjednaciKod
            End If
            If Len(Trim(Znacka)) = 0 And Len(Trim(ObjednaciZnacka)) > 0 Then
                Znacka = ObjednaciZnacka
            End If
        End If

        Dim SQLcmd As SqlCommand = Nothing
        Try
            ' INSERT ... SELECT with literal values and no FROM clause adds exactly one row. Each
            ' text value goes through CorrectSQLString with a per-column number: 50 for the codes,
            ' 80 for the ordering brand, 150 for the brand and the ordering name, and 250 for
            ' Nazev2 and Poznamka. Numbers go through cSQLnum.
            SQLcmd = New SqlCommand("INSERT INTO    IMPORT_KartySkupin   " & _
                              "             (" & _
                              "               ID_Import ," & _
                              "               Kod_Zbozi, " & _
                              "               Kod_TecDoc, " & _
                              "               Znacka, " & _
                              "               Nazev, " & _
                              "               Sortiment, " & _
                              "               ProduktovaPodskupina, " & _
                              "               ProduktovaSkupina, " & _
                              "               Nazev2, " & _
                              "               Poznamka, " & _
                              "               TecDocBrandID, " & _
                              "               Cena_Nakupni, " & _
                              "               Kod_Objednaci, " & _
                              "               ObjednaciZnacka, " & _
                              "               ObjednaciNazev, " & _
                              "               ObjednaciBarkod, " & _
                              "               ObjednaciMnozstvi " & _
                              "               ) SELECT         " & _
                               IDImport & " , " & _
                              "               '" & CorrectSQLString(KodZbozi, 50) & "' , " & _
                              "               '" & CorrectSQLString(KodTecDoc, 50) & "' , " & _
                              "               '" & CorrectSQLString(Znacka, 150) & "' , " & _
                              "               '" & CorrectSQLString(Nazev, 100) & "' , " & _
                              "               '" & CorrectSQLString(Sortiment, 100) & "' , " & _
                              "               '" & CorrectSQLString(ProduktPodskupina, 100) & "' , " & _
                              "               '" & CorrectSQLString(ProduktSkupina, 100) & "' , " & _
                              "               '" & CorrectSQLString(Nazev2, 250) & "' , " & _
                              "               '" & CorrectSQLString(Poznamka, 250) & "',  " & _
                              "               " & TecDocBrandID & ", " & _
                              "               " & cSQLnum(NakupniCena) & " , " & _
                              "               '" & CorrectSQLString(ObjednaciKod, 50) & "' , " & _
                              "               '" & CorrectSQLString(ObjednaciZnacka, 80) & "' , " & _
                              "               '" & CorrectSQLString(ObjednaciNazev, 150) & "' , " & _
                              "               '" & CorrectSQLString(ObjednaciBarkod, 50) & "' , " & _
                              "               " & cSQLnum(ObjednaciMnozstvi) & "  ", Connection)

            SQLcmd.ExecuteNonQuery()
            Close(SQLcmd)
        Catch ex As Exception
            ' The command is closed on both paths. SQLcmd starts as Nothing so that a failure
            ' while it is being built is not followed by a second error here.
            If SQLcmd IsNot Nothing Then Close(SQLcmd)
            ' Error routing used throughout this class: users with the Events interface type get a
            ' private text event, and everyone else gets a modal message box with the method name
            ' and the exception.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Marks each row of one import as new or existing by group only. A row is existing when a
    ''' level-1 SKLAD_Produkty row with a non-empty Kod_Zbozi has the same Kod_Zbozi and the same
    ''' TecDoc_BrandName as the row's Znacka. Otherwise New=1 and ID_Skupina=-1. ID_Produkt is
    ''' always set to -1 because no supplier is given. There is no Try block, so SQL errors reach
    ''' the caller and the command is not closed.
    ''' </summary>
    Public Shared Sub CreateDifferentialDatabase(ByVal IDImport As Integer)
        'Nejdrive indexovat tabulku
        ReindexDifferentialDatabase()

        'potom update bez vyberu dodavatele

        Dim SQLcmd As New SqlCommand("UPDATE     IMPORT_KartySkupin SET " & _
                          "           New=CASE WHEN Skupiny.ID Is Null THEN 1 ELSE 0 END ,   " & _
                          "                 ID_Skupina=isnull(Skupiny.ID,-1) ,  " & _
                          "                 ID_Produkt=-1 FROM         IMPORT_KartySkupin  " & _
                          "                 LEFT JOIN  " & _
                          "                 (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1 AND Kod_Zbozi != '')  Skupiny " & _
                          "                 ON IMPORT_KartySkupin.Kod_Zbozi=Skupiny.Kod_Zbozi AND IMPORT_KartySkupin.Znacka=Skupiny.TecDoc_BrandName" & _
                          " WHERE      IMPORT_KartySkupin.ID_Import=" & IDImport & "   ", Connection)
        ' CommandTimeout is in seconds: 10*60 gives 600 seconds, long enough for a large import
        ' joined against the product table.
        SQLcmd.CommandTimeout = 10 * 60
        SQLcmd.ExecuteNonQuery()
        Close(SQLcmd)
    End Sub

    ''' <summary>
    ''' Same group matching, plus a lookup of the level-2 product that belongs to supplier
    ''' IDDodavatel under the matched group. Example: group 17 is matched and supplier 5 has level-2
    ''' product 230 with ID_Parent 17, so the row gets New=0, ID_Skupina=17, ID_Produkt=230. If
    ''' there is no group, the second join compares against NULL and matches nothing, so the row
    ''' gets New=1, -1, -1.
    ''' </summary>
    Public Shared Sub CreateDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer)
        'Nejdrive indexovat tabulku
        ReindexDifferentialDatabase()

        'update pro konkretniho dodavatele
        Dim SQLcmd As New SqlCommand("UPDATE     IMPORT_KartySkupin SET " & _
                      "           New=CASE WHEN Skupiny.ID Is Null THEN 1 ELSE 0 END ,   " & _
                      "                 ID_Skupina=isnull(Skupiny.ID,-1) ,  " & _
                      "                 ID_Produkt=isnull(Produkty.ID,-1)  FROM         IMPORT_KartySkupin  " & _
                      "                 LEFT JOIN  " & _
                      "                 (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1 AND Kod_Zbozi != '') Skupiny " & _
                      "                 ON IMPORT_KartySkupin.Kod_Zbozi=Skupiny.Kod_Zbozi AND IMPORT_KartySkupin.Znacka=Skupiny.TecDoc_BrandName" & _
                      "                 LEFT JOIN  " & _
                      "                 (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Level=2 AND ID_Dodavatel=" & IDDodavatel & ")  Produkty " & _
                      "                 ON Produkty.ID_Parent=Skupiny.ID WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & "  ", Connection)
        ' 600 seconds, as in the overload without a supplier.
        SQLcmd.CommandTimeout = 10 * 60
        SQLcmd.ExecuteNonQuery()
        Close(SQLcmd)
    End Sub

    ''' <summary>
    ''' Matches through the supplier's cross table instead of the goods code and brand. Rows are
    ''' joined on Kod_Objednaci = Cizi_Kod and ObjednaciZnacka = Znacka in SYSTEM_kontakty_Cross,
    ''' where ID_Kontakt is the supplier. The cross row's ID_Produkt becomes the row's group. The
    ''' supplier's level-2 product under that group fills ID_Produkt. Rows added by
    ''' AddRow_ImportReplacing put the second code and maker into exactly these two columns.
    ''' </summary>
    Public Shared Sub CreateDifferentialDatabaseByMinicross(ByVal IDImport As Integer, ByVal IDDodavatel As Integer)
        'Nejdrive indexovat tabulku
        ReindexDifferentialDatabase()

        'update pro konkretniho dodavatele
        Dim SQLcmd As New SqlCommand("UPDATE     IMPORT_KartySkupin SET " & _
                      "           New=CASE WHEN Prevodnik.ID_Skupina Is Null THEN 1 ELSE 0 END ,   " & _
                      "                 IMPORT_KartySkupin.ID_Skupina=isnull(Prevodnik.ID_Skupina,-1) ,  " & _
                      "                 IMPORT_KartySkupin.ID_Produkt=isnull(Produkty.ID,-1)  FROM         IMPORT_KartySkupin  " & _
                      "                 LEFT JOIN  " & _
                      "                 (SELECT ID_Produkt as ID_Skupina, Cizi_Kod, Znacka  FROM SYSTEM_kontakty_Cross with (nolock) WHERE ID_Kontakt=" & IDDodavatel & ") Prevodnik" & _
                      "                 ON IMPORT_KartySkupin.Kod_Objednaci=Prevodnik.Cizi_Kod AND IMPORT_KartySkupin.ObjednaciZnacka=Prevodnik.Znacka" & _
                      "                 LEFT JOIN  " & _
                      "                 (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Level=2 AND ID_Dodavatel=" & IDDodavatel & ")  Produkty " & _
                      "                 ON Produkty.ID_Parent=Prevodnik.ID_Skupina WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & "  ", Connection)
        ' 600 seconds. As in the other variants, exceptions propagate to the caller.
        SQLcmd.CommandTimeout = 10 * 60
        SQLcmd.ExecuteNonQuery()
        Close(SQLcmd)
    End Sub

    ''' <summary>
    ''' Called first by every CreateDifferentialDatabase variant, so the UPDATE joins run against
    ''' freshly rebuilt indexes. DBCC DBREINDEX with fill factor 100 rebuilds the indexes on the
    ''' whole table, not just on one import's rows.
    ''' </summary>
    Public Shared Sub ReindexDifferentialDatabase()
        Dim SQLcmd As New SqlCommand("DBCC DBREINDEX (IMPORT_KartySkupin,'',100)  ", Connection)
        ' 10*60*1000 evaluates to 600000 seconds, because CommandTimeout is in seconds.
        SQLcmd.CommandTimeout = 10 * 60 * 1000

        SQLcmd.ExecuteNonQuery()
        Close(SQLcmd)
    End Sub

    ''' <summary>
    ''' Exports only the rows flagged New=1 for this import, so one of the
    ''' CreateDifferentialDatabase variants has to run first. If none has run, the result depends on
    ''' whatever New already holds.
    ''' </summary>
    Public Shared Sub ExportDifferentialDatabase(ByVal IDImport As Integer)
        Try
            ' The grid is placed on a Form that is created but never shown. The DataTable is bound
            ' to the grid, and the grid is the thing passed to the exporter.
            Dim Form As New Form
            Dim grid As New Infragistics.Win.UltraWinGrid.UltraGrid
            Form.Controls.Add(grid)

            'expor do excelu
            Dim SQLcmd2 As New SqlCommand("SELECT * FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND New=1", Connection)
            ' 1*60*1000 gives 60000 seconds.
            SQLcmd2.CommandTimeout = 1 * 60 * 1000
            Dim dt As New DataTable
            ' DataTable.Load reads the whole result set into memory before any export starts.
            dt.Load(SQLcmd2.ExecuteReader)

            grid.DataSource = dt
            ' The grid keeps its copy of the data in the DataTable, so the command can be closed
            ' before exporting.
            Close(SQLcmd2)

            'export
            Exporting.DataExporter.ExportGrid(grid, "", Core.Enums.ExportVyber.Vse)

            'uvolnit
            grid.DataSource = Nothing
            ' The grid is unbound before it is disposed. The hosting Form is not disposed here.
            grid.Dispose()
        Catch ex As Exception
            ' Errors are reported but not rethrown, so the caller gets no sign that the export
            ' failed.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same as the overload above, but it writes to a chosen target and format. Directory and File
    ''' are joined without a separator, so Directory must end with one: "D:\Out" &amp; "a.xlsx"
    ''' gives "D:\Outa.xlsx".
    ''' </summary>
    Public Shared Sub ExportDifferentialDatabase(ByVal IDImport As Integer, ByVal Directory As String, ByVal File As String, ByVal TypExportu As Exporting.DataExporter.ExportType)
        Try
            Dim Form As New Form
            Dim grid As New Infragistics.Win.UltraWinGrid.UltraGrid
            Form.Controls.Add(grid)

            'expor do excelu
            Dim SQLcmd2 As New SqlCommand("SELECT * FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " AND New=1", Connection)
            ' 60000 seconds, as in the other export overload.
            SQLcmd2.CommandTimeout = 1 * 60 * 1000
            Dim dt As New DataTable
            dt.Load(SQLcmd2.ExecuteReader)

            grid.DataSource = dt
            Close(SQLcmd2)

            'export
            Exporting.DataExporter.ExportGrid(grid, Directory & File, TypExportu, Core.Enums.ExportVyber.Vse)

            'uvolnit
            grid.DataSource = Nothing
            grid.Dispose()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Removes staging rows. A positive IDImport deletes only that import's rows, and the identity
    ''' counter is reset to 0 only if the table is then completely empty. Zero or a negative value
    ''' deletes every row of every import and always resets the identity.
    ''' </summary>
    Public Shared Sub ClearDifferentialDatabase(ByVal IDImport As Integer)
        Dim SQLcmd As New SqlCommand
        SQLcmd.Connection = Connection
        ' 100*60*1000 gives 6000000 seconds.
        SQLcmd.CommandTimeout = 100 * 60 * 1000
        Try
            If IDImport > 0 Then
                ' One batch with a DELETE followed by a conditional DBCC CHECKIDENT. For example,
                ' clearing import 7 while import 8 still has rows leaves the identity counter
                ' unchanged.
                SQLcmd.CommandText = "DELETE IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " IF NOT EXISTS (SELECT 1 FROM IMPORT_KartySkupin) DBCC CHECKIDENT (IMPORT_KartySkupin, RESEED, 0) "
                SQLcmd.ExecuteNonQuery()
            Else
                SQLcmd.CommandText = "DELETE IMPORT_KartySkupin  DBCC CHECKIDENT (IMPORT_KartySkupin, RESEED, 0) "
                SQLcmd.ExecuteNonQuery()
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' The command is closed in Finally, so it is closed whether the DELETE succeeds or
            ' fails.
            Close(SQLcmd)
        End Try
    End Sub

#Region "NETCORE - INSERT BATCH"

    ''' <summary>
    ''' Collects many INSERT statements for SYSTEM_Kontakty_Dodavatele_StavSkladu in one string and
    ''' sends them in a single round trip. The intended order is: AddRow repeatedly, then SaveBatch,
    ''' then either the Clear flag or ClearBatch before the next batch.
    ''' </summary>
    Public Class InsertBatchStockState

        ''' <summary>
        ''' Concatenated SQL text of every row added since the last clear. Each statement ends with
        ''' a space and a CrLf.
        ''' </summary>
        Public Property Batch As String = ""
        ''' <summary>
        ''' Number of rows successfully added to Batch. It is not used by SaveBatch, so callers can
        ''' use it to decide when to flush.
        ''' </summary>
        Public Property BatchSize As Integer = 0

        Sub ClearBatch()
            Batch = ""
            BatchSize = 0
        End Sub

        ''' <summary>
        ''' Appends one stock-level row: partner, ordering code, ordering brand, branch, quantity,
        ''' and a server-side timestamp from GetDate(). _TABLOCK adds a WITH (TABLOCK) hint to this
        ''' statement. Any exception is swallowed, which drops the row and leaves BatchSize
        ''' unchanged.
        ''' </summary>
        Public Sub AddRow( _
                        ByVal _TABLOCK As Boolean, _
                        ByVal IDPartner As Integer, _
                        ByVal ObjednaciKod As String, _
                        ByVal ObjednaciZnacka As String, _
                        ByVal Pobocka As String, _
                        ByVal Mnozstvi As Double)

            Try
                ' Single quotes in the text values are doubled. The Double Mnozstvi is turned into
                ' text by the current culture, and a comma decimal separator is then replaced with
                ' a dot, so 2.5 shown as "2,5" becomes "2.5" in the SQL.
                Dim SQLrow As String = "INSERT INTO    SYSTEM_Kontakty_Dodavatele_StavSkladu " & IIf(_TABLOCK, " WITH (TABLOCK) ", "") & _
                                       "" & _
                                       "               (" & _
                                       "               ID_Partner	, " & _
                                       "				Kod_Zbozi	 , " & _
                                       "				Znacka	, " & _
                                       "				Pobocka, " & _
                                       "				MJ_Skladem	, " & _
                                       "				DatumAktualizace	 " & _
                                       "               ) " & _
                                       "SELECT   " & _
                                       IDPartner & " , " & _
                                       "               '" & Replace(ObjednaciKod, "'", "''") & "' , " & _
                                       "               '" & Replace(ObjednaciZnacka, "'", "''") & "' , " & _
                                       "               '" & Replace(Pobocka, "'", "''") & "' , " & _
                                       "               " & Replace(Mnozstvi, ",", ".") & " , " & _
                                       "               GetDate() "

                Batch = Batch & SQLrow & " " & vbCrLf
                BatchSize = BatchSize + 1

            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Runs the accumulated batch as one command. It returns True both after executing and when
        ''' there was nothing to run. It returns False after reporting an error, and in that case
        ''' the batch is kept.
        ''' </summary>
        Function SaveBatch(ByVal Clear As Boolean) As Boolean
            'ulozi batch

            Dim SQLcmd As New SqlCommand()
            Try
                SQLcmd.CommandText = Batch
                ' Batch text of 10 characters or fewer is not sent, so the call returns True
                ' without executing and without clearing. Any row statement built by AddRow is far
                ' longer than that.
                If Batch.Length > 10 Then
                    SQLcmd.Connection = Connection
                    SQLcmd.ExecuteNonQuery()
                    ' The batch is cleared only after a successful execution. A failed batch stays
                    ' in Batch, and further AddRow calls append to it.
                    If Clear Then
                        ClearBatch()
                    End If
                End If

                Return True

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

                Return False
            Finally
                Close(SQLcmd)
            End Try
        End Function
    End Class


    ''' <summary>
    ''' Batch builder for IMPORT_KartySkupin with two row shapes, full import rows and replacement
    ''' pairs. Both can be mixed in one batch, and both are sent together by SaveBatch.
    ''' </summary>
    Public Class InsertBatch

        ''' <summary>
        ''' Concatenated INSERT statements since the last clear. BatchSize counts the rows that were
        ''' actually appended.
        ''' </summary>
        Public Property Batch As String = ""
        Public Property BatchSize As Integer = 0

        Sub ClearBatch()
            Batch = ""
            BatchSize = 0
        End Sub

        ''' <summary>
        ''' Bulk counterpart of InsertImportRow. Unlike that method, it does not skip rows with a
        ''' blank code or brand, it does not use the ordering values as a fallback, and
        ''' IgnorovatKodSkupinyaZnacku has no effect on it. It also fills Ident1-3, stores RC as
        ''' Cena1 and always writes 0.00 to Cena2.
        ''' </summary>
        Public Sub AddRow_ImportGroups( _
                            ByVal _TABLOCK As Boolean, _
                            ByVal IDImport As Integer, _
                           ByVal KodZbozi As String, _
                           ByVal KodTecDoc As String, _
                           ByVal Znacka As String, _
                           ByVal Nazev As String, _
                           ByVal Sortiment As String, _
                           ByVal ProduktPodskupina As String, _
                           ByVal ProduktSkupina As String, _
                           ByVal Nazev2 As String, _
                           ByVal Poznamka As String, _
                           ByVal TecDocBrandID As Integer, _
                           ByVal NakupniCena As Double, _
                           ByVal ObjednaciKod As String, _
                           ByVal IgnorovatKodSkupinyaZnacku As Boolean, _
                           ByVal ObjednaciZnacka As String, _
                           ByVal ObjednaciNazev As String, _
                           ByVal ObjednaciBarkod As String, _
                           ByVal ObjednaciMnozstvi As Double, _
                           ByVal Ident1 As String, _
                           ByVal Ident2 As String, _
                           ByVal Ident3 As String, _
                           ByVal RC As Double _
                           )

            Try
                ' Text values only have their single quotes doubled, with no length limit applied.
                ' NakupniCena, ObjednaciMnozstvi and RC become culture-formatted text with a comma
                ' replaced by a dot, as in InsertBatchStockState.AddRow.
                Dim SQLrow As String = "INSERT INTO    IMPORT_KartySkupin " & IIf(_TABLOCK, " WITH (TABLOCK) ", "") & _
                "" & _
                "               (" & _
                "               ID_Import ," & _
                "               Kod_Zbozi, " & _
                "               Kod_TecDoc, " & _
                "               Znacka, " & _
                "               Nazev, " & _
                "               Sortiment, " & _
                "               ProduktovaPodskupina, " & _
                "               ProduktovaSkupina, " & _
                "               Nazev2, " & _
                "               Poznamka, " & _
                "               TecDocBrandID, " & _
                "               Cena_Nakupni, " & _
                "               Kod_Objednaci, " & _
                "               ObjednaciZnacka, " & _
                "               ObjednaciNazev, " & _
                "               ObjednaciBarkod, " & _
                "               ObjednaciMnozstvi, " & _
                "               Ident1, " & _
                "               Ident2, " & _
                "               Ident3, " & _
                "				Cena1, " & _
                "				Cena2 " & _
                "               ) " & _
                "SELECT   " & _
                IDImport & " , " & _
                "               '" & Replace(KodZbozi, "'", "''") & "' , " & _
                "               '" & Replace(KodTecDoc, "'", "''") & "' , " & _
                "               '" & Replace(Znacka, "'", "''") & "' , " & _
                "               '" & Replace(Nazev, "'", "''") & "' , " & _
                "               '" & Replace(Sortiment, "'", "''") & "' , " & _
                "               '" & Replace(ProduktPodskupina, "'", "''") & "' , " & _
                "               '" & Replace(ProduktSkupina, "'", "''") & "' , " & _
                "               '" & Replace(Nazev2, "'", "''") & "' , " & _
                "               '" & Replace(Poznamka, "'", "''") & "',  " & _
                "               " & TecDocBrandID & ",  " & _
                "              " & Replace(NakupniCena, ",", ".") & " , " & _
                "               '" & Replace(ObjednaciKod, "'", "''") & "' , " & _
                "               '" & Replace(ObjednaciZnacka, "'", "''") & "' , " & _
                "               '" & Replace(ObjednaciNazev, "'", "''") & "' , " & _
                "               '" & Replace(ObjednaciBarkod, "'", "''") & "' , " & _
                "               " & Replace(ObjednaciMnozstvi, ",", ".") & ",  " & _
                "               '" & Replace(Ident1, "'", "''") & "',  " & _
                "               '" & Replace(Ident2, "'", "''") & "',  " & _
                "               '" & Replace(Ident3, "'", "''") & "' ,  " & _
                "              " & Replace(RC, ",", ".") & " , " & _
                "				0.00 "

                ' Any exception while building the row is caught below and ignored, so that row is
                ' silently missing from the batch.
                Batch = Batch & SQLrow & " " & vbCrLf
                BatchSize = BatchSize + 1

            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Adds a pair meaning that Kod1 from maker Vyrobce1 corresponds to Kod2 from maker
        ''' Vyrobce2. The first pair goes into Kod_Zbozi and Znacka, the second into Kod_Objednaci
        ''' and ObjednaciZnacka, and Popis goes into Poznamka.
        ''' </summary>
        Public Sub AddRow_ImportReplacing(
                             ByVal _TABLOCK As Boolean, _
                              ByVal IDImport As Integer, _
                             ByVal Kod1 As String, _
                             ByVal Kod2 As String, _
                             ByVal Vyrobce1 As String, _
                             ByVal Vyrobce2 As String, _
                             ByVal Popis As String)

            Try
                ' The pair is skipped if any of the four values has length 0. The check does not
                ' trim, so a single space counts as present. Or evaluates all four operands, so a
                ' Nothing in any of them throws, and the row is dropped by the empty Catch.
                If Kod1.Length = 0 Or Kod2.Length = 0 Or Vyrobce1.Length = 0 Or Vyrobce2.Length = 0 Then Exit Sub

                Dim SQLrow As String = "INSERT INTO    IMPORT_KartySkupin " & IIf(_TABLOCK, " WITH (TABLOCK) ", "") & _
                "" & _
                "               (" & _
                "               ID_Import ," & _
                "               Kod_Zbozi, " & _
                "               Znacka, " & _
                "               Kod_Objednaci, " & _
                "               ObjednaciZnacka, " & _
                "               Poznamka " & _
                "               ) " & _
                "SELECT   " & _
                IDImport & " , " & _
                "               '" & Replace(Kod1, "'", "''") & "' , " & _
                "               '" & Replace(Vyrobce1, "'", "''") & "' , " & _
                "               '" & Replace(Kod2, "'", "''") & "' , " & _
                "               '" & Replace(Vyrobce2, "'", "''") & "' , " & _
                "               '" & Replace(Popis, "'", "''") & "'  "

                Batch = Batch & SQLrow & " " & vbCrLf
                BatchSize = BatchSize + 1

            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Runs the accumulated batch if it holds any text and returns True. Unlike
        ''' InsertBatchStockState.SaveBatch, the threshold is any non-zero length.
        ''' </summary>
        Function SaveBatch(ByVal Clear As Boolean) As Boolean
            'ulozi batch

            Dim SQLcmd As New SqlCommand()
            Try
                SQLcmd.CommandText = Batch
                SQLcmd.Connection = Connection
                If Batch.Length > 0 Then SQLcmd.ExecuteNonQuery()
                ' With Clear set, the batch is emptied even when there was nothing to execute.
                ' After an exception this line is skipped, so a failed batch is kept and False is
                ' returned.
                If Clear Then ClearBatch()
                Return True

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                ' The command is closed in Finally on every path, including an empty batch where
                ' nothing was executed.
                Close(SQLcmd)
            End Try
        End Function

    End Class

#End Region

End Class
End Namespace
