' Exports the first band of an Infragistics UltraGrid either to an Excel 97-2003 or 2007 workbook
' through the Infragistics grid exporter, or to a UTF-8 CSV file with semicolon or tab delimiters
' that the code writes itself. The shared ExportGrid overloads each build a fresh DataExporter and
' call one of the two private Export methods. The interactive Export picks the file and format by
' dialog or file extension, shows a task indicator and reports errors to the user; the fixed one
' rethrows. Both hide object, image and calendar columns for the duration, record them, and unhide
' them in Finally. The exporter's event handlers share a row counter and a row total.
Imports System.Data
Imports System.IO
Imports Core.Enums
Imports Core.CurrentConnection
Imports Infragistics.Documents.Excel

Namespace NETCore.Exporting
    Public Class DataExporter

#Region " Structure "

        ''' <summary>
        ''' The values are compared only with each other inside this class, so code depends on the
        ''' names, not on the numbers.
        ''' </summary>
        Public Enum ExportType
            InfragisticsExcel2003 = &H1
            InfragisticsExcel2007 = &H2
            CSVSemiColonDelimiter = &H3
            CSVTabDelimiter = &H4
        End Enum

        ''' <summary>
        ''' One entry per exported CSV column, stored in a Collection keyed by the column's position
        ''' in band 0 (for example "3_Key"); ColumnText becomes the header cell.
        ''' </summary>
        Public Structure ColumnData
            Dim ColumnName As String
            Dim ColumnText As String
        End Structure
#End Region

#Region " Properties "
        ''' <summary>
        ''' Declared WithEvents so the handlers below receive BeginExport, RowExporting and
        ''' EndExport; it is disposed after one Excel export, so each DataExporter instance serves a
        ''' single export.
        ''' </summary>
        Private WithEvents exp As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
        ''' <summary>
        ''' Count of rows passed through RowExporting since the last BeginExport; Max holds the
        ''' filtered-in row total captured at the start.
        ''' </summary>
        Dim ExpRowIndex As Integer = 0
        Dim Max As Integer = 0
#End Region

#Region " Events "
        Private Sub exp_BeginExport(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.BeginExportEventArgs) Handles exp.BeginExport
            Try
                ' FilteredInRowCount counts only rows that pass the grid's filters, so the total
                ' matches what the exporter walks rather than all bound rows.
                Max = e.Layout.Rows.FilteredInRowCount
                ExpRowIndex = 0
            Catch
            End Try
        End Sub

        Private Sub exp_EndExport(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.EndExportEventArgs) Handles exp.EndExport
            Try
                ' The main form is looked up each time and only asked to raise progress when
                ' GetNew returns an instance.
                If Core.NETCore.UserInterface.MainForm.GetNew() Is Nothing = False Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            Catch ex As Exception
                ' Events-interface users get the error as an event; everyone else gets a message
                ' box.
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub

        Private Sub exp_RowExporting(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.RowExportingEventArgs) Handles exp.RowExporting
            Try
                ' The guard keeps the divisor at least 1: Max = 101 gives 101 / 100 = 1.01, which
                ' CInt rounds to 1, while Max = 250 gives 2.5, which CInt rounds to 2 (banker's
                ' rounding), so a modulus by zero cannot occur.
                If Max > 100 Then
                    If ExpRowIndex Mod CInt(Val(Max / 100)) = 0 Then
                    End If

                End If

                ExpRowIndex += 1
            Catch ex As Exception
                ' Errors are routed the same way as in EndExport: as an event or as a message box,
                ' depending on the user's interface type.
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub
        ''' <summary>
        ''' Interactive entry point: an empty File opens a save dialog, and any other path has its
        ''' format chosen from its extension.
        ''' </summary>
        Public Shared Sub ExportGrid(ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, Optional ByVal File As String = "", Optional ByVal Obsah As Enums.ExportVyber = Enums.ExportVyber.Vse)
            Dim Exp As New DataExporter
            Exp.Export(Grd, File, Obsah)
        End Sub

        ''' <summary>
        ''' Non-interactive entry point: the caller fixes path and format, and any export error
        ''' reaches the caller instead of a message box.
        ''' </summary>
        Public Shared Sub ExportGrid(ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal OutputFile As String, ByVal ExportFormat As ExportType, ByVal Obsah As Enums.ExportVyber)
            Dim Exp As New DataExporter
            Exp.Export(Grd, OutputFile, ExportFormat, Obsah)
        End Sub
        ''' <summary>
        ''' Builds one CSV line from a DataRow's ItemArray, taking value i only when VisibleColumns
        ''' holds the key "i_Key", so the row's column positions are matched against band-0 column
        ''' positions.
        ''' </summary>
        Private Function GetStringFromArray(ByVal data() As Object, ByVal VisibleColumns As Collection, ByVal DelimiterString As Char) As String
            Dim s As String = ""

            For i As Integer = 0 To data.Length - 1

                If VisibleColumns.Contains(CStr(i) & "_Key") = True Then
                    ' Appending "" turns Nothing into an empty string; each value is trimmed,
                    ' stripped of every delimiter character (not quoted), and has CRLF pairs
                    ' replaced by a space. With ";" as delimiter, keys 0 and 2 and data {"a;b",
                    ' "x", Nothing}, s becomes "ab;;".
                    s = s & Replace(IIf(Trim(data(i) & "").Contains(DelimiterString) = True, Replace(Trim(data(i) & ""), DelimiterString, ""), Trim(data(i) & "")), vbCrLf, " ") & DelimiterString

                End If
            Next

            ' Drops the trailing delimiter, so "ab;;" returns "ab;". With no matching key, s is
            ' empty and Mid gets a length of -1, which it rejects with an exception.
            Return Mid(s, 1, s.Length - 1)
        End Function
        Private Sub Export(ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, Optional ByVal File As String = "", Optional ByVal Obsah As Enums.ExportVyber = Enums.ExportVyber.Vse)
            ' Declared before Try so that Finally can unhide the recorded columns even when the
            ' export fails or is cancelled.
            Dim HiddenColumns As New Collection
            Try
                Dim SelectedFormat As WorkbookFormat = WorkbookFormat.Excel97To2003

                Dim OutputFile As String
                Dim ExportFormat As ExportType

                If File = "" Then
                    Dim dlg As New System.Windows.Forms.SaveFileDialog

                    ' The order of the four filter entries defines the FilterIndex values mapped
                    ' below, so inserting or reordering an entry shifts the format choice.
                    dlg.Filter = "Soubory Excel 2003 (*.xls)|*.xls|Soubory Excel 2007 (*.xlsx)|*.xlsx|Soubory text CSV odděleno středníkem - UTF8 (*.csv)|*.csv|Soubory text CSV odděleno tabulátorem - UTF8 (*.csv)|*.csv"

                    ' Cancelling leaves by Exit Sub, but Finally still runs, unhides nothing (no
                    ' columns are hidden yet) and calls TaskHide.
                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                        OutputFile = dlg.FileName

                        Select Case dlg.FilterIndex
                            Case 1 '97-2003 workbooks
                                ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2003
                            Case 2 ' 2007-2010 workbooks
                                ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                            Case 3 ' CSV vzhled
                                ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter
                            Case 4 ' CSV vzhled
                                ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.CSVTabDelimiter

                        End Select

                    Else
                        Exit Sub
                    End If

                Else
                    ' The extension is lower-cased, so ".XLSX" selects Excel 2007. Any ".csv" gets
                    ' semicolons, and ".xls", other extensions or none fall back to Excel 97-2003;
                    ' the tab-delimited CSV is reachable only through the dialog.
                    OutputFile = File
                    ' Without the dialog the format follows the file extension.
                    Select Case LCase(Path.GetExtension(File))
                        Case ".xlsx"
                            ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                        Case ".csv"
                            ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter
                        Case Else
                            ExportFormat = Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2003
                    End Select
                End If

                ' Only the Excel formats ask for confirmation above 20000 rows; a No answer leaves
                ' before the task indicator is shown, and CSV exports never ask.
                If Grd.Rows.Count > 20000 Then
                    Select Case ExportFormat
                        Case Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2003, Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                            If MsgBox("Export do formátu excel při větším množství dat může způsobit nestabilitu systému. Doporučuje se použít některou jinou variantu exportu (.csv)." & vbCrLf & "Přejete si pokračovat?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                                Exit Sub
                            End If

                    End Select

                End If

                ' Shows a task indicator with localized texts and the output path; both the end of
                ' Try and Finally call TaskHide.
                Core.NETCore.UserInterface.UI.TaskShow(Nothing, Translator.LocalizedStringByKey("<LS:2439#>"), Translator.LocalizedStringByKey("<LS:2440#>"), Translator.LocalizedStringByKey("<LS:2441#>") & OutputFile, False)


                ' Only currently visible columns are examined, and each one hidden here is
                ' recorded by key so that Finally unhides exactly these and leaves columns the
                ' user had hidden untouched.
                For Each c As Infragistics.Win.UltraWinGrid.UltraGridColumn In Grd.DisplayLayout.Bands(0).Columns
                    If c.Hidden = False Then


                        If c.DataType Is GetType(Object) Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                        If c.DataType Is GetType(System.Drawing.Image) Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                        If c.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownCalendar Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                    End If
                Next

                'Tisk do Infragistics Excelu
                Select Case ExportFormat
                    Case Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2003, Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                        Dim SWB As WorkbookFormat = WorkbookFormat.Excel97To2003

                        Select Case ExportFormat
                            Case Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                                SWB = WorkbookFormat.Excel2007
                            Case Else
                                SWB = WorkbookFormat.Excel97To2003
                        End Select

                        ' TruncateData makes the exporter cut off data beyond the workbook
                        ' format's limits instead of failing.
                        exp.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
                        exp.OutliningStyle = CType(2, Infragistics.Win.UltraWinGrid.ExcelExport.OutliningStyle)
                        exp.ExportFormulas = False
                        exp.Export(Grd, OutputFile, SWB)
                        ' Disposing ends this instance's use of the exporter, which fits the
                        ' shared ExportGrid overloads creating a new DataExporter per call.
                        exp.Dispose()


                    Case Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, Core.NETCore.Exporting.DataExporter.ExportType.CSVTabDelimiter
                        'Tisk do CSV od středníky
                        Dim Delimiter As Char = Nothing

                        Select Case ExportFormat
                            Case Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter
                                Delimiter = ";"
                            Case Core.NETCore.Exporting.DataExporter.ExportType.CSVTabDelimiter
                                Delimiter = vbTab
                        End Select

                        ' Collects the columns still visible after the hiding above, in band-0
                        ' order, keyed by position so GetStringFromArray can test each ItemArray
                        ' index.
                        Dim Columns As New Collection
                        Dim ActColumn As Integer = 0
                        Dim ColumnData As ColumnData
                        For ActColumn = 0 To Grd.DisplayLayout.Bands(0).Columns.Count - 1

                            If Grd.DisplayLayout.Bands(0).Columns(ActColumn).Hidden = False Then
                                ColumnData.ColumnName = Grd.DisplayLayout.Bands(0).Columns(ActColumn).Key.ToString
                                ' CRLF pairs in a caption become spaces so that one header row
                                ' stays on one line; delimiter characters in captions are not
                                ' removed.
                                ColumnData.ColumnText = Replace(Grd.DisplayLayout.Bands(0).Columns(ActColumn).Header.Caption.ToString, vbCrLf, " ")
                                Columns.Add(ColumnData, CStr(ActColumn) & "_Key")
                            End If
                        Next


                        ' Rows hidden by filters and group-by header rows are excluded; with
                        ' grouping, only the data rows under the groups are written.
                        Dim rows() As Infragistics.Win.UltraWinGrid.UltraGridRow = Grd.Rows.GetFilteredInNonGroupByRows
                        ' Passing False overwrites any existing file, and Encoding.UTF8 writes a
                        ' byte-order mark at the start.
                        Using sr As New StreamWriter(OutputFile, False, System.Text.Encoding.UTF8)

                        Dim i As Integer = 1

                        Dim line As String = ""

                        For i = 1 To Columns.Count
                            Dim _Column As DataExporter.ColumnData = Columns(i)
                            line = line & _Column.ColumnText & Delimiter
                        Next

                        ' Removes the trailing delimiter left by the loop, as GetStringFromArray
                        ' does for data lines.
                        line = Mid(line, 1, line.Length - 1)
                        sr.WriteLine(line)

                        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In rows

                            ' Each row's ListObject must be a DataRowView, so the CSV path needs a
                            ' grid bound to a DataTable or DataView; another source makes the
                            ' conversion fail and lands in Catch.
                            Dim rowv As DataRowView = Row.ListObject

                            ' ItemArray follows the DataTable's column order, which is matched
                            ' against the grid column positions used as keys.
                            sr.WriteLine(GetStringFromArray(rowv.Row.ItemArray, Columns, Delimiter))
                        Next

                        sr.Close()
                        End Using

                End Select

                ' Hides the indicator on success; Finally calls TaskHide again on every path.
                Core.NETCore.UserInterface.UI.TaskHide()

            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' Restores the columns hidden at the start, after success, cancellation or error.
                For Each Item As String In HiddenColumns
                    Grd.DisplayLayout.Bands(0).Columns(Item).Hidden = False
                Next
                Core.NETCore.UserInterface.UI.TaskHide()
            End Try


        End Sub

        ''' <summary>
        ''' Non-interactive variant for a fixed path and format. It shows no dialogs, prompts or
        ''' task indicator, and its Catch hands the error on to the caller.
        ''' </summary>
        Private Sub Export(ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal OutputFile As String, ByVal ExportFormat As ExportType, ByVal Obsah As Enums.ExportVyber)

            ' Kept outside Try so that Finally can restore the columns even when the rethrow below
            ' ends the method.
            Dim HiddenColumns As New Collection
            Dim SelectedFormat As WorkbookFormat = WorkbookFormat.Excel97To2003
            Try
                For Each c As Infragistics.Win.UltraWinGrid.UltraGridColumn In Grd.DisplayLayout.Bands(0).Columns
                    If c.Hidden = False Then


                        If c.DataType Is GetType(Object) Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                        If c.DataType Is GetType(System.Drawing.Image) Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                        If c.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownCalendar Then
                            c.Hidden = True
                            HiddenColumns.Add(c.Key, c.Key)
                        End If
                    End If
                Next

                'Tisk do Infragistics Excelu
                Select Case ExportFormat
                    Case Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2003, Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                        Dim SWB As WorkbookFormat = WorkbookFormat.Excel97To2003

                        Select Case ExportFormat
                            Case Core.NETCore.Exporting.DataExporter.ExportType.InfragisticsExcel2007
                                SWB = WorkbookFormat.Excel2007
                            Case Else
                                SWB = WorkbookFormat.Excel97To2003
                        End Select

                        exp.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
                        exp.OutliningStyle = CType(2, Infragistics.Win.UltraWinGrid.ExcelExport.OutliningStyle)
                        exp.ExportFormulas = False
                        ' Same exporter settings as the interactive path; no row-count prompt
                        ' guards large Excel exports here.
                        exp.Export(Grd, OutputFile, SWB)
                        exp.Dispose()
                        ' Leaving here still runs Finally, so the temporarily hidden columns are
                        ' shown again.
                        Exit Sub

                    Case Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, Core.NETCore.Exporting.DataExporter.ExportType.CSVTabDelimiter
                        'Tisk do CSV od středníky
                        Dim Delimiter As Char = Nothing

                        Select Case ExportFormat
                            Case Core.NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter
                                Delimiter = ";"
                            Case Core.NETCore.Exporting.DataExporter.ExportType.CSVTabDelimiter
                                Delimiter = vbTab
                        End Select

                        Dim Columns As New Collection
                        Dim ActColumn As Integer = 0
                        Dim ColumnData As ColumnData
                        For ActColumn = 0 To Grd.DisplayLayout.Bands(0).Columns.Count - 1

                            If Grd.DisplayLayout.Bands(0).Columns(ActColumn).Hidden = False Then
                                ColumnData.ColumnName = Grd.DisplayLayout.Bands(0).Columns(ActColumn).Key.ToString
                                ColumnData.ColumnText = Replace(Grd.DisplayLayout.Bands(0).Columns(ActColumn).Header.Caption.ToString, vbCrLf, " ")
                                Columns.Add(ColumnData, CStr(ActColumn) & "_Key")
                            End If
                        Next


                        Dim rows() As Infragistics.Win.UltraWinGrid.UltraGridRow = Grd.Rows.GetFilteredInNonGroupByRows
                        ' Overwrites the target with UTF-8 text, header first, then one line per
                        ' filtered-in data row.
                        Using sr As New StreamWriter(OutputFile, False, System.Text.Encoding.UTF8)

                        Dim i As Integer = 1

                        Dim line As String = ""

                        For i = 1 To Columns.Count
                            Dim _Column As DataExporter.ColumnData = Columns(i)
                            line = line & _Column.ColumnText & Delimiter
                        Next

                        line = Mid(line, 1, line.Length - 1)
                        sr.WriteLine(line)

                        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In rows

                            Dim rowv As DataRowView = Row.ListObject

                            sr.WriteLine(GetStringFromArray(rowv.Row.ItemArray, Columns, Delimiter))
                        Next

                        sr.Close()
                        End Using

                End Select
            Catch ex As Exception
                ' Rethrows with the original stack; Finally unhides the columns before the caller
                ' receives the exception.
                Throw
            Finally
                For Each Item As String In HiddenColumns
                    Grd.DisplayLayout.Bands(0).Columns(Item).Hidden = False
                Next
            End Try


        End Sub

#End Region

    End Class
End Namespace
