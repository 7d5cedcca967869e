' Reads and writes the delivery term of one supplier order line, and exports the lines of a
' supplier order to text files in four supplier layouts. Each export runs the same item query,
' where the total quantity is the line quantity plus linked supplier quantities minus a deduction,
' ordered by product code. It opens the result as an ADO recordset, asks for a target file with a
' SaveFileDialog, builds the whole file text in memory row by row while reporting progress, and
' writes it in one step. The Teccom and Integra exports ask the user about rows without a foreign
' code, while HART and Ixleza leave such rows out silently.
Imports Core.NETCore.Functions
Imports Core.NETCore.UserInterface
Imports System.Windows.Forms
Imports ADODB
Imports System.IO

Namespace NETCore.Objednavky.Dodavatele
''' <summary>
''' Gives access to single order line fields by line ID, with each access running its own SQL
''' command.
''' </summary>
Public Class Polozka
    ''' <summary>
    ''' Parameterised property: the ID argument selects the OBJEDNAVKY_Polozky row for both reading
    ''' and writing, and the value is untyped (Object).
    ''' </summary>
    Public Shared Property TerminDodani(ByVal ID As Integer)
        Get
            ' ExecuteScalar returns the first column of the first row, so a missing ID yields
            ' Nothing and a NULL term yields DBNull; callers must handle both.
            Dim Cmd As New SqlClient.SqlCommand("SELECT Termin FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim _TerminDodani = Cmd.ExecuteScalar
            ' The command is handed to Database.Close right after use, both here and in the
            ' setter.
            Database.Close(Cmd)
            Return _TerminDodani
        End Get
        Set(ByVal value)
            ' The new value goes through Database.cSQLDat before it is joined into the UPDATE
            ' text, so it arrives as SQL literal text and not as a parameter; an ID with no row
            ' updates nothing and raises no error.
            Dim Cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Termin=" & Database.cSQLDat(value) & "  WHERE ID=" & ID, Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
        End Set
    End Property
End Class

''' <summary>
''' Builds supplier order files, one shared method per format, each taking only the order ID and
''' driving its own dialogs.
''' </summary>
Public Class Exporter
    ''' <summary>
    ''' Teccom layout: one pipe-delimited line per row with a foreign code. When a row has no
    ''' foreign code, the user either skips it or cancels the whole export, and a cancel writes no
    ''' file.
    ''' </summary>
    Public Shared Sub Export_Teccom_3(ByVal IDObjednavka As Integer)
        ' MnozstviCelkem combines three sources with NULLs read as zero. Example: Mnozstvi 10,
        ' linked supplier rows 3 and 2 summed to 5 by the grouped subquery, and Mnozstvi_Odecet 4
        ' give 10 + 5 - 4 = 11. Grouping the links before the join keeps one row per order line
        ' even when several links exist. Product code and name come through the chain
        ' SKLAD_Produkty.ID_Parent to std_Produkty, so rows without that chain have NULL Kod_Zbozi
        ' and Nazev.
        Dim Sql As String = "SELECT * from (" & _
                            "SELECT " & _
                            "        OBJEDNAVKY_Polozky.ID, " & _
                            "        OBJEDNAVKY_Polozky.ID_Objednavka, " & _
                            "        OBJEDNAVKY_Polozky.ID_Produkt," & _
                            "        OBJEDNAVKY_Polozky.ID_SkladKarta, " & _
                            "        isnull(OBJEDNAVKY_Polozky.ID_TypPolozky,1) as ID_Typ," & _
                            "        std_Produkty.Kod_Zbozi, " & _
                            "        std_Produkty.Nazev_Polozky as Nazev, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Kod, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Nazev , " & _
                            "        OBJEDNAVKY_Polozky.Mnozstvi, " & _
                            "        isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) as MnozstviDodavatele , " & _
                            "       isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0) as MnozstviCelkem , " & _
                            "       SKLAD_Karty.Minimum_MJ, " & _
                            "        SKLAD_Karty.Maximum_MJ, " & _
                            "       SKLAD_Karty.MJ_FIFO AS Zustatek, " & _
                            "        OBJEDNAVKY_Polozky.Cena_MJ_PoSleve, " & _
                            "        OBJEDNAVKY_Polozky.Cena_Celkem_PoSleve " & _
                            "FROM           OBJEDNAVKY_Polozky " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Produkty ON OBJEDNAVKY_Polozky.ID_Produkt = SKLAD_Produkty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       (SELECT ID_Polozka,Sum(Mnozstvi) as Mnozstvi FROM OBJEDNAVKY_Polozky_Vazby GROUP BY ID_Polozka) OBJEDNAVKY_Polozky_Vazby ON OBJEDNAVKY_Polozky.ID = OBJEDNAVKY_Polozky_Vazby.ID_Polozka " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Karty ON OBJEDNAVKY_Polozky.ID_SkladKarta = SKLAD_Karty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       std_Produkty ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                            "WHERE          ID_Objednavka=" & IDObjednavka & _
                            "       ) DTBL  "


        ' The sort is applied in an outer query around the derived table. isnull turns a missing
        ' product code into an empty string, so those rows sort first.
        Sql = "SELECT * FROM (" & Sql & ") DTBL ORDER BY isnull(Kod_Zbozi,'') Asc "

        Dim RST As New Recordset
        ' The recordset stays open across the dialog and the loop and is closed on every path out
        ' of the method.
        RST.Open(Sql, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Dim FileDialog As New SaveFileDialog

        FileDialog.Filter = "Teccom MMS (*.tec)|*.tec"
        ' The suggested name is "objednavka_D", the current day-month-year, "_Č" and the
        ' hour-minute-second, with the dialog filter supplying the extension.
        FileDialog.FileName = "objednavka_D" & Format(Now, "ddMMyyyy") & "_Č" & Format(Now, "HHmmss")

        ' If the dialog is cancelled, no file is written, and the recordset is still closed and
        ' progress is cleared below.
        If FileDialog.ShowDialog = DialogResult.OK Then
            Try
                Dim Obsah As String = ""
                While Not RST.EOF
                    ' Progress is reported against the recordset's record count and the current
                    ' position, before the row is handled.
                    MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:2595#>") & " (Teccom 3.0)")

                    ' Appending "" turns a NULL Cizi_Kod into an empty string, so NULL, empty and
                    ' whitespace-only codes all take the prompt branch.
                    If Trim(RST.Fields("Cizi_Kod").Value & "") <> "" Then
                        ' Example: Cizi_Kod "ABC" with MnozstviCelkem 11 gives
                        ' "|2|ABC|*|||1|11|PCE|0.00|1|". The fixed fields stay the same for every
                        ' row, and "#0" writes the quantity with no decimal places.
                        Obsah += "|2|" & RST.Fields("Cizi_Kod").Value & "|*|||1|" & Format(RST.Fields("MnozstviCelkem").Value, "#0") & "|PCE|0.00|1|" & vbNewLine
                        RST.MoveNext()
                    Else
                        ' Yes skips this row and continues with the next. Any other answer cancels
                        ' the export.
                        If MsgBox(Translator.LocalizedStringByKey("<LS:2596#>") & " " & """" + RST.Fields("Kod_Zbozi").Value + " - " + RST.Fields("Nazev").Value + """ " + Translator.LocalizedStringByKey("<LS:2597#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            RST.MoveNext()
                        Else
                            ' On cancel, the recordset is closed here and the method returns at
                            ' once, so the close and progress call at the end do not run a second
                            ' time.
                            Obsah = ""
                            MainForm.GetNew.RaiseProgress()
                            RST.Close()
                            Exit Sub
                        End If

                    End If
                End While


                ' The file is created or overwritten only after every row has been handled.
                ' StreamWriter with only a path writes UTF-8.
                Dim File As New StreamWriter(FileDialog.FileName)
                File.Write(Obsah)
                File.Close()
                MsgBox(Translator.LocalizedStringByKey("<LS:2598#>"), MsgBoxStyle.Information)
            Catch
                ' Any failure inside the Try, such as a file that cannot be opened, is reported
                ' with the exception text, and control then falls through to the recordset close
                ' below.
                UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:2599#>") & " " & Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
            End Try

        End If

        ' Reached after a finished export, a cancelled dialog or a caught error, but not after a
        ' cancel from the prompt, which has already closed the recordset.
        RST.Close()

        ' Called with no arguments when the export ends, the same call the cancel path makes.
        MainForm.GetNew.RaiseProgress()
    End Sub

    ''' <summary>
    ''' Integra layout: one line per row holding the foreign code, a tab and the whole quantity,
    ''' with the same prompt and cancel handling as Teccom.
    ''' </summary>
    Public Shared Sub Export_Integra(ByVal IDObjednavka As Integer)
        ' Unlike the other exports, the inner query keeps only rows with MnozstviCelkem above
        ' zero. Example: a line of 4 with a deduction of 4 totals 0 and is left out before any
        ' prompt can be shown for it.
        Dim Sql As String = "SELECT * from (" & _
                            "SELECT " & _
                            "        OBJEDNAVKY_Polozky.ID, " & _
                            "        OBJEDNAVKY_Polozky.ID_Objednavka, " & _
                            "        OBJEDNAVKY_Polozky.ID_Produkt," & _
                            "        OBJEDNAVKY_Polozky.ID_SkladKarta, " & _
                            "        isnull(OBJEDNAVKY_Polozky.ID_TypPolozky,1) as ID_Typ," & _
                            "        std_Produkty.Kod_Zbozi, " & _
                            "        std_Produkty.Nazev_Polozky as Nazev, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Kod, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Nazev , " & _
                            "        OBJEDNAVKY_Polozky.Mnozstvi, " & _
                            "        isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) as MnozstviDodavatele , " & _
                            "       isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0) as MnozstviCelkem , " & _
                            "       SKLAD_Karty.Minimum_MJ, " & _
                            "        SKLAD_Karty.Maximum_MJ, " & _
                            "       SKLAD_Karty.MJ_FIFO AS Zustatek, " & _
                            "        OBJEDNAVKY_Polozky.Cena_MJ_PoSleve, " & _
                            "        OBJEDNAVKY_Polozky.Cena_Celkem_PoSleve " & _
                            "FROM           OBJEDNAVKY_Polozky " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Produkty ON OBJEDNAVKY_Polozky.ID_Produkt = SKLAD_Produkty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       (SELECT ID_Polozka,Sum(Mnozstvi) as Mnozstvi FROM OBJEDNAVKY_Polozky_Vazby GROUP BY ID_Polozka) OBJEDNAVKY_Polozky_Vazby ON OBJEDNAVKY_Polozky.ID = OBJEDNAVKY_Polozky_Vazby.ID_Polozka " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Karty ON OBJEDNAVKY_Polozky.ID_SkladKarta = SKLAD_Karty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       std_Produkty ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                            "WHERE          ID_Objednavka=" & IDObjednavka & _
                            "       ) DTBL WHERE MnozstviCelkem > 0.0 "


        ' Same outer ordering by product code as the other exports, with missing codes first.
        Sql = "SELECT * FROM (" & Sql & ") DTBL ORDER BY isnull(Kod_Zbozi,'') Asc "

        Dim RST As New Recordset
        RST.Open(Sql, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Dim FileDialog As New SaveFileDialog

        FileDialog.Filter = "Textové soubory (*.txt)|*.txt"
        FileDialog.FileName = "objednavka_D" & Format(Now, "ddMMyyyy") & "_Č" & Format(Now, "HHmmss")

        If FileDialog.ShowDialog = DialogResult.OK Then
            Try
                Dim Obsah As String = ""
                While Not RST.EOF
                    MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:2595#>") & " (Integra)")


                    If Trim(RST.Fields("Cizi_Kod").Value & "") <> "" Then
                        ' Example: Cizi_Kod "ABC" and total 11 give "ABC", a tab character, then
                        ' "11".
                        Obsah += RST.Fields("Cizi_Kod").Value & vbTab & Format(RST.Fields("MnozstviCelkem").Value, "#0") & vbNewLine
                        RST.MoveNext()
                    Else
                        If MsgBox(Translator.LocalizedStringByKey("<LS:2596#>") & " " & """" + RST.Fields("Kod_Zbozi").Value + " - " + RST.Fields("Nazev").Value + """ " + Translator.LocalizedStringByKey("<LS:2597#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            RST.MoveNext()
                        Else
                            ' Cancelling from the prompt discards the collected text, so no
                            ' partial file is written.
                            Obsah = ""
                            MainForm.GetNew.RaiseProgress()
                            RST.Close()
                            Exit Sub
                        End If

                    End If
                End While


                ' Written with ASCII encoding, so characters outside ASCII in codes become "?" in
                ' the file.
                Dim File As New StreamWriter(FileDialog.FileName, False, System.Text.Encoding.ASCII)
                File.Write(Obsah)
                File.Close()
                MsgBox(Translator.LocalizedStringByKey("<LS:2598#>"), MsgBoxStyle.Information)
            Catch
                ' Error path as in the Teccom export, with its own localized message key.
                UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:2600#>") & " " & Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
            End Try

        End If

        RST.Close()

        MainForm.GetNew.RaiseProgress()
    End Sub

    ''' <summary>
    ''' HART layout: a first line with the order number, then "code;quantity" lines. Rows without a
    ''' foreign code are skipped with no prompt, so this export cannot be cancelled part way.
    ''' </summary>
    Public Shared Sub Export_Hart(ByVal IDObjednavka As Integer)
        Dim Sql As String = "SELECT * from (" & _
                            "SELECT " & _
                            "        OBJEDNAVKY_Polozky.ID, " & _
                            "        OBJEDNAVKY_Polozky.ID_Objednavka, " & _
                            "        OBJEDNAVKY_Polozky.ID_Produkt," & _
                            "        OBJEDNAVKY_Polozky.ID_SkladKarta, " & _
                            "        isnull(OBJEDNAVKY_Polozky.ID_TypPolozky,1) as ID_Typ," & _
                            "        std_Produkty.Kod_Zbozi, " & _
                            "        std_Produkty.Nazev_Polozky as Nazev, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Kod, " & _
                            "        OBJEDNAVKY_Polozky.Cizi_Nazev , " & _
                            "        OBJEDNAVKY_Polozky.Mnozstvi, " & _
                            "        isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) as MnozstviDodavatele , " & _
                            "       isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0) as MnozstviCelkem , " & _
                            "       SKLAD_Karty.Minimum_MJ, " & _
                            "        SKLAD_Karty.Maximum_MJ, " & _
                            "       SKLAD_Karty.MJ_FIFO AS Zustatek, " & _
                            "        OBJEDNAVKY_Polozky.Cena_MJ_PoSleve, " & _
                            "        OBJEDNAVKY_Polozky.Cena_Celkem_PoSleve " & _
                            "FROM           OBJEDNAVKY_Polozky " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Produkty ON OBJEDNAVKY_Polozky.ID_Produkt = SKLAD_Produkty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       (SELECT ID_Polozka,Sum(Mnozstvi) as Mnozstvi FROM OBJEDNAVKY_Polozky_Vazby GROUP BY ID_Polozka) OBJEDNAVKY_Polozky_Vazby ON OBJEDNAVKY_Polozky.ID = OBJEDNAVKY_Polozky_Vazby.ID_Polozka " & _
                            "       LEFT OUTER JOIN " & _
                            "       SKLAD_Karty ON OBJEDNAVKY_Polozky.ID_SkladKarta = SKLAD_Karty.ID " & _
                            "       LEFT OUTER JOIN " & _
                            "       std_Produkty ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                            "WHERE          ID_Objednavka=" & IDObjednavka & _
                            "       ) DTBL  "


        Sql = "SELECT * FROM (" & Sql & ") DTBL ORDER BY isnull(Kod_Zbozi,'') Asc "

        ' The order number for the header line is read before the recordset is opened.
        Dim HARTCislo As String = ""
        Dim Cmd As New SqlClient.SqlCommand("Select Cislo_Objednavky From Objednavky where ID=" & IDObjednavka, Database.Connection)
        ' Appending "" turns Nothing (no order row) or DBNull into an empty string, which then
        ' selects the file name fallback below.
        HARTCislo = Trim(Cmd.ExecuteScalar & "")
        Database.Close(Cmd)

        Dim RST As New Recordset
        RST.Open(Sql, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Dim FileDialog As New SaveFileDialog

        FileDialog.Filter = "HART (*.int)|*.int"
        FileDialog.FileName = "objednavka_D" & Format(Now, "ddMMyyyy") & "_Č" & Format(Now, "HHmmss")

        If FileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' The header line is the trimmed order number, or, when that is empty, the chosen
                ' file name without its folder. Example: a save to a folder as "x.int" with no
                ' order number gives "x.int" as the first line.
                Dim Obsah As String = IIf(HARTCislo.Length > 0, HARTCislo, New FileInfo(FileDialog.FileName).Name) & vbNewLine
                While Not RST.EOF
                    MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:2595#>") & " (HART)")

                    ' Unlike the Teccom and Integra exports, the code is trimmed before it is
                    ' written. Example: " ABC " with total 11 gives "ABC;11".
                    If Trim(RST.Fields("Cizi_Kod").Value & "") <> "" Then
                        Obsah += Trim(RST.Fields("Cizi_Kod").Value & "") + ";" + Format(RST.Fields("MnozstviCelkem").Value, "#0") + vbNewLine
                    End If
                    ' The cursor moves forward whether or not the row was written, which keeps the
                    ' loop advancing past rows without a code.
                    RST.MoveNext()
                End While


                Dim File As New StreamWriter(FileDialog.FileName)
                File.Write(Obsah)
                File.Close()
                MsgBox(Translator.LocalizedStringByKey("<LS:2598#>"), MsgBoxStyle.Information)
            Catch
                ' The localized lookup key here is the literal message text, not a numbered key.
                UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("Nastala chyba při exportu dat do formátu HART!") & " " & Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
            End Try

        End If

        RST.Close()

        MainForm.GetNew.RaiseProgress()
    End Sub

    ''' <summary>
    ''' Ixleza WEB2 layout: "code;quantity" lines as in the HART export but with no header line, and
    ''' rows without a foreign code are skipped without a prompt.
    ''' </summary>
    Public Shared Sub Export_Ixleza(ByVal IDObjednavka As Integer)
        Dim Sql As String = "SELECT * from (" & _
                           "SELECT " & _
                           "        OBJEDNAVKY_Polozky.ID, " & _
                           "        OBJEDNAVKY_Polozky.ID_Objednavka, " & _
                           "        OBJEDNAVKY_Polozky.ID_Produkt," & _
                           "        OBJEDNAVKY_Polozky.ID_SkladKarta, " & _
                           "        isnull(OBJEDNAVKY_Polozky.ID_TypPolozky,1) as ID_Typ," & _
                           "        std_Produkty.Kod_Zbozi, " & _
                           "        std_Produkty.Nazev_Polozky as Nazev, " & _
                           "        OBJEDNAVKY_Polozky.Cizi_Kod, " & _
                           "        OBJEDNAVKY_Polozky.Cizi_Nazev , " & _
                           "        OBJEDNAVKY_Polozky.Mnozstvi, " & _
                           "        isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) as MnozstviDodavatele , " & _
                           "       isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0) as MnozstviCelkem , " & _
                           "       SKLAD_Karty.Minimum_MJ, " & _
                           "        SKLAD_Karty.Maximum_MJ, " & _
                           "       SKLAD_Karty.MJ_FIFO AS Zustatek, " & _
                           "        OBJEDNAVKY_Polozky.Cena_MJ_PoSleve, " & _
                           "        OBJEDNAVKY_Polozky.Cena_Celkem_PoSleve " & _
                           "FROM           OBJEDNAVKY_Polozky " & _
                           "       LEFT OUTER JOIN " & _
                           "       SKLAD_Produkty ON OBJEDNAVKY_Polozky.ID_Produkt = SKLAD_Produkty.ID " & _
                           "       LEFT OUTER JOIN " & _
                           "       (SELECT ID_Polozka,Sum(Mnozstvi) as Mnozstvi FROM OBJEDNAVKY_Polozky_Vazby GROUP BY ID_Polozka) OBJEDNAVKY_Polozky_Vazby ON OBJEDNAVKY_Polozky.ID = OBJEDNAVKY_Polozky_Vazby.ID_Polozka " & _
                           "       LEFT OUTER JOIN " & _
                           "       SKLAD_Karty ON OBJEDNAVKY_Polozky.ID_SkladKarta = SKLAD_Karty.ID " & _
                           "       LEFT OUTER JOIN " & _
                           "       std_Produkty ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                           "WHERE          ID_Objednavka=" & IDObjednavka & _
                           "       ) DTBL  "


        Sql = "SELECT * FROM (" & Sql & ") DTBL ORDER BY isnull(Kod_Zbozi,'') Asc "

        Dim RST As New Recordset
        ' Opened with the same connection, cursor and lock settings as the other exports.
        RST.Open(Sql, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Dim FileDialog As New SaveFileDialog

        FileDialog.Filter = "IXLEZA WEB2 (*.txt)|*.txt"
        FileDialog.FileName = "objednavka_D" & Format(Now, "ddMMyyyy") & "_Č" & Format(Now, "HHmmss")

        If FileDialog.ShowDialog = DialogResult.OK Then
            Try
                Dim Obsah As String = ""
                While Not RST.EOF
                    ' The progress caption uses the same text and suffix as the HART export.
                    MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:2595#>") & " (HART)")

                    ' NULL and whitespace-only codes are left out, and the trimmed code is what
                    ' appears in the file.
                    If Trim(RST.Fields("Cizi_Kod").Value & "") <> "" Then
                        Obsah += Trim(RST.Fields("Cizi_Kod").Value & "") + ";" + Format(RST.Fields("MnozstviCelkem").Value, "#0") + vbNewLine
                    End If
                    RST.MoveNext()
                End While


                ' Written with StreamWriter's default encoding, unlike the ASCII Integra file.
                Dim File As New StreamWriter(FileDialog.FileName)
                File.Write(Obsah)
                File.Close()
                MsgBox(Translator.LocalizedStringByKey("<LS:2598#>"), MsgBoxStyle.Information)
            Catch
                UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("Nastala chyba při exportu dat do formátu Ixleza WEB2!") & " " & Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
            End Try

        End If

        ' Every path through this method reaches this close, because it has no early return.
        RST.Close()

        ' Called with no arguments once the export ends, as in the other exports.
        MainForm.GetNew.RaiseProgress()
    End Sub
End Class
End Namespace
