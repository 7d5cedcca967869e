' Tests of the Infragistics stand-in's grid side (stubs/Infragistics): UltraGrid bound to a table,
' its rows, active row and cells; the Excel export (read back with NPOI); the layout file.
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Xunit

Namespace Tests

    ''' <summary>
    ''' Checks the grid side of the Infragistics-style controls against what a real WinForms program
    ''' needs: a bound grid raises InitializeLayout and InitializeRow, keeps its rows in the
    ''' DataGridView it is built on, and writes cell edits back to the table. Further tests cover
    ''' batched refills, layout settings reaching the shown columns, child bands shown as nested
    ''' views, Excel export read back with NPOI, and a layout saved to XML and loaded into a second
    ''' grid. The last tests cover the calendar, chart, explorer bar, list view and tree. MakeTable
    ''' and MakeGrid are shared helpers, and each test builds and disposes its own form and data.
    ''' </summary>
    Public Class InfragisticsGridTests

        ''' <summary>
        ''' Builds a fresh three-row table on each call (IDs 10, 20, 30), so one test's edits never
        ''' reach another; AcceptChanges marks the rows Unchanged, as loaded data would be.
        ''' </summary>
        Private Shared Function MakeTable() As DataTable
            Dim t As New DataTable("TABLE1")
            t.Columns.Add("ID", GetType(Integer))
            t.Columns.Add("Name", GetType(String))
            t.Columns.Add("Amount", GetType(Decimal))
            t.Rows.Add(10, "Alfa", 1.5D)
            t.Rows.Add(20, "Beta", 2.25D)
            t.Rows.Add(30, "Gama", 3D)
            t.AcceptChanges()
            Return t
        End Function

        ''' <summary>A grid on a form that has a handle, as in the program.</summary>
        Private Shared Function MakeGrid(ByVal form As Form) As UltraGrid
            ' Docked to fill so the grid takes the form's whole client area and its rows have room
            ' to be laid out.
            Dim g As New UltraGrid()
            g.Dock = DockStyle.Fill
            form.Controls.Add(g)
            form.CreateControl()
            ' Reading Handle forces the form's window to be created, so binding happens on a live
            ' control; the variable itself is never read.
            Dim h As IntPtr = form.Handle
            Return g
        End Function

        ''' <summary>
        ''' The handlers are attached before SetDataBinding so they count the events raised by the
        ''' binding itself.
        ''' </summary>
        <Fact>
        Public Sub BoundGridShowsRowsAndActiveRowGivesTheChosenValue()
            Using f As New Form()
                Dim g As UltraGrid = MakeGrid(f)
                Dim layouts As Integer = 0
                Dim inits As Integer = 0
                AddHandler g.InitializeLayout, Sub(s, e) layouts += 1
                AddHandler g.InitializeRow, Sub(s, e) inits += 1
                Dim t As DataTable = MakeTable()
                g.SetDataBinding(t, "")

                ' One band gives one InitializeLayout, and the three table rows give three
                ' InitializeRow calls.
                Assert.Equal(1, layouts)
                Assert.Equal(3, inits)
                Assert.Equal(3, g.Rows.Count)
                ' The rows are on screen: the DataGridView underneath holds them.
                Assert.Equal(3, DirectCast(g, DataGridView).Rows.Count)
                ' No caption was set, so the header shows the column key.
                Assert.Equal("Name", g.DisplayLayout.Bands(0).Columns("Name").Header.Caption)

                ' Rows(1) is the second row, ID 20, because bound rows keep the table's order.
                g.Rows(1).Activate()
                Assert.Equal(20, CInt(g.ActiveRow.Cells("ID").Value))
                ' Selection is separate from activation: row 2 is added to Selected.Rows while row
                ' 1 stays active, and Cast is needed before Contains on the collection.
                g.Rows(2).Selected = True
                Assert.Contains(g.Rows(2), g.Selected.Rows.Cast(Of UltraGridRow)())

                ' A cell written through the grid lands in the bound table.
                g.ActiveRow.Cells("Name").Value = "Beta 2"
                ' The active row is still index 1, so the edit must show in the table's second
                ' row.
                Assert.Equal("Beta 2", t.Rows(1)("Name"))
            End Using
        End Sub

        ''' <summary>
        ''' Binding is done before the InitializeRow handler is added, so only rows made by the
        ''' refill are recorded.
        ''' </summary>
        <Fact>
        Public Sub TableRefilledInsideBeginUpdateIsShownAfterEndUpdate()
            Using f As New Form()
                Dim g As UltraGrid = MakeGrid(f)
                Dim t As DataTable = MakeTable()
                g.SetDataBinding(t, "")
                Dim inits As New List(Of Integer)
                AddHandler g.InitializeRow, Sub(s, e) inits.Add(CInt(e.Row.Cells("ID").Value))
                ' Between BeginUpdate and EndUpdate the table is cleared and refilled; the asserts
                ' check that after EndUpdate the grid and its DataGridView show only the new rows.
                g.BeginUpdate()
                t.Clear()
                For i As Integer = 1 To 5
                    ' IDs run 101 to 105, and the Decimal column gets the loop number.
                    t.Rows.Add(100 + i, "R" & i, i)
                Next
                g.EndUpdate()
                Assert.Equal(5, g.Rows.Count)
                Assert.Equal(5, DirectCast(g, DataGridView).Rows.Count)
                ' InitializeRow ran once for each new row in table order, and not for the three
                ' cleared rows.
                Assert.Equal(New Integer() {101, 102, 103, 104, 105}, inits.ToArray())
                ' Rows(3) is the fourth refilled row: 100 + 4 = 104.
                Assert.Equal(104, CInt(g.Rows(3).Cells("ID").Value))
            End Using
        End Sub

        <Fact>
        Public Sub ColumnSettingsReachTheShownColumnsAndCellText()
            Using f As New Form()
                ' Bound before the form is shown: the columns the DataGridView makes again on
                ' showing keep the layout's settings.
                Dim g As New UltraGrid()
                f.Controls.Add(g)
                ' These settings are made in InitializeLayout, which runs when DataSource is set
                ' below, before the form and its columns are shown.
                AddHandler g.InitializeLayout, Sub(s, e)
                                                   e.Layout.Bands(0).Columns("ID").Hidden = True
                                                   e.Layout.Bands(0).Columns("Amount").Header.Caption = "Částka"
                                                   e.Layout.Bands(0).Columns("Amount").Format = "0.00"
                                               End Sub
                g.DataSource = MakeTable()
                ' Show plus DoEvents creates the handle and processes pending messages, so the
                ' DataGridView builds its columns as on screen.
                f.Show()
                Application.DoEvents()
                Dim dgv As DataGridView = g
                Assert.False(dgv.Columns("ID").Visible)
                Assert.Equal("Částka", dgv.Columns("Amount").HeaderText)
                ' The expected text uses the same "0.00" pattern, so the check holds whatever
                ' decimal separator the culture uses.
                Assert.Equal((2.25D).ToString("0.00"), g.Rows(1).Cells("Amount").Text)
            End Using
        End Sub

        <Fact>
        Public Sub ChildBandRowsShowUnderTheirExpandedParentAndActAsTheGridsRows()
            Using f As New Form()
                Dim g As UltraGrid = MakeGrid(f)
                ' As the project matrix: templates, one child table and relation per template.
                Dim ds As New DataSet()
                ' The parent table; each child table is linked to it by IDGroup.
                Dim t As DataTable = ds.Tables.Add("Groups")
                t.Columns.Add("IDGroup", GetType(Integer))
                t.Columns.Add("Name", GetType(String))
                t.Rows.Add(1, "Šablona A")
                t.Rows.Add(2, "Šablona B")
                For Each id As Integer In New Integer() {1, 2}
                    Dim c As DataTable = ds.Tables.Add("Items_" & id)
                    c.Columns.Add("IDGroup", GetType(Integer))
                    c.Columns.Add("IDProject", GetType(Integer))
                    c.Columns.Add("ProjectName", GetType(String))
                    ' Project IDs are id*10+1 and id*10+2, so template 2 gets 21 and 22, named P2a
                    ' and P2b.
                    c.Rows.Add(id, id * 10 + 1, "P" & id & "a")
                    c.Rows.Add(id, id * 10 + 2, "P" & id & "b")
                    ' Relation names become band keys; the layout handler uses "List_1" and the
                    ' test later reaches "List_2" through ChildBands.
                    ds.Relations.Add("List_" & id, t.Columns("IDGroup"), c.Columns("IDGroup"))
                Next
                Dim inits As New List(Of String)
                AddHandler g.InitializeRow, Sub(s, e) If e.Row.Band.Index > 0 Then inits.Add(CStr(e.Row.Cells("ProjectName").Value))
                ' Only the first child band's IDGroup is hidden, so the check below applies to the
                ' first view alone.
                AddHandler g.InitializeLayout, Sub(s, e) e.Layout.Bands("List_1").Columns("IDGroup").Hidden = True
                g.DataSource = ds
                ' Three bands: the parent band plus one per relation.
                Assert.Equal(3, g.DisplayLayout.Bands.Count)
                ' Parent rows start collapsed; ExpandAll on each one is what creates the nested
                ' child views.
                For Each r As UltraGridRow In g.DisplayLayout.Rows
                    r.ExpandAll()
                Next
                f.Show()
                Application.DoEvents()

                ' Each template row holds one view with its own projects, under the template's cells.
                Dim views = DirectCast(g, DataGridView).Controls.OfType(Of DataGridView)().Where(Function(v) v.Visible).OrderBy(Function(v) v.Top).ToList()
                ' The nested views are DataGridView controls inside the grid; sorting by Top makes
                ' views(0) the first template's view.
                Assert.Equal(2, views.Count)
                ' The handler records only rows of bands above index 0, so the four project rows
                ' appear, first template's rows before the second's.
                Assert.Equal(New String() {"P1a", "P1b", "P2a", "P2b"}, inits.ToArray())
                Assert.Equal(2, views(0).Rows.Count)
                ' The hidden IDGroup column is left out of the nested view entirely, not just made
                ' invisible.
                Assert.False(views(0).Columns.Contains("IDGroup"))
                Assert.Equal("P1b", views(0).Rows(1).Cells("ProjectName").Value)
                Assert.Equal("P2a", views(1).Rows(0).Cells("ProjectName").Value)
                Dim rect As System.Drawing.Rectangle = DirectCast(g, DataGridView).GetRowDisplayRectangle(0, False)
                ' The first view must lie within the first parent row's rectangle, at least 10
                ' pixels below its top (under the template's cells), with one pixel of slack at
                ' the bottom.
                Assert.True(views(0).Top >= rect.Top + 10 AndAlso views(0).Bottom <= rect.Bottom + 1)

                ' A child row activated: ActiveRow, Selected.Rows, Band.Index and ParentRow give it.
                Dim child As UltraGridRow = g.Rows(1).ChildBands("List_2").Rows(1)
                ' Rows(1) is the second template, and its second project has IDProject 22.
                child.Activate()
                Assert.Same(child, g.ActiveRow)
                Assert.Equal(22, CInt(g.ActiveRow.Cells("IDProject").Value))
                Assert.Equal(1, g.Selected.Rows.Count)
                ' Band.Index 2 is the List_2 band, the third in the collection.
                Assert.Equal(2, g.Selected.Rows(0).Band.Index)
                Assert.Equal("Šablona B", g.Selected.Rows(0).ParentRow.Cells("Name").Value)
                ' Activating the child row also selects the matching row in its nested view.
                Assert.True(views(1).Rows(1).Selected)

                ' A double click on the child's view is the grid's DoubleClickRow with the child row.
                Dim clicked As UltraGridRow = Nothing
                AddHandler g.DoubleClickRow, Sub(s, e) clicked = e.Row
                ' OnCellDoubleClick is protected, so it is called through reflection on the first
                ' view with cell (0, 0), as a real double click on that cell would be.
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(views(0), New Object() {New DataGridViewCellEventArgs(0, 0)})
                ' Row 0 of the first view is project P1a, so the grid's event must carry that
                ' child row.
                Assert.Equal("P1a", clicked.Cells("ProjectName").Value)

                ' Collapsing the row takes its view away.
                g.Rows(0).Expanded = False
                ' The Visible filter is dropped here: after collapsing, the first view must be
                ' gone from the grid's controls, not only hidden.
                Dim left = DirectCast(g, DataGridView).Controls.OfType(Of DataGridView)().ToList()
                Assert.Equal(1, left.Count)
                Assert.Equal("P2a", left(0).Rows(0).Cells("ProjectName").Value)
            End Using
        End Sub

        <Fact>
        Public Sub ExcelExportWritesTheVisibleColumnsAndRows()
            ' A GUID file name in the temp folder keeps repeated or parallel runs apart, and the
            ' Finally block deletes the file even when an assert fails.
            Dim file As String = Path.Combine(Path.GetTempPath(), "igb_export_" & Guid.NewGuid().ToString("N") & ".xlsx")
            Try
                Using f As New Form()
                    Dim g As UltraGrid = MakeGrid(f)
                    g.SetDataBinding(MakeTable(), "")
                    ' The column is hidden and the caption changed after binding, so the export
                    ' must read the current layout.
                    g.DisplayLayout.Bands(0).Columns("Amount").Hidden = True
                    g.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Název"
                    Using exp As New UltraGridExcelExporter()
                        Dim exported As Integer = 0
                        ' RowExporting is raised once for each data row exported, which makes
                        ' three for the three table rows.
                        AddHandler exp.RowExporting, Sub(s, e) exported += 1
                        exp.Export(g, file, Infragistics.Documents.Excel.WorkbookFormat.Excel2007)
                        Assert.Equal(3, exported)
                    End Using
                End Using

                ' The file is read back with NPOI's XSSF reader, so the check does not depend on
                ' the exporter's own code.
                Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
                    Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook(fs)
                    Dim sh As NPOI.SS.UserModel.ISheet = wb.GetSheetAt(0)
                    ' Row 0 holds the header captions, not the keys. Cell 2 is missing because
                    ' Amount is hidden.
                    Assert.Equal("ID", sh.GetRow(0).GetCell(0).StringCellValue)
                    Assert.Equal("Název", sh.GetRow(0).GetCell(1).StringCellValue)
                    Assert.Null(sh.GetRow(0).GetCell(2))
                    ' LastRowNum is zero-based: the header at 0 plus three data rows ends at 3.
                    Assert.Equal(3, sh.LastRowNum)
                    ' Row 2 is the second data row, ID 20, written as a number and read back as
                    ' 20.0.
                    Assert.Equal(20.0, sh.GetRow(2).GetCell(0).NumericCellValue)
                    Assert.Equal("Gama", sh.GetRow(3).GetCell(1).StringCellValue)
                End Using
            Finally
                If IO.File.Exists(file) Then IO.File.Delete(file)
            End Try
        End Sub

        <Fact>
        Public Sub ExcelExportAsXlsSkipsRowsFilteredOut()
            Dim file As String = Path.Combine(Path.GetTempPath(), "igb_export_" & Guid.NewGuid().ToString("N") & ".xls")
            Try
                Using f As New Form()
                    Dim g As UltraGrid = MakeGrid(f)
                    g.SetDataBinding(MakeTable(), "")
                    ' Only "Gama" starts with "G", so one row stays filtered in.
                    g.DisplayLayout.Bands(0).ColumnFilters("Name").FilterConditions.Add(FilterComparisionOperator.StartsWith, "G")
                    Assert.Equal(1, g.Rows.FilteredInRowCount)
                    Using exp As New UltraGridExcelExporter()
                        ' Excel97To2003 writes the binary .xls format, which is why NPOI's HSSF
                        ' reader opens it below.
                        exp.Export(g, file, Infragistics.Documents.Excel.WorkbookFormat.Excel97To2003)
                    End Using
                End Using
                Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
                    Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook(fs)
                    Dim sh As NPOI.SS.UserModel.ISheet = wb.GetSheetAt(0)
                    ' LastRowNum 1 means the header plus the single filtered-in row; filtered-out
                    ' rows are not written.
                    Assert.Equal(1, sh.LastRowNum)
                    Assert.Equal("Gama", sh.GetRow(1).GetCell(1).StringCellValue)
                End Using
            Finally
                If IO.File.Exists(file) Then IO.File.Delete(file)
            End Try
        End Sub

        <Fact>
        Public Sub LayoutFileKeepsOrderWidthAndHiddenAndRefusesOtherXml()
            ' The stream outlives the first form, so a layout saved from one grid is loaded into a
            ' second, freshly bound grid.
            Dim ms As New MemoryStream()
            Using f As New Form()
                Dim g As UltraGrid = MakeGrid(f)
                g.SetDataBinding(MakeTable(), "")
                ' Three kinds of setting are saved: width, hidden and visible position.
                g.DisplayLayout.Bands(0).Columns("Name").Width = 177
                g.DisplayLayout.Bands(0).Columns("ID").Hidden = True
                g.DisplayLayout.Bands(0).Columns("Amount").Header.VisiblePosition = 0
                g.DisplayLayout.SaveAsXml(ms, PropertyCategories.All)
            End Using
            ' SaveAsXml leaves the stream at its end; without rewinding, LoadFromXml would have
            ' nothing to read.
            ms.Position = 0
            Using f As New Form()
                Dim g As UltraGrid = MakeGrid(f)
                g.SetDataBinding(MakeTable(), "")
                ' Loaded after binding, so the saved settings apply to columns that already exist.
                g.DisplayLayout.LoadFromXml(ms, PropertyCategories.All)
                Dim dgv As DataGridView = g
                Assert.Equal(177, dgv.Columns("Name").Width)
                Assert.False(dgv.Columns("ID").Visible)
                ' VisiblePosition 0 comes back as the DataGridView's DisplayIndex 0.
                Assert.Equal(0, dgv.Columns("Amount").DisplayIndex)
                Dim other As New MemoryStream(Text.Encoding.UTF8.GetBytes("<Other/>"))
                ' XML without the layout's own root element is refused with InvalidDataException,
                ' not silently ignored.
                Assert.Throws(Of InvalidDataException)(Sub() g.DisplayLayout.LoadFromXml(other, PropertyCategories.All))
            End Using
        End Sub

        <Fact>
        Public Sub CalendarShowsTheTablesAppointmentsAndAsksBeforeRemoving()
            Dim t As New DataTable()
            t.Columns.Add("ID", GetType(String))
            t.Columns.Add("DateStart", GetType(Date))
            t.Columns.Add("DateFinish", GetType(Date))
            t.Columns.Add("EventName", GetType(String))
            t.Rows.Add("1_1", New Date(2026, 3, 2, 9, 0, 0), New Date(2026, 3, 2, 10, 0, 0), "Porada")
            t.Rows.Add("2_1", New Date(2026, 3, 3, 14, 0, 0), New Date(2026, 3, 3, 15, 0, 0), "Servis")
            Dim cal As New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo()
            ' The member names map table columns to each appointment's key, start, end and
            ' subject.
            With cal.DataBindingsForAppointments
                .DataKeyMember = "ID"
                .StartDateTimeMember = "DateStart"
                .EndDateTimeMember = "DateFinish"
                .SubjectMember = "EventName"
                .DataSource = t
            End With
            ' Each table row becomes one appointment.
            Assert.Equal(2, cal.Appointments.Count)
            ' GetDay returns only that day's appointments, here the one from the "2_1" row.
            Dim day As Infragistics.Win.UltraWinSchedule.Day = cal.GetDay(New Date(2026, 3, 3))
            Assert.Equal(1, day.Appointments.Count)
            Assert.Equal("Servis", day.Appointments(0).Subject)

            ' A handler that cancels keeps the appointment and its row.
            Dim refuse As Boolean = True
            Dim asked As New List(Of Object)
            ' The handler records the DataKey each time removal is asked and cancels while refuse
            ' is True.
            AddHandler cal.BeforeAppointmentRemoved, Sub(s, e)
                                                         asked.Add(e.Appointment.DataKey)
                                                         e.Cancel = refuse
                                                     End Sub
            ' A cancelled Remove returns False and leaves the table row in place.
            Assert.False(cal.Appointments.Remove(day.Appointments(0)))
            Assert.Equal(2, t.Rows.Count)
            refuse = False
            ' The day is fetched again before the second, allowed removal.
            Assert.True(cal.Appointments.Remove(cal.GetDay(New Date(2026, 3, 3)).Appointments(0)))
            ' The handler was asked twice about the same key: once refused, once allowed.
            Assert.Equal(New Object() {"2_1", "2_1"}, asked.ToArray())
            ' Select with CurrentRows counts only rows that are not deleted, so exactly one row
            ' remains.
            Assert.Equal(1, t.Select("", "", DataViewRowState.CurrentRows).Length)

            ' Moving an appointment writes the new period into its row.
            Dim a As Infragistics.Win.UltraWinSchedule.Appointment = cal.Appointments(0)
            ' MoveTo keeps the one-hour length: the start moves to 9:00 on the new day, and the
            ' row's finish becomes 10:00 on that day.
            a.MoveTo(New Date(2026, 3, 9, 9, 0, 0))
            Assert.Equal(New Date(2026, 3, 9, 10, 0, 0), CDate(t.Rows(0)("DateFinish")))
        End Sub

        <Fact>
        Public Sub ChartDrawsTheTablesValuesAsBars()
            Dim t As New DataTable()
            t.Columns.Add("Month", GetType(String))
            t.Columns.Add("Hours", GetType(Integer))
            t.Rows.Add("Jan", 10)
            ' Feb's value is 0, so only the Jan column should give a visible bar.
            t.Rows.Add("Feb", 0)
            Using ch As New Infragistics.Win.UltraWinChart.UltraChart()
                ch.Size = New Drawing.Size(300, 200)
                ch.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart
                ch.DataSource = t
                ch.DataBind()
                ' Pixels of exactly ColorBegin are counted as bar pixels.
                Dim barColor As Drawing.Color = ch.ColorModel.ColorBegin
                Using bmp As New Drawing.Bitmap(300, 200)
                    ' DrawToBitmap renders the chart without showing it on a form.
                    ch.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, 300, 200))
                    ' The Jan bar fills the left half of the plot; nothing of that colour on the right.
                    Dim left As Integer = 0, right As Integer = 0
                    For x As Integer = 0 To bmp.Width - 1
                        For y As Integer = 0 To bmp.Height - 1
                            If bmp.GetPixel(x, y).ToArgb() = barColor.ToArgb() Then
                                ' x below 175 counts as the Jan side; the rest must hold none of
                                ' the bar colour, since Feb's zero draws no bar.
                                If x < 175 Then left += 1 Else right += 1
                            End If
                        Next
                    Next
                    ' More than 1000 matching pixels (a 20 by 50 block already gives exactly 1000)
                    ' rules out a stray line; the message reports the count when it fails.
                    Assert.True(left > 1000, "bar pixels: " & left)
                    Assert.Equal(0, right)
                End Using
            End Using
        End Sub

        <Fact>
        Public Sub DesignerColumnsFollowTheDataOrderAndTheFirstColumnStaysInView()
            ' As 005's project list: designer band over an UltraDataSource, then (in the constructor,
            ' before the grid is made) a query with another column order; InitializeLayout hides
            ' Columns(0) and Columns(1), meant as ID and Dokonceno. The project name stays in view.
            Dim uds As New Infragistics.Win.UltraWinDataSource.UltraDataSource()
            Dim g As New UltraGrid()
            ' BeginInit and EndInit bracket the designer-style setup, as in designer code.
            g.BeginInit()
            Dim band As New UltraGridBand("Band 0", -1)
            Dim keys() As String = {"ID", "Project", "Popis", "Start", "Konec", "Trvani", "Hotovo", "Stav", "Partner"}
            For i As Integer = 0 To keys.Length - 1
                ' The data source and the designer band get the same nine keys, with visible
                ' positions in key order, so Project is 1 and Stav is 7.
                uds.Band.Columns.Add(keys(i), GetType(String))
                Dim c As New UltraGridColumn(keys(i))
                c.Header.VisiblePosition = i
                band.Columns.Add(c)
            Next
            band.Columns("ID").Hidden = True
            g.DisplayLayout.BandsSerializer.Add(band)
            ' ResizeAllColumns fits the columns into the 400-pixel form, so the grid should not
            ' need to scroll sideways.
            g.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            AddHandler g.InitializeLayout, Sub(s, e)
                                               ' Hidden by position, not key: with the later table,
                                               ' positions 0 and 1 are ID and Dokonceno.
                                               e.Layout.Bands(0).Columns(0).Hidden = True
                                               e.Layout.Bands(0).Columns(1).Hidden = True
                                           End Sub
            g.DataSource = uds
            g.Dock = DockStyle.Fill
            Using f As New Form() With {.Width = 400}
                f.Controls.Add(g)
                g.EndInit()
                Dim t As New DataTable("Table")
                ' The query's order differs from the designer band: Dokonceno is new, Stav moves
                ' to third and Hotovo to last.
                For Each k As String In {"ID", "Dokonceno", "Stav", "Project", "Popis", "Start", "Konec", "Trvani", "Partner", "Hotovo"}
                    t.Columns.Add(k, GetType(String))
                Next
                t.Rows.Add("1", "0", "", "Alfa", "", "", "", "0", "", "0")
                Dim ds As New DataSet()
                ds.Tables.Add(t)
                g.DataSource = ds
                f.CreateControl()
                ' Reading Handle forces the grid's window to be created, which is where binding
                ' again on handle creation would take place.
                Dim h As IntPtr = g.Handle

                ' Columns(1) follows the new data order, so the handler hid Dokonceno, not
                ' Project.
                Assert.Equal("Dokonceno", g.DisplayLayout.Bands(0).Columns(1).Key)
                Dim shown = DirectCast(g, DataGridView).Columns.Cast(Of DataGridViewColumn)().Where(Function(dc) dc.Visible).OrderBy(Function(dc) dc.DisplayIndex).Select(Function(dc) dc.Name)
                ' Project is the first shown column, ahead of Stav, which comes third in the data;
                ' the display order must therefore still follow the designer positions.
                Assert.Equal("Project", shown.First())
                ' Mono scrolled the grid sideways when it bound again on making the handle.
                Assert.Equal(0, DirectCast(g, DataGridView).HorizontalScrollingOffset)
            End Using
        End Sub

        <Fact>
        Public Sub ExplorerBarGroupGetsItsContainerHeight()
            ' As the 005 home page: a control-container group of ContainerHeight 210, built at EndInit.
            Dim bar As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
            Dim container As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
            container.Controls.Add(New Button() With {.Text = "Aktualizovat", .Dock = DockStyle.Bottom})
            bar.Controls.Add(container)
            ' The group is set up between BeginInit and EndInit, and the container is sized at
            ' EndInit.
            DirectCast(bar, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim g As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
            g.Container = container
            g.Settings.ContainerHeight = 210
            g.Text = "Moje úkoly"
            bar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {g})
            DirectCast(bar, System.ComponentModel.ISupportInitialize).EndInit()
            ' The container takes the group's ContainerHeight exactly.
            Assert.Equal(210, container.Height)
            ' The group's panel holds the whole container below its header.
            Assert.True(container.Parent.Bottom <= container.Parent.Parent.Height)
        End Sub

        <Fact>
        Public Sub SelectedListRowIsDrawnHighlightedWhileFocusIsElsewhere()
            Using f As New Form()
                ' The text box sits at 250, below the list's 200-pixel height, so the two do not
                ' overlap.
                Dim box As New TextBox() With {.Top = 250}
                Dim lst As New Infragistics.Win.UltraWinListView.UltraListView() With {.Height = 200}
                lst.MainColumn.Key = "Nazev"
                Dim it As New Infragistics.Win.UltraWinListView.UltraListViewItem("1") With {.Value = "smlouva.pdf"}
                lst.Items.Add(it)
                f.Controls.Add(lst)
                f.Controls.Add(box)
                f.Show()
                ' Focus goes to the text box first, so the item is selected while the list does
                ' not have focus.
                box.Focus()
                ' The row chosen as in the files list, whose focus a dialog (Export) then takes away.
                it.Selected = True
                ' DoEvents runs pending messages so any repaint after the selection has happened
                ' before the colour is read.
                Application.DoEvents()
                ' The selected item reports the Highlight colour even though the list has no
                ' focus.
                Assert.Equal(System.Drawing.SystemColors.Highlight, it.BackColor)
                it.Selected = False
                ' Clearing the selection takes the highlight away again.
                Assert.NotEqual(System.Drawing.SystemColors.Highlight, it.BackColor)
            End Using
        End Sub

        <Fact>
        Public Sub TemplateNodeShowsItsNameFirst()
            ' As ctlProjectsTree: root column set ID, Name, Description; a template node fills Name and Description.
            Dim tree As New Infragistics.Win.UltraWinTree.UltraTree()
            Dim cs As New Infragistics.Win.UltraWinTree.UltraTreeColumnSet()
            cs.Columns.Add("ID")
            cs.Columns.Add("Name")
            cs.Columns.Add("Description")
            ' The root column set gives root nodes their ID, Name and Description cells.
            tree.ColumnSettings.RootColumnSet = cs
            Dim node As New Infragistics.Win.UltraWinTree.UltraTreeNode("1", "Web zakazka")
            tree.Nodes.Add(node)
            node.Cells("Name").Value = "Web zakazka"
            node.Cells("Description").Value = "Zakazka na web"
            ' StartsWith rather than Equal: the node's text must begin with the Name value,
            ' whatever follows it.
            Assert.StartsWith("Web zakazka", node.Text)
        End Sub

    End Class

End Namespace
