' Shows and maintains the valid exchange rates in GLOBAL_KurzyMen_Platne for one chosen period
' (day, month, quarter, year or week) in a grid with a toolbar. A caller sets the period through
' the public Nacist. Its values are kept in the i* fields that every query, the add dialog and the
' suggestion routines read, and the private Nacist then rebuilds the grid binding and button
' states. Toolbar clicks add or edit a rate through the Add_KurzPlatny dialog, delete the selected
' rows, export the grid, or suggest rates. A suggestion first copies the rates of the earliest day
' in GLOBAL_KurzyMen within the period into the period's rows. It then recomputes each row's trade
' rate from its rate and the currency's coefficient, and reloads.
Imports Core.NETCore

Public Class Synaptic_Kurzy_Platne
  ''' <summary>
  ''' Period type whose rows are shown; it decides which coordinate fields filter the queries and
  ''' which coordinate columns Copy fills. It stays Den until Nacist or the Obdobi property sets it.
  ''' </summary>
  Private iObdobi As Periody.Enums.Perioda = Periody.Enums.Perioda.Den

  ''' <summary>
  ''' Period coordinates, where -1 means not given. Copy and Add write the same -1 into the
  ''' coordinate columns a period type does not use, so a month row holds D=-1 and W=-1.
  ''' </summary>
  Private iMesic As Integer = -1, iRok As Integer = -1
  ''' <summary>
  ''' The quarter is kept as the enum so it can drive the quarter Select Case in NavrhnoutCNB; when
  ''' concatenated into SQL it becomes its numeric value.
  ''' </summary>
  Private iKvartal As Periody.Enums.Ctvrtleti = Periody.Enums.Ctvrtleti.Q1
  Private iDen As Integer = -1, iTyden As Integer = -1
  ''' <summary>
  ''' Setting the period type here does not reload. The grid keeps its rows until something calls
  ''' the private Nacist, such as the refresh tool or a dialog closed with OK.
  ''' </summary>
  Property Obdobi() As Periody.Enums.Perioda
    Get
      Return iObdobi
    End Get
    Set(ByVal Value As Periody.Enums.Perioda)
      iObdobi = Value
    End Set
  End Property
  ''' <summary>
  ''' Every argument overwrites its field, so omitted ones reset to -1; switching from a day view to
  ''' a month view this way also clears the stored day. The integer quarter is converted to the
  ''' Ctvrtleti enum on assignment, and the call ends by reloading the grid.
  ''' </summary>
  Sub Nacist(ByVal Obdobi As Periody.Enums.Perioda, Optional ByVal Den As Integer = -1, Optional ByVal Mesic As Integer = -1, Optional ByVal Ctvrtleti As Integer = -1, Optional ByVal Rok As Integer = -1, Optional ByVal Tyden As Integer = -1)
    iMesic = Mesic
    iKvartal = Ctvrtleti
    iRok = Rok
    iDen = Den
    iTyden = Tyden
    iObdobi = Obdobi
    Nacist()
  End Sub

  ''' <summary>
  ''' Builds the query in layers: the base join, a wrapper filtering by period type, one filtering
  ''' by the coordinates that type uses, and an outer wrapper sorting by the currency's SortIndex. A
  ''' period type not listed in the Select Case is filtered by type only. Values are concatenated as
  ''' numbers; a month view with iMesic 3 and iRok Y adds WHERE M=3 AND R=Y.
  ''' </summary>
  Private Sub Nacist()
    Dim SQL As String
    Try

      ' The RIGHT OUTER JOIN keeps every rate row even when its ID_Mena has no a_Ciselnik entry;
      ' such rows get a null name, abbreviation and SortIndex. Vznik is text built in SQL. Rows
      ' with Vznik_Zpusob 1, which Copy writes, show a label holding Vznik_Datum as day.month.year
      ' without zero padding, so day 5 of month 3 reads 5.3.<year>. Any other value shows the
      ' fixed manual-entry label.
      SQL = "SELECT      GLOBAL_KurzyMen_Platne.ID, " & _
            "            GLOBAL_KurzyMen_Platne.ID_Mena, " & _
            "            GLOBAL_KurzyMen_Platne.ID_TypObdobi, " & _
            "            a_Ciselnik.SortIndex ," & _
            "            GLOBAL_KurzyMen_Platne.Q, " & _
            "            GLOBAL_KurzyMen_Platne.R, " & _
            "            GLOBAL_KurzyMen_Platne.M, " & _
            "            GLOBAL_KurzyMen_Platne.D, " & _
            "            GLOBAL_KurzyMen_Platne.T, " & _
            "            GLOBAL_KurzyMen_Platne.W, " & _
            "            a_Ciselnik.Val_1 AS Mena_Nazev, " & _
            "            CASE WHEN Vznik_Zpusob=1 THEN 'Návrh dle ČNB (' + ltrim(rtrim(convert(nchar(5),day(Vznik_Datum)))) + '.' + ltrim(rtrim(convert(nchar(5),month(Vznik_Datum)))) + '.' + ltrim(rtrim(convert(nchar(5),year(Vznik_Datum)))) + ')' ELSE 'Ručně zadáno' END As Vznik ," & _
            "            GLOBAL_KurzyMen_Platne.Kurz, " & _
            "            GLOBAL_KurzyMen_Platne.Kurz_Obchodni, " & _
            "            GLOBAL_KurzyMen_Platne.Kurz_Mnozstvi, " & _
            "            a_Ciselnik.Val_2 AS Mena_Zkratka " & _
            "  FROM       a_Ciselnik RIGHT OUTER JOIN " & _
            "           GLOBAL_KurzyMen_Platne ON a_Ciselnik.ID = GLOBAL_KurzyMen_Platne.ID_Mena  "

      ' Each wrapper reuses the alias DTBL, which SQL Server accepts because every alias belongs
      ' to its own nesting level.
      SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE ID_TypObdobi=" & iObdobi
      Select Case iObdobi
        Case Periody.Enums.Perioda.Den
          SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE D=" & iDen & " AND M=" & iMesic & " AND R=" & iRok
        Case Periody.Enums.Perioda.Mesic
          SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE M=" & iMesic & " AND R=" & iRok
        Case Periody.Enums.Perioda.Ctvrtleti
          SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE Q=" & iKvartal & " AND R=" & iRok
        Case Periody.Enums.Perioda.Rok
          SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE R=" & iRok
        Case Periody.Enums.Perioda.Tyden
          SQL = "SELECT * FROM (" & SQL & ") DTBL WHERE R=" & iRok & " AND W=" & iTyden
      End Select
      ' Sorting is applied outermost so it covers all the filters; under SQL Server's ascending
      ' order, rows with a null SortIndex come first.
      SQL = "SELECT * FROM (" & SQL & ") DTBL Order by SortIndex "

      Dim DS As New DataSet
      Dim DT As SqlClient.SqlDataAdapter

      DT = New SqlClient.SqlDataAdapter(SQL, Database.Connection)
      DT.Fill(DS, "Tbl")

      ' Binding replaces the grid's data source and raises InitializeLayout, where the columns are
      ' hidden, ordered and formatted.
      Grd.SetDataBinding(DS, "Tbl")
      Database.Close(DT)

      ' The new binding can change the selection, so the Edit and Delete buttons are re-evaluated
      ' after every load.
      Set_Tlacitka()

    Catch ex As Exception

      ' Errors are not rethrown. The Events interface logs them to the event list and other
      ' interfaces show a message box. Either way the grid keeps its previous binding.
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Runs after each binding and shapes the band: whole-row selection with extended drag so several
  ''' rows can be marked for Delete, no row selectors, and a one-line header.
  ''' </summary>
  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    With e.Layout
      .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
      .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
      .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
      .Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
      .Bands(0).ColHeadersVisible = True
      .Bands(0).ColHeaderLines = 1
      ' Columns are hidden by position, so indexes 0 to 9 depend on the order of the SELECT list
      ' in Nacist. Changing that list shifts which columns disappear.
      Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(3).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(4).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(5).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(6).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(7).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(8).Hidden = True
      Grd.DisplayLayout.Bands(0).Columns(9).Hidden = True
      ' The six visible columns are looked up by name, so they are unaffected by reordering the
      ' SELECT list. Their captions come from the translator except Kurz, which is fixed text.
      .Bands(0).Columns("Mena_Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:663#>")
      .Bands(0).Columns("Vznik").Header.Caption = Translator.LocalizedStringByKey("<LS:664#>")
      .Bands(0).Columns("Kurz").Header.Caption = "Kurz"
      .Bands(0).Columns("Kurz_Obchodni").Header.Caption = Translator.LocalizedStringByKey("<LS:666#>")
      .Bands(0).Columns("Kurz_Mnozstvi").Header.Caption = Translator.LocalizedStringByKey("<LS:667#>")
      .Bands(0).Columns("Mena_Zkratka").Header.Caption = Translator.LocalizedStringByKey("<LS:668#>")

      ' Sets the left-to-right display order: abbreviation, name, origin, quantity, rate, trade
      ' rate.
      .Bands(0).Columns("Mena_Zkratka").Header.VisiblePosition = 1
      .Bands(0).Columns("Mena_Nazev").Header.VisiblePosition = 2
      .Bands(0).Columns("Vznik").Header.VisiblePosition = 3
      .Bands(0).Columns("Kurz_Mnozstvi").Header.VisiblePosition = 4
      .Bands(0).Columns("Kurz").Header.VisiblePosition = 5
      .Bands(0).Columns("Kurz_Obchodni").Header.VisiblePosition = 6

      Grd.DisplayLayout.Bands(0).Columns("Kurz").Width = 110
      Grd.DisplayLayout.Bands(0).Columns("Kurz_Obchodni").Width = 110

      Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").Width = 90
      Grd.DisplayLayout.Bands(0).Columns("Mena_Zkratka").Width = 50
      ' The name and origin columns each get (Grd.Width - 190) / 2.5, so a 690-pixel grid gives
      ' 200 each, and the Double result is converted to the integer width. Because AutoFitStyle is
      ' ResizeAllColumns, the grid still rescales all columns to fill its width, so these widths
      ' act as proportions.
      Grd.DisplayLayout.Bands(0).Columns("Mena_Nazev").Width = (Grd.Width - 190) / 2.5
      Grd.DisplayLayout.Bands(0).Columns("Vznik").Width = (Grd.Width - 190) / 2.5

      Grd.DisplayLayout.Bands(0).Columns("Kurz").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
      Grd.DisplayLayout.Bands(0).Columns("Kurz_Obchodni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
      Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

      ' Both rates show six decimals, so 24.5098039 displays as 24.509804; the quantity shows as a
      ' whole number.
      Grd.DisplayLayout.Bands(0).Columns("Kurz").Format = "#0.000000"
      Grd.DisplayLayout.Bands(0).Columns("Kurz_Obchodni").Format = "#0.000000"
      Grd.DisplayLayout.Bands(0).Columns("Kurz_Mnozstvi").Format = "#0"


      e.Layout.Bands(0).Columns("Mena_Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
      e.Layout.Bands(0).Columns("Kurz").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
      e.Layout.Bands(0).Columns("Kurz_Obchodni").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True


    End With

  End Sub

  Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
    Try

    Catch
    End Try
  End Sub

  ''' <summary>
  ''' Edit and Delete act on Grd.Selected.Rows, and Edit reads the first selected row. Both tools
  ''' are therefore enabled only while at least one row is selected. The state is refreshed on
  ''' KeyDown, on MouseUp and after each load.
  ''' </summary>
  Private Sub Set_Tlacitka()
    If Grd.Selected.Rows.Count > 0 Then
      UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
      UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
    Else
      UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
      UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
    End If
  End Sub
  Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
    Set_Tlacitka()
  End Sub

  Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp

    Set_Tlacitka()
  End Sub
  ''' <summary>
  ''' Opens the editor only when the double click landed on a row. The last element under the mouse
  ''' is taken either as a row element or through its nearest row ancestor, and a click on a header
  ''' or empty area returns without action.
  ''' </summary>
  Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    Dim Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    ' The local Grd is the sender, which is the same grid this handler is wired to.
    Grd = sender
    Dim oElement As Infragistics.Win.UIElement = Grd.DisplayLayout.UIElement.LastElementEntered
    Dim RowElement As Infragistics.Win.UltraWinGrid.RowUIElement
    If TypeOf oElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
      RowElement = DirectCast(oElement, Infragistics.Win.UltraWinGrid.RowUIElement)
    Else
      RowElement = DirectCast(oElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
      If RowElement Is Nothing Then
        Return
      End If
    End If
    ' Any exception from the editor, for example when no row is selected, is discarded, so the
    ' double click then does nothing.
    Try
      Edit()
    Catch
    End Try
  End Sub


  ''' <summary>
  ''' Passes only the coordinates the current period type uses and -1 for the rest, which is the
  ''' layout Copy stores and the private Nacist filters on. For a period type not in the list, every
  ''' coordinate stays at the integer default 0.
  ''' </summary>
  Private Sub Add()
    Dim Den As Integer
    Dim mesic As Integer
    Dim Rok As Integer
    Dim kvartal As Integer
    Dim tyden As Integer

    Select Case iObdobi
      Case Periody.Enums.Perioda.Den
        Den = iDen
        mesic = iMesic
        kvartal = -1
        rok = iRok
        tyden = -1
      Case Periody.Enums.Perioda.Mesic
        Den = -1
        mesic = iMesic
        kvartal = -1
        rok = iRok
        tyden = -1
      Case Periody.Enums.Perioda.Ctvrtleti
        Den = -1
        mesic = -1
        kvartal = iKvartal
        rok = iRok
        tyden = -1
      Case Periody.Enums.Perioda.Rok
        Den = -1
        mesic = -1
        kvartal = -1
        rok = iRok
        tyden = -1
      Case Periody.Enums.Perioda.Tyden
        Den = -1
        mesic = -1
        kvartal = -1
        rok = iRok
        tyden = iTyden
    End Select


    ' A fresh ID from Database.NewID is passed together with True, while Edit passes an existing
    ' ID with False. The grid reloads only when the dialog returns OK.
    Dim F As New Add_KurzPlatny(Database.NewID("GLOBAL_KurzyMen_Platne"), True, iObdobi, Den, mesic, kvartal, rok, tyden)
    If F.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If
  End Sub

  Private Sub Edit()
    ' Only the first selected row is edited, identified by its ID. The coordinates go as -1 and
    ' only the period type is passed. With no selection, reading Rows(0) throws, which the toolbar
    ' avoids because Set_Tlacitka disables the button.
    Dim F As New Add_KurzPlatny(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False, iObdobi, -1, -1, -1, -1, -1)
    If F.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If

  End Sub

  Private Sub Delete()
    ' Any answer other than Yes jumps to ExitSub and skips the whole deletion.
    If MsgBox(Translator.LocalizedStringByKey("<LS:669#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then GoTo ExitSub
    Dim CMD As New SqlClient.SqlCommand
    Dim i As Integer
    Try


      ' Each selected row is deleted by its ID with its own parameterised command, and the
      ' connection is attached and closed per row. Each DELETE runs on its own, so rows deleted
      ' before a failing one stay deleted, and the failure skips the reload.
      For i = 0 To Grd.Selected.Rows.Count - 1
        CMD.CommandText = "DELETE FROM GLOBAL_KurzyMen_Platne WHERE ID=@ID"
        CMD.Parameters.Clear()
        CMD.Parameters.AddWithValue("@ID", Grd.Selected.Rows(i).Cells("ID").Value)
        CMD.Connection = Database.Connection
        CMD.ExecuteNonQuery()
        Database.Close(CMD)
      Next
      ' Reloading once after the loop, rather than per row, keeps Grd.Selected.Rows unchanged
      ' while the loop indexes into it.
      Nacist()


    Catch ex As Exception
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If

    Finally
      ' Runs after success or error alike; the command may already have been closed inside the
      ' loop.
      Database.Close(CMD)
    End Try
ExitSub:
  End Sub

  Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    ' Dispatches on the tool key; a key without statements, such as UseLastFinishedPeriod, or one
    ' not listed, does nothing.
    Select Case e.Tool.Key
      Case "Add" : Add()
      Case "Edit" : Edit()
      Case "Delete" : Delete()
      Case "mn_Refresh" : Nacist()
      Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)

      ' The order matters: NavrhnoutCNB fills Kurz first, and NavrhnoutObchodni then derives
      ' Kurz_Obchodni from it. If NavrhnoutCNB finds no source date it only shows a message, and
      ' the trade rates of the existing rows are still recomputed. NavrhnoutCNB also reloads on
      ' success, so the grid loads twice on that path.
      Case "Navrh" : If MsgBox(Translator.LocalizedStringByKey("<LS:670#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        NavrhnoutCNB()
        NavrhnoutObchodni()
        Nacist()
      Case "UseLastFinishedPeriod"

      ' Recomputes the trade rates of the current period without copying any new rates.
      Case "NavrhnoutObchodni" : If MsgBox(Translator.LocalizedStringByKey("<LS:671#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        NavrhnoutObchodni()
        Nacist()

    End Select
  End Sub
  ''' <summary>
  ''' Finds the earliest Datum in GLOBAL_KurzyMen inside the current period and copies that day's
  ''' rates into the period through Copy. Quarters are expanded into month ranges, so Q2 covers
  ''' months 4 to 6. A week is turned into a single date by GetWOY_WeekToDate, and only that exact
  ''' day is searched.
  ''' </summary>
  Private Sub NavrhnoutCNB()
    Dim Den As Integer = iDen
    Dim Mesic As Integer
    Dim Rok As Integer
    Dim Kvartal As Periody.Enums.Ctvrtleti
    Dim Tyden As Integer = iTyden

    Mesic = iMesic
    Kvartal = iKvartal
    Rok = iRok

    Dim SQL As New SqlClient.SqlCommand
    Dim DR As SqlClient.SqlDataReader
    Try
      Select Case iObdobi
        Case Periody.Enums.Perioda.Den
          SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where Day(Datum)=" & iDen & " AND month(Datum)=" & iMesic & " AND Year(Datum)=" & iRok
        Case Periody.Enums.Perioda.Mesic
          SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)=" & iMesic & " AND Year(Datum)=" & iRok
        Case Periody.Enums.Perioda.Ctvrtleti
          Select Case iKvartal
            Case Periody.Enums.Ctvrtleti.Q1
              SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=1 AND month(Datum)<=3 AND Year(Datum)=" & iRok
            Case Periody.Enums.Ctvrtleti.Q2
              SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=4 AND month(Datum)<=6 AND Year(Datum)=" & iRok
            Case Periody.Enums.Ctvrtleti.Q3
              SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=7 AND month(Datum)<=9 AND Year(Datum)=" & iRok
            Case Periody.Enums.Ctvrtleti.Q4
              SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=10 AND month(Datum)<=12 AND Year(Datum)=" & iRok


          End Select
        Case Periody.Enums.Perioda.Rok
          SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where Year(Datum)=" & iRok
        Case Periody.Enums.Perioda.Tyden
          Dim DTM As Date
          DTM = NETCore.WorldRegions.ExchangeRates.GetWOY_WeekToDate(iTyden, iRok)
          SQL.CommandText = "SELECT Min(Datum) as Datum  FROM GLOBAL_KurzyMen where Day(Datum)=" & DTM.Day & " AND month(Datum)=" & DTM.Month & " AND Year(Datum)=" & DTM.Year

      End Select

      SQL.Connection = Database.Connection
      DR = SQL.ExecuteReader

      ' MIN over no rows still returns one row with a null Datum, so DR.Read alone does not prove
      ' a date was found; the IsDateTime check decides whether Copy runs.
      If DR.Read Then
        If Core.DateTime.mdDateTime.IsDateTime(DR("Datum") & "") Then
          Copy(CDate(DR("Datum")), iObdobi)

          Nacist()
        Else
          MsgBox(Translator.LocalizedStringByKey("<LS:672#>"), MsgBoxStyle.Information)
          ' Exit Sub inside the Try still runs the Finally block, which closes the reader and the
          ' command.
          Exit Sub
        End If
      Else
        MsgBox(Translator.LocalizedStringByKey("<LS:672#>"), MsgBoxStyle.Information)
      End If
    Catch ex As Exception
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If

    Finally
      Database.Close(DR, SQL)
    End Try

  End Sub

  ''' <summary>
  ''' Sets each row's trade rate to Kurz divided by the currency's Koef_Prodej. Through the LEFT
  ''' JOIN and isnull, a currency without a coefficient row, or with a null coefficient, divides by
  ''' 1.0, so its trade rate equals Kurz. Kurz 25 with Koef_Prodej 1.02 gives 24.5098039, shown as
  ''' 24.509804. Only rows of the current period type and coordinates are touched. There is no error
  ''' handler, so a database error reaches the caller.
  ''' </summary>
  Private Sub NavrhnoutObchodni()
    Dim R As New ADODB.Recordset

    Select Case iObdobi


      Case Periody.Enums.Perioda.Den
        ' The UPDATE runs through Recordset.Open with a dynamic cursor (2), optimistic locking (3)
        ' and an unknown command type (-1). No rows come back, and the recordset is only released
        ' afterwards.
        R.Open("UPDATE GLOBAL_KurzyMen_Platne SET Kurz_Obchodni=Kurz / isnull(Koef_Prodej,1.0)" & _
              " FROM GLOBAL_KurzyMen_Platne LEFT JOIN GLOBAL_KurzyMen_Koeficienty ON GLOBAL_KurzyMen_Platne.ID_Mena=GLOBAL_KurzyMen_Koeficienty.ID_Mena WHERE  " & _
              "ID_TypObdobi=" & iObdobi & " AND" & _
              "        R=" & iRok & " AND" & _
              "        M=" & iMesic & " AND" & _
              "        D=" & iDen, CurrentConnection.mdCurrent.ADO, 2, 3, -1)


      Case Periody.Enums.Perioda.Mesic

        R.Open("UPDATE GLOBAL_KurzyMen_Platne SET Kurz_Obchodni=Kurz / isnull(Koef_Prodej,1.0)" & _
              " FROM GLOBAL_KurzyMen_Platne LEFT JOIN GLOBAL_KurzyMen_Koeficienty ON GLOBAL_KurzyMen_Platne.ID_Mena=GLOBAL_KurzyMen_Koeficienty.ID_Mena WHERE  " & _
              "ID_TypObdobi=" & iObdobi & " AND" & _
              "        R=" & iRok & " AND" & _
              "        M=" & iMesic, CurrentConnection.mdCurrent.ADO, 2, 3, -1)

      Case Periody.Enums.Perioda.Ctvrtleti
        R.Open("UPDATE GLOBAL_KurzyMen_Platne SET Kurz_Obchodni=Kurz / isnull(Koef_Prodej,1.0)" & _
              " FROM GLOBAL_KurzyMen_Platne LEFT JOIN GLOBAL_KurzyMen_Koeficienty ON GLOBAL_KurzyMen_Platne.ID_Mena=GLOBAL_KurzyMen_Koeficienty.ID_Mena WHERE  " & _
              "ID_TypObdobi=" & iObdobi & " AND" & _
              "        R=" & iRok & " AND" & _
              "        Q=" & iKvartal, CurrentConnection.mdCurrent.ADO, 2, 3, -1)

      Case Periody.Enums.Perioda.Rok
        R.Open("UPDATE GLOBAL_KurzyMen_Platne SET Kurz_Obchodni=Kurz / isnull(Koef_Prodej,1.0)" & _
              " FROM GLOBAL_KurzyMen_Platne LEFT JOIN GLOBAL_KurzyMen_Koeficienty ON GLOBAL_KurzyMen_Platne.ID_Mena=GLOBAL_KurzyMen_Koeficienty.ID_Mena WHERE  " & _
              "ID_TypObdobi=" & iObdobi & " AND" & _
              "        R=" & iRok, CurrentConnection.mdCurrent.ADO, 2, 3, -1)

      Case Periody.Enums.Perioda.Tyden
        R.Open("UPDATE GLOBAL_KurzyMen_Platne SET Kurz_Obchodni=Kurz / isnull(Koef_Prodej,1.0)" & _
              " FROM GLOBAL_KurzyMen_Platne LEFT JOIN GLOBAL_KurzyMen_Koeficienty ON GLOBAL_KurzyMen_Platne.ID_Mena=GLOBAL_KurzyMen_Koeficienty.ID_Mena WHERE  " & _
              "ID_TypObdobi=" & iObdobi & " AND" & _
              "        R=" & iRok & " AND" & _
              "        W=" & iTyden, CurrentConnection.mdCurrent.ADO, 2, 3, -1)

    End Select
    R = Nothing

  End Sub


  ''' <summary>
  ''' For every GLOBAL_KurzyMen row dated exactly on Datum, upserts a row in GLOBAL_KurzyMen_Platne
  ''' for the same currency in the period containing Datum. An existing row keeps its ID and
  ''' Kurz_Obchodni and gets new Kurz, Kurz_Mnozstvi and origin fields. A missing row is created
  ''' with -1 in every coordinate its period type does not use. If the source holds two rows for one
  ''' currency on that day, the second overwrites what the first wrote.
  ''' </summary>
  Private Sub Copy(ByVal Datum As Date, ByVal Obdobi As Periody.Enums.Perioda)
    Dim RNov As New ADODB.Recordset
    Dim RMaxBL As New ADODB.Recordset
    ' Both recordsets use a dynamic cursor and optimistic locking so that fields can be assigned
    ' and written back with Update.
    RMaxBL.Open("SELECT * FROM GLOBAL_KurzyMen where Day(Datum)=" & Datum.Day & " AND Month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year, CurrentConnection.mdCurrent.ADO, 2, 3, -1)
    Do Until RMaxBL.EOF


      Select Case Obdobi
        Case Periody.Enums.Perioda.Den
          ' The lookup key is the exact day, the period type and the currency, so this method
          ' keeps at most one row per currency in a day view.
          RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where D=" & Datum.Day & " AND M=" & Datum.Month & " AND R=" & Datum.Year & " AND ID_TypObdobi=" & Obdobi & " AND ID_Mena=" & Val(RMaxBL.Fields("ID_Mena").Value & ""), CurrentConnection.mdCurrent.ADO, 2, 3, -1)

          If RNov.EOF Then
            RNov.Close()



            ' A new ID is requested from Database.NewID and that row is then opened. Fields are
            ' written only if the row exists; otherwise this currency is skipped without an error.
            RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID=" & Database.NewID("GLOBAL_KurzyMen_Platne"), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
            If RNov.EOF = False Then
              RNov.Fields("ID_Mena").Value = Val(RMaxBL.Fields("ID_Mena").Value & "")
              RNov.Fields("ID_TypObdobi").Value = Obdobi

              RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

              RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

              ' Day rows store R, M and D from Datum and -1 in Q, T and W, the layout the private
              ' Nacist filters on.
              RNov.Fields("Q").Value = -1
              RNov.Fields("R").Value = Datum.Year
              RNov.Fields("M").Value = Datum.Month
              RNov.Fields("D").Value = Datum.Day
              RNov.Fields("T").Value = -1
              RNov.Fields("W").Value = -1
              RNov.Fields("Vznik_Zpusob").Value = 1
              RNov.Fields("Vznik_Datum").Value = Datum
              RNov.Update()
            End If
          Else
            ' An existing row gets only its rate, quantity and origin overwritten. Vznik_Zpusob 1
            ' makes the grid show the copied-from label with Vznik_Datum.
            RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

            RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

            RNov.Fields("Vznik_Zpusob").Value = 1
            RNov.Fields("Vznik_Datum").Value = Datum
            RNov.Update()
          End If
          RNov.Close()

        Case Periody.Enums.Perioda.Mesic

          ' Month rows keep D at -1, so this lookup ignores the day of Datum.
          RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where M=" & Datum.Month & " AND R=" & Datum.Year & " AND ID_TypObdobi=" & Obdobi & " AND ID_Mena=" & Val(RMaxBL.Fields("ID_Mena").Value & ""), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
          If RNov.EOF Then
            RNov.Close()
            RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID=" & Database.NewID("GLOBAL_KurzyMen_Platne"), CurrentConnection.mdCurrent.ADO, 2, 3, -1)

            If RNov.EOF = False Then
              RNov.Fields("ID_Mena").Value = Val(RMaxBL.Fields("ID_Mena").Value & "")
              RNov.Fields("ID_TypObdobi").Value = Obdobi

              RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

              RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

              RNov.Fields("Q").Value = -1
              RNov.Fields("R").Value = Datum.Year
              RNov.Fields("M").Value = Datum.Month
              RNov.Fields("D").Value = -1
              RNov.Fields("T").Value = -1
              RNov.Fields("W").Value = -1
              RNov.Fields("Vznik_Zpusob").Value = 1
              RNov.Fields("Vznik_Datum").Value = Datum
              RNov.Update()
            End If
          Else
            RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

            RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

            RNov.Fields("Vznik_Zpusob").Value = 1
            RNov.Fields("Vznik_Datum").Value = Datum
            RNov.Update()
          End If
          RNov.Close()


        Case Periody.Enums.Perioda.Ctvrtleti

          ' The lookup keys on iKvartal, while a new row stores
          ' Periody.UI.MesicToCtvrtleti(Datum.Month). The two must agree for a later run to find
          ' the row again, which is why Datum has to lie in the selected quarter.
          RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where Q=" & iKvartal & " AND R=" & Datum.Year & " AND ID_TypObdobi=" & Obdobi & " AND ID_Mena=" & Val(RMaxBL.Fields("ID_Mena").Value & ""), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
          If RNov.EOF Then
            RNov.Close()
            RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID=" & Database.NewID("GLOBAL_KurzyMen_Platne"), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
            If RNov.EOF = False Then
              RNov.Fields("ID_Mena").Value = Val(RMaxBL.Fields("ID_Mena").Value & "")
              RNov.Fields("ID_TypObdobi").Value = Obdobi

              RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

              RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

              RNov.Fields("Q").Value = Periody.UI.MesicToCtvrtleti(Datum.Month)
              RNov.Fields("R").Value = Datum.Year
              RNov.Fields("M").Value = -1
              RNov.Fields("D").Value = -1
              RNov.Fields("T").Value = -1
              RNov.Fields("W").Value = -1
              RNov.Fields("Vznik_Zpusob").Value = 1
              RNov.Fields("Vznik_Datum").Value = Datum
              RNov.Update()
            End If
          Else
            RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

            RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")


            RNov.Fields("Vznik_Zpusob").Value = 1
            RNov.Fields("Vznik_Datum").Value = Datum
            RNov.Update()
          End If
          RNov.Close()

        Case Periody.Enums.Perioda.Rok
          ' A year row is matched by R, period type and currency only.
          RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where " & " R=" & Datum.Year & " AND ID_TypObdobi=" & Obdobi & " AND ID_Mena=" & Val(RMaxBL.Fields("ID_Mena").Value & ""), CurrentConnection.mdCurrent.ADO, 2, 3, -1)

          If RNov.EOF Then
            RNov.Close()
            RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID=" & Database.NewID("GLOBAL_KurzyMen_Platne"), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
            If RNov.EOF = False Then
              RNov.Fields("ID_Mena").Value = Val(RMaxBL.Fields("ID_Mena").Value & "")
              RNov.Fields("ID_TypObdobi").Value = Obdobi

              RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

              RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

              RNov.Fields("Q").Value = -1
              RNov.Fields("R").Value = Datum.Year
              RNov.Fields("M").Value = -1
              RNov.Fields("D").Value = -1
              RNov.Fields("T").Value = -1
              RNov.Fields("W").Value = -1
              RNov.Fields("Vznik_Zpusob").Value = 1
              RNov.Fields("Vznik_Datum").Value = Datum
              RNov.Update()
            End If
          Else
            RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

            RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")


            RNov.Fields("Vznik_Zpusob").Value = 1
            RNov.Fields("Vznik_Datum").Value = Datum
            RNov.Update()
          End If
          RNov.Close()

        Case Periody.Enums.Perioda.Tyden
          ' The lookup keys on iTyden, while a new row stores GetWOY_WeekNumber(Datum). A later
          ' run finds that row again only if the stored number equals iTyden.
          RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where W=" & iTyden & " AND R=" & Datum.Year & " AND ID_TypObdobi=" & Obdobi & " AND ID_Mena=" & Val(RMaxBL.Fields("ID_Mena").Value & ""), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
          If RNov.EOF Then
            RNov.Close()
            RNov.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID=" & Database.NewID("GLOBAL_KurzyMen_Platne"), CurrentConnection.mdCurrent.ADO, 2, 3, -1)
            If RNov.EOF = False Then
              RNov.Fields("ID_Mena").Value = Val(RMaxBL.Fields("ID_Mena").Value & "")
              RNov.Fields("ID_TypObdobi").Value = Obdobi

              RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

              RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

              RNov.Fields("Q").Value = -1
              RNov.Fields("R").Value = Datum.Year
              RNov.Fields("M").Value = -1
              RNov.Fields("D").Value = -1
              RNov.Fields("T").Value = -1
              RNov.Fields("W").Value = NETCore.WorldRegions.ExchangeRates.GetWOY_WeekNumber(Datum)
              RNov.Fields("Vznik_Zpusob").Value = 1
              RNov.Fields("Vznik_Datum").Value = Datum
              RNov.Update()
            End If
          Else
            RNov.Fields("Kurz").Value = Database.cSysnum(RMaxBL.Fields("Kurz").Value & "")

            RNov.Fields("Kurz_Mnozstvi").Value = Database.cSysnum(RMaxBL.Fields("Kurz_Mnozstvi").Value & "")

            RNov.Fields("Vznik_Zpusob").Value = 1
            RNov.Fields("Vznik_Datum").Value = Datum
            RNov.Update()
          End If
          RNov.Close()

      End Select


      ' The cursor advances after the Select Case, so a period type outside the listed cases still
      ' walks every source row without writing anything.
      RMaxBL.MoveNext()
    Loop
    RMaxBL.Close()
    RMaxBL = Nothing
  End Sub


  Private Sub AxFindBar1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub
End Class
