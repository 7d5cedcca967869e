' Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport (UltraGridExcelExporter) and
' Infragistics.Documents.Excel (WorkbookFormat, Workbook, Worksheet): writes a real .xls (HSSF) or
' .xlsx (XSSF) file through NPOI with the grid's visible columns (in display order, header captions)
' and its filtered-in rows.
Imports System.IO
Imports NPOI.SS.UserModel

Namespace Infragistics.Documents.Excel

    Public Enum WorkbookFormat
        Excel97To2003 = 0
        Excel2007 = 1
        Excel2007MacroEnabled = 2
        Excel97To2003Template = 3
        Excel2007Template = 4
    End Enum

    ''' <summary>A workbook: worksheets of cells, saved as .xls or .xlsx.</summary>
    Public Class Workbook
        Private ReadOnly mFormat As WorkbookFormat
        Private ReadOnly mBook As IWorkbook
        Private ReadOnly mSheets As WorksheetCollection

        Public Sub New()
            Me.New(WorkbookFormat.Excel97To2003)
        End Sub

        Public Sub New(ByVal format As WorkbookFormat)
            mFormat = format
            If format = WorkbookFormat.Excel97To2003 OrElse format = WorkbookFormat.Excel97To2003Template Then
                mBook = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Else
                mBook = New NPOI.XSSF.UserModel.XSSFWorkbook()
            End If
            mSheets = New WorksheetCollection(Me)
        End Sub

        Public ReadOnly Property CurrentFormat As WorkbookFormat
            Get
                Return mFormat
            End Get
        End Property

        Friend ReadOnly Property Book As IWorkbook
            Get
                Return mBook
            End Get
        End Property

        Public ReadOnly Property Worksheets As WorksheetCollection
            Get
                Return mSheets
            End Get
        End Property

        ''' <summary>Rows and columns a sheet of this format holds.</summary>
        Public ReadOnly Property MaxRowCount As Integer
            Get
                Return If(TypeOf mBook Is NPOI.HSSF.UserModel.HSSFWorkbook, 65536, 1048576)
            End Get
        End Property

        Public ReadOnly Property MaxColumnCount As Integer
            Get
                Return If(TypeOf mBook Is NPOI.HSSF.UserModel.HSSFWorkbook, 256, 16384)
            End Get
        End Property

        Private mDateStyle As ICellStyle

        ''' <summary>One shared cell style for dates (a workbook holds a limited number of styles).</summary>
        Friend Function DateStyle() As ICellStyle
            If mDateStyle Is Nothing Then
                mDateStyle = mBook.CreateCellStyle()
                mDateStyle.DataFormat = mBook.CreateDataFormat().GetFormat("d.m.yyyy h:mm")
            End If
            Return mDateStyle
        End Function

        Public Sub Save(ByVal fileName As String)
            If mBook.NumberOfSheets = 0 Then mSheets.Add("Sheet1")
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                mBook.Write(fs)
            End Using
        End Sub

        Public Sub Save(ByVal stream As Stream)
            If mBook.NumberOfSheets = 0 Then mSheets.Add("Sheet1")
            mBook.Write(stream, True)
        End Sub
    End Class

    Public Class WorksheetCollection
        Implements IEnumerable
        Private ReadOnly mWorkbook As Workbook
        Private ReadOnly mList As New List(Of Worksheet)

        Friend Sub New(ByVal wb As Workbook)
            mWorkbook = wb
        End Sub

        Public Function Add(ByVal name As String) As Worksheet
            Dim safe As String = NPOI.SS.Util.WorkbookUtil.CreateSafeSheetName(If(String.IsNullOrEmpty(name), "Sheet" & (mList.Count + 1), name))
            Dim ws As New Worksheet(mWorkbook, mWorkbook.Book.CreateSheet(safe))
            mList.Add(ws)
            Return ws
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return mList(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly mWorkbook As Workbook
        Private ReadOnly mSheet As ISheet

        Friend Sub New(ByVal wb As Workbook, ByVal sheet As ISheet)
            mWorkbook = wb
            mSheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mSheet.SheetName
            End Get
        End Property

        Public ReadOnly Property Workbook As Workbook
            Get
                Return mWorkbook
            End Get
        End Property

        Friend ReadOnly Property Sheet As ISheet
            Get
                Return mSheet
            End Get
        End Property

        Public ReadOnly Property Rows As WorksheetRowCollection
            Get
                Return New WorksheetRowCollection(Me)
            End Get
        End Property

        ''' <summary>Writes a value into a cell with the type Excel should see (number, date, bool, text).</summary>
        Public Sub SetCellValue(ByVal rowIndex As Integer, ByVal columnIndex As Integer, ByVal value As Object)
            Dim r As IRow = If(mSheet.GetRow(rowIndex), mSheet.CreateRow(rowIndex))
            Dim c As ICell = If(r.GetCell(columnIndex), r.CreateCell(columnIndex))
            If value Is Nothing OrElse IsDBNull(value) Then
                c.SetBlank()
            ElseIf TypeOf value Is Boolean Then
                c.SetCellValue(CBool(value))
            ElseIf TypeOf value Is Date Then
                c.SetCellValue(CDate(value))
                c.CellStyle = mWorkbook.DateStyle()
            ElseIf TypeOf value Is Byte OrElse TypeOf value Is Short OrElse TypeOf value Is Integer OrElse TypeOf value Is Long OrElse
                   TypeOf value Is Single OrElse TypeOf value Is Double OrElse TypeOf value Is Decimal OrElse TypeOf value Is SByte OrElse
                   TypeOf value Is UShort OrElse TypeOf value Is UInteger OrElse TypeOf value Is ULong Then
                c.SetCellValue(Convert.ToDouble(value))
            Else
                c.SetCellValue(Convert.ToString(value))
            End If
        End Sub

        Public Function GetCellValue(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As Object
            Dim r As IRow = mSheet.GetRow(rowIndex)
            If r Is Nothing Then Return Nothing
            Dim c As ICell = r.GetCell(columnIndex)
            If c Is Nothing Then Return Nothing
            Select Case c.CellType
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(c) Then Return c.DateCellValue
                    Return c.NumericCellValue
                Case CellType.Boolean
                    Return c.BooleanCellValue
                Case CellType.String
                    Return c.StringCellValue
                Case Else
                    Return Nothing
            End Select
        End Function
    End Class

    Public Class WorksheetRowCollection
        Private ReadOnly mSheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            mSheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As WorksheetRow
            Get
                Return New WorksheetRow(mSheet, index)
            End Get
        End Property
    End Class

    Public Class WorksheetRow
        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mIndex As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal index As Integer)
            mSheet = sheet
            mIndex = index
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public Sub SetCellValue(ByVal columnIndex As Integer, ByVal value As Object)
            mSheet.SetCellValue(mIndex, columnIndex, value)
        End Sub

        Public Function GetCellValue(ByVal columnIndex As Integer) As Object
            Return mSheet.GetCellValue(mIndex, columnIndex)
        End Function
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Enum FileLimitBehaviour
        ThrowException = 0
        TruncateData = 1
    End Enum

    Public Enum OutliningStyle
        None = 0
        GroupByRowsOnly = 1
        AllRows = 2
        ParentRowsOnly = 3
    End Enum

    Public Class BeginExportEventArgs
        Inherits EventArgs
        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mWorkbook As Infragistics.Documents.Excel.Workbook
        Private ReadOnly mSheet As Infragistics.Documents.Excel.Worksheet
        Friend Sub New(ByVal layout As UltraGridLayout, ByVal wb As Infragistics.Documents.Excel.Workbook, ByVal sheet As Infragistics.Documents.Excel.Worksheet)
            mLayout = layout
            mWorkbook = wb
            mSheet = sheet
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property
        Public ReadOnly Property Workbook As Infragistics.Documents.Excel.Workbook
            Get
                Return mWorkbook
            End Get
        End Property
        Public ReadOnly Property CurrentWorksheet As Infragistics.Documents.Excel.Worksheet
            Get
                Return mSheet
            End Get
        End Property
    End Class

    Public Class EndExportEventArgs
        Inherits EventArgs
        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mWorkbook As Infragistics.Documents.Excel.Workbook
        Friend Sub New(ByVal layout As UltraGridLayout, ByVal wb As Infragistics.Documents.Excel.Workbook, ByVal canceled As Boolean)
            mLayout = layout
            mWorkbook = wb
            Me.Canceled = canceled
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property
        Public ReadOnly Property Workbook As Infragistics.Documents.Excel.Workbook
            Get
                Return mWorkbook
            End Get
        End Property
        Public Property Canceled As Boolean
    End Class

    Public Class RowExportingEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mRow As UltraGridRow
        Friend Sub New(ByVal row As UltraGridRow, ByVal rowIndex As Integer)
            mRow = row
            CurrentRowIndex = rowIndex
        End Sub
        Public ReadOnly Property GridRow As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
        Public Property CurrentRowIndex As Integer
        Public Property CurrentColumnIndex As Integer
    End Class

    ''' <summary>Writes a grid to a spreadsheet file: a header line of the visible columns' captions,
    ''' then one line per filtered-in row of band 0 (numbers, dates and booleans keep their type).</summary>
    Public Class UltraGridExcelExporter
        Inherits Component

        Public Event BeginExport(ByVal sender As Object, ByVal e As BeginExportEventArgs)
        Public Event EndExport(ByVal sender As Object, ByVal e As EndExportEventArgs)
        Public Event RowExporting(ByVal sender As Object, ByVal e As RowExportingEventArgs)

        Public Property FileLimitBehaviour As FileLimitBehaviour = FileLimitBehaviour.ThrowException
        ''' <summary>
        ''' OutliningStyle, ExportFormulas and BandSpacing are only stored in this stub and no
        ''' Export overload reads them. The library's exporter uses them to outline grouped and
        ''' child rows in Excel, to write formula columns as formulas, and to leave blank rows
        ''' between bands.
        ''' </summary>
        Public Property OutliningStyle As OutliningStyle
        Public Property ExportFormulas As Boolean = True
        Public Property BandSpacing As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Function Export(ByVal grid As UltraGrid, ByVal fileName As String) As Infragistics.Documents.Excel.Workbook
            Dim fmt As Infragistics.Documents.Excel.WorkbookFormat = If(Path.GetExtension(fileName).Equals(".xls", StringComparison.OrdinalIgnoreCase),
                Infragistics.Documents.Excel.WorkbookFormat.Excel97To2003, Infragistics.Documents.Excel.WorkbookFormat.Excel2007)
            Return Export(grid, fileName, fmt)
        End Function

        Public Function Export(ByVal grid As UltraGrid, ByVal fileName As String, ByVal format As Infragistics.Documents.Excel.WorkbookFormat) As Infragistics.Documents.Excel.Workbook
            Dim wb As New Infragistics.Documents.Excel.Workbook(format)
            Dim ws As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add(If(grid.DisplayLayout.Bands.Count > 0 AndAlso Not String.IsNullOrEmpty(grid.DisplayLayout.Bands(0).Key), grid.DisplayLayout.Bands(0).Key, "Sheet1"))
            Export(grid, ws)
            wb.Save(fileName)
            Return wb
        End Function

        Public Function Export(ByVal grid As UltraGrid, ByVal workbook As Infragistics.Documents.Excel.Workbook) As Infragistics.Documents.Excel.Workbook
            Dim ws As Infragistics.Documents.Excel.Worksheet = If(workbook.Worksheets.Count > 0, workbook.Worksheets(0), workbook.Worksheets.Add("Sheet1"))
            Export(grid, ws)
            Return workbook
        End Function

        Public Function Export(ByVal grid As UltraGrid, ByVal worksheet As Infragistics.Documents.Excel.Worksheet) As Infragistics.Documents.Excel.Workbook
            Return Export(grid, worksheet, 0, 0)
        End Function

        Public Function Export(ByVal grid As UltraGrid, ByVal worksheet As Infragistics.Documents.Excel.Worksheet, ByVal startRow As Integer, ByVal startColumn As Integer) As Infragistics.Documents.Excel.Workbook
            If grid Is Nothing Then Throw New ArgumentNullException("grid")
            Dim wb As Infragistics.Documents.Excel.Workbook = worksheet.Workbook
            RaiseEvent BeginExport(Me, New BeginExportEventArgs(grid.DisplayLayout, wb, worksheet))
            Dim canceled As Boolean = False
            grid.ReadBackColumnState()
            Dim cols As New List(Of UltraGridColumn)
            ' This stub takes columns only from band 0. It then writes only the top-level
            ' filtered-in rows, with no child bands and no group-by rows. The library's exporter
            ' walks the grid's whole row hierarchy.
            If grid.DisplayLayout.Bands.Count > 0 Then
                cols = grid.DisplayLayout.Bands(0).Columns.List.Where(Function(c) Not c.Hidden).
                    OrderBy(Function(c) If(c.Header.VisiblePosition < 0, Integer.MaxValue, c.Header.VisiblePosition)).ToList()
            End If
            Dim maxCols As Integer = wb.MaxColumnCount - startColumn
            Dim maxRows As Integer = wb.MaxRowCount - startRow
            If cols.Count > maxCols Then
                If FileLimitBehaviour = FileLimitBehaviour.ThrowException Then Throw New InvalidOperationException("Too many columns for the workbook format.")
                cols = cols.Take(maxCols).ToList()
            End If
            For i As Integer = 0 To cols.Count - 1
                worksheet.SetCellValue(startRow, startColumn + i, cols(i).Header.Caption)
                worksheet.Sheet.SetColumnWidth(startColumn + i, Math.Min(Math.Max(cols(i).Width, 20) * 256 \ 7, 255 * 256))
            Next
            Dim rowIndex As Integer = startRow + 1
            For Each r As UltraGridRow In grid.Rows.GetFilteredInNonGroupByRows()
                If r.Hidden Then Continue For
                If rowIndex - startRow >= maxRows Then
                    If FileLimitBehaviour = FileLimitBehaviour.ThrowException Then Throw New InvalidOperationException("Too many rows for the workbook format.")
                    Exit For
                End If
                Dim e As New RowExportingEventArgs(r, rowIndex)
                RaiseEvent RowExporting(Me, e)
                If e.Cancel Then Continue For
                For i As Integer = 0 To cols.Count - 1
                    Dim cell As UltraGridCell = r.Cells(cols(i))
                    Dim v As Object = If(cell.Hidden, Nothing, cell.Value)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso cols(i).ValueList IsNot Nothing Then v = cell.Text
                    If TypeOf v Is Byte() OrElse TypeOf v Is Image Then v = Nothing
                    ' This stub writes bare values only, with one fixed date format for every
                    ' Date. The library's exporter also carries the grid's cell formatting and
                    ' appearance into the worksheet.
                    worksheet.SetCellValue(rowIndex, startColumn + i, v)
                Next
                rowIndex += 1
            Next
            RaiseEvent EndExport(Me, New EndExportEventArgs(grid.DisplayLayout, wb, canceled))
            Return wb
        End Function
    End Class

End Namespace
