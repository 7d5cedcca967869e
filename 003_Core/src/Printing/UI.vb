' Runs the printing user interface and its lookups. Shared helpers open an FrmTisk form modally
' over a parent form and fill UltraComboEditor lists with printers, paper sources, quality levels
' and report names. Other helpers read or write per-report values in the database.
' GetList_Printers chooses local printers (installed on this machine) or remote printers (from the
' _Sysevents_Printers table), based on its argument or on Setting.SettingForPrint. The report
' lists read PRINT_Report for one group and choose a preselected item by merging caller values
' with Print.LoadPrintGroupCombination. The combo fillers clear the combo first and usually finish
' by setting SelectedIndex, with index 0 as the fallback.
Imports Core.NETCore

Namespace Printing
    Public Class UI

        ''' <summary>
        ''' Kind of document whose print status is handed to FrmTisk, stored as Short; _NODOC is -1,
        ''' outside the 1 to 3 range of the real kinds.
        ''' </summary>
        Enum PrintedDocumentType As Short
            _NODOC = -1
            SkladovyDoklad = 1
            Doklad = 2
            Objednavka = 3
        End Enum

        ''' <summary>
        ''' Wraps one FrmTisk instance so a caller can show it modally and get a Boolean back; the
        ''' FormClosed handler stores the outcome in PrintDialogResponse, and ShowPrintDialog reads
        ''' it once ShowDialog returns.
        ''' </summary>
        Public Class ModalPrintDialog
            WithEvents bg As System.ComponentModel.BackgroundWorker
            ''' <summary>
            ''' 0 means no close recorded yet, 1 means the form closed with OK, 2 means it closed
            ''' any other way; ShowPrintDialog resets it to 0 before each showing.
            ''' </summary>
            Dim PrintDialogResponse As Integer = 0

            WithEvents f As FrmTisk = Nothing
            '------------------------------------------------------------------------------------------------------------------------
            '	Sub		: 		New
            '------------------------------------------------------------------------------------------------------------------------
            Public Sub New(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
                ByVal IDPartner As Integer)
                ' Uses the FrmTisk constructor without a document type or ID, so no print status
                ' is passed for this dialog.
                f = New FrmTisk(PrintGroup, Qry, DocName, IDPartner)
                ' Setting Owner ties the form to the parent window, so it stays above the parent
                ' and minimizes with it.
                f.Owner = ParentForm
                bg = New System.ComponentModel.BackgroundWorker()
            End Sub
            '------------------------------------------------------------------------------------------------------------------------
            '	Function: 		ShowPrintDialog
            '------------------------------------------------------------------------------------------------------------------------
            Public Function ShowPrintDialog() As Boolean
                ' Reset first so a result left from an earlier showing of the same form cannot
                ' leak into this call.
                PrintDialogResponse = 0
                ' ShowDialog blocks until the form closes, and FormClosed is raised before it
                ' returns, so PrintDialogResponse is already set when the Select below runs.
                f.ShowDialog()

                ' Only the OK path (1) gives True; for example, Cancel or the window close box
                ' gives 2 and so False, and 0 gives False only when FormClosed never ran.
                Select Case PrintDialogResponse
                    Case 0
                        Return False
                    Case 1
                        Return True
                    Case 2
                        Return False
                End Select
            End Function
            '------------------------------------------------------------------------------------------------------------------------
            '	Sub		: 		bg_DoWork
            '------------------------------------------------------------------------------------------------------------------------
            Private Sub bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork
                f.Show()
            End Sub
            '------------------------------------------------------------------------------------------------------------------------
            '	Sub		: 		bg_RunWorkerCompleted
            '------------------------------------------------------------------------------------------------------------------------
            Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted
            End Sub
            '------------------------------------------------------------------------------------------------------------------------
            '	Sub		: 		f_FormClosed
            '------------------------------------------------------------------------------------------------------------------------
            Private Sub f_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles f.FormClosed
                ' The form's own DialogResult decides the outcome; any value other than OK,
                ' including None, is stored as 2.
                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                    PrintDialogResponse = 1
                Else
                    PrintDialogResponse = 2
                End If
            End Sub
        End Class
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialog
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialog(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
            ByVal SavePrintStatusDocType As PrintedDocumentType, ByVal SavePrintStatusDocID As Integer, ByVal GenerateEvent As NETCore.EventsWatcher.Enums.Events, ByVal IDPartner As Integer)
            ' Builds a fresh FrmTisk that carries the document type and ID and shows it modally
            ' over ParentForm; the call returns only after the form closes, and no result reaches
            ' the caller.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, SavePrintStatusDocType, SavePrintStatusDocID, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialogModal
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialogModal(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
            ByVal SavePrintStatusDocType As PrintedDocumentType, ByVal SavePrintStatusDocID As Integer, ByVal GenerateEvent As NETCore.EventsWatcher.Enums.Events, ByVal IDPartner As Integer)
            ' Same steps as the matching PrintDialog overload: a new form with document type and
            ' ID, shown modally over ParentForm.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, SavePrintStatusDocType, SavePrintStatusDocID, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub

        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialog
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialog(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
             ByVal SavePrintStatusDocType As PrintedDocumentType, ByVal SavePrintStatusDocID As Integer, ByVal IDPartner As Integer)
            ' Overload without the event argument; it passes the document type and ID to FrmTisk
            ' and blocks until the form is closed.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, SavePrintStatusDocType, SavePrintStatusDocID, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialogModal
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialogModal(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
             ByVal SavePrintStatusDocType As PrintedDocumentType, ByVal SavePrintStatusDocID As Integer, ByVal IDPartner As Integer)
            ' Identical in effect to the PrintDialog overload with the same parameters: a new
            ' FrmTisk shown modally over ParentForm.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, SavePrintStatusDocType, SavePrintStatusDocID, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialog
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialog(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
             ByVal IDPartner As Integer)
            ' Overload with no document type or ID, so FrmTisk gets only the group, query, name
            ' and partner.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		PrintDialogModal
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialogModal(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
             ByVal IDPartner As Integer)
            ' Same as the shorter PrintDialog overload: modal FrmTisk with group, query, name and
            ' partner only.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, IDPartner)
            frm.ShowDialog(ParentForm)
        End Sub

        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		: PrintDialogModal
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub PrintDialogModal(ByVal PrintGroup As Integer, ByVal Qry As String, ByVal DocName As String, ByVal ParentForm As System.Windows.Forms.Form, _
             ByVal IDPartner As Integer, ByVal Qry2 As String, ByVal Qry3 As String, ByVal Qry4 As String, ByVal Qry5 As String)
            ' Passes four extra query strings, Qry2 to Qry5, to the FrmTisk constructor in
            ' addition to the main query.
            Dim frm As New FrmTisk(PrintGroup, Qry, DocName, IDPartner, Qry2, Qry3, Qry4, Qry5)
            frm.ShowDialog(ParentForm)
        End Sub


        '------------------------------------------------------------------------------------------------------------------------
        '	Function	:		EditReportSeting
        '------------------------------------------------------------------------------------------------------------------------
        Shared Function EditReportSeting(ByVal IDReport As Integer) As Boolean
            ' Opens the report edit form for IDReport modally; the function returns True only when
            ' that form closes with OK, and any other result gives False.
            Dim frm As New Setting.ActiveXControls.EditForms.Add_Report(IDReport, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        End Function
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_LocalPrinters
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_LocalPrinters(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As String = "")
            ' Cleared first so that repeated calls on the same combo do not stack duplicate
            ' entries.
            cBox.Items.Clear()
            ' Index 0 holds an entry with an empty data value; the fallback at the end of this
            ' method selects it.
            cBox.Items.Add(String.Empty, Translator.LocalizedStringByKey("<LS:996#>")) 'Prazdna Polozka
            ' The two virtual printer entries appear only when that print setting is on, and they
            ' follow the empty entry.
            If Setting.SettingForPrint.PouzivatIxlezaVirtualPrinter Then
                cBox.Items.Add("Ixleza Virtual Printer", "Ixleza Virtual Printer")
                cBox.Items.Add("Ixleza Virtual Printer Redirect", "Ixleza Virtual Printer Redirect")
            End If

            ' The remembered printer is added ahead of the installed list, so it stays selectable
            ' even when it is no longer installed on this machine.
            If Selected.Length > 0 Then cBox.Items.Add(Selected, Selected)

            Dim ps As New System.Drawing.Printing.PageSettings
            Dim Printers As System.Drawing.Printing.PrinterSettings.StringCollection
            Printers = System.Drawing.Printing.PrinterSettings.InstalledPrinters

            ' Adds each installed printer, with its name as both value and display text.
            For I As Integer = 0 To Printers.Count - 1
                If Selected.Length > 0 Then
                    ' Skips an installed printer whose name equals Selected ignoring case, so it
                    ' is not listed twice; for example, Selected "hp1" and installed "HP1" leave
                    ' only the "hp1" entry.
                    If UCase(Printers(I)) <> UCase(Selected) Then
                        cBox.Items.Add(Printers(I), Printers(I))
                    End If
                Else
                    cBox.Items.Add(Printers(I), Printers(I))
                End If
            Next

            ' A remembered printer takes priority over the Windows default; Selected was added
            ' verbatim above, so this exact DisplayText match finds it.
            For I As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(I).DisplayText = Selected Then
                    'ak ma vybranu hodnotu z minula
                    cBox.SelectedIndex = I
                    Return
                End If
            Next

            ' Consulted only when no entry matched Selected; an empty result skips the search
            ' below.
            Dim DefaultPrinter As String = WindowsDefaultPrinterName()

            If DefaultPrinter.Length > 0 Then
                For I As Integer = 0 To cBox.Items.Count - 1
                    If cBox.Items(I).DisplayText = DefaultPrinter Then
                        cBox.SelectedIndex = I
                        Return
                    End If
                Next
            End If

            ' Neither a remembered printer nor the default printer was found, so the empty first
            ' entry is selected.
            cBox.SelectedIndex = 0
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Function		:		WindowsDefaultPrinterName
        '------------------------------------------------------------------------------------------------------------------------
        Shared Function WindowsDefaultPrinterName() As String
            ' A new PrinterSettings points at the system default printer, so its PrinterName is
            ' the default's name; any exception while reading it returns an empty string, which
            ' callers treat as no default.
            Dim pd As New System.Drawing.Printing.PrinterSettings
            Try
                Return pd.PrinterName
            Catch
                Return String.Empty
            Finally
                pd = Nothing
            End Try
        End Function

        '------------------------------------------------------------------------------------------------------------------------
        '	Function	:		PrinterExistOnLocal
        '------------------------------------------------------------------------------------------------------------------------
        Shared Function PrinterExistOnLocal(ByVal PrinterName As String) As Boolean
            Dim sPrnName As String
            ' Linear scan of the installed printer names; returns True at the first equal name and
            ' False when none match or no printers are installed.
            For Each sPrnName In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If sPrnName = PrinterName Then
                    Return True
                End If
            Next

            Return False
        End Function

        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_LocalPrinters
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_LocalPrinters(ByVal cl As Collection)
            ' Fills a VB Collection with each installed printer name, using the name as both item
            ' and key; Collection.Add raises an error on a duplicate key, so cl must not already
            ' hold these names.
            Dim ps As New System.Drawing.Printing.PageSettings
            Dim Printers As System.Drawing.Printing.PrinterSettings.StringCollection
            Printers = System.Drawing.Printing.PrinterSettings.InstalledPrinters

            For I As Integer = 0 To Printers.Count - 1
                cl.Add(Printers(I), Printers(I))
            Next
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_RemotePrinters
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_RemotePrinters(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As String = "")
            cBox.Items.Clear()
            ' Same empty first entry as the local list, so index 0 is the fallback here too.
            cBox.Items.Add(String.Empty, Translator.LocalizedStringByKey("<LS:996#>")) 'Prazdna Polozka

            Dim Rs As ADODB.Recordset = New ADODB.Recordset

            ' Reads every printer name stored in _Sysevents_Printers; the nolock hint reads
            ' without waiting on locks and may return uncommitted rows.
            Dim cmd As New SqlClient.SqlCommand("SELECT Printer FROM _Sysevents_Printers with (nolock) ", Core.NETCore.Database.Connection())
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            Do While reader.Read()
                ' The stored name serves as both value and display text, so Selected is compared
                ' with it below.
                cBox.Items.Add(reader("Printer"), reader("Printer"))
            Loop
            Database.Close(reader, cmd)

            ' Unlike the local list, Selected is not added here and the default printer is not
            ' consulted, so a remembered printer missing from the table falls back to index 0.
            For I As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(I).DisplayText = Selected Then
                    'ak ma vybranu hodnotu z minula
                    cBox.SelectedIndex = I
                    Return
                End If
            Next
            cBox.SelectedIndex = 0
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_RemotePrinters
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_RemotePrinters(ByVal cl As Collection)
            Dim Rs As ADODB.Recordset = New ADODB.Recordset


            ' Collection variant of the remote list; the Finally closes the reader even when Add
            ' throws on a duplicate key.
            Dim cmd As New SqlClient.SqlCommand("SELECT Printer FROM _Sysevents_Printers with (nolock) ", Core.NETCore.Database.Connection)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            Try
                Do While reader.Read()
                    cl.Add(reader("Printer"), reader("Printer"))
                Loop
            Finally
                Database.Close(reader, cmd)
            End Try
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_Printers
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_Printers(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As String = "", _
                                    Optional ByVal UsePrintServer As Core.Enums.PrinterUseTCPServer = Core.Enums.PrinterUseTCPServer.uDefault)
            ' res holds True so that the inner Select can use it as a Case label; with
            ' PouzivatTiskovyServer True, Case False fails and Case res matches, so the remote
            ' list is loaded.
            Dim res As Boolean = True
            ' uTrue forces the remote list and uFalse forces the local list; uDefault defers to
            ' the print server setting.
            Select Case UsePrintServer
                Case Core.Enums.PrinterUseTCPServer.uTrue
                    GetList_RemotePrinters(cBox, Selected)
                Case Core.Enums.PrinterUseTCPServer.uFalse
                    GetList_LocalPrinters(cBox, Selected)
                Case Core.Enums.PrinterUseTCPServer.uDefault
                    Select Case Setting.SettingForPrint.PouzivatTiskovyServer
                        Case False
                            GetList_LocalPrinters(cBox, Selected)
                        Case res
                            GetList_RemotePrinters(cBox, Selected)
                    End Select
            End Select

        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_Printers
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_Printers(ByVal cl As Collection, Optional ByVal UsePrintServer As Core.Enums.PrinterUseTCPServer = Core.Enums.PrinterUseTCPServer.uDefault)
            ' Same True case label as in the combo overload; the remote list is chosen when the
            ' server setting is True.
            Dim res As Boolean = True
            Select Case UsePrintServer
                Case Core.Enums.PrinterUseTCPServer.uTrue
                    GetList_RemotePrinters(cl)
                Case Core.Enums.PrinterUseTCPServer.uFalse
                    GetList_LocalPrinters(cl)
                Case Core.Enums.PrinterUseTCPServer.uDefault
                    Select Case Setting.SettingForPrint.PouzivatTiskovyServer
                        Case False
                            GetList_LocalPrinters(cl)
                        Case res
                            GetList_RemotePrinters(cl)
                    End Select
            End Select
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		: GetList_PaperSource
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_PaperSource(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As Core.Enums.PrintPaperSource = Core.Enums.PrintPaperSource.Automaticky)
            ' Four fixed paper source entries; each DataValue is the enum value and each display
            ' text is a localized string.
            cBox.Items.Clear()
            cBox.Items.Add(Core.Enums.PrintPaperSource.Automaticky, Translator.LocalizedStringByKey("<LS:997#>"))
            cBox.Items.Add(Core.Enums.PrintPaperSource.HorniPodavac, Translator.LocalizedStringByKey("<LS:998#>"))
            cBox.Items.Add(Core.Enums.PrintPaperSource.DolniPodavac, Translator.LocalizedStringByKey("<LS:999#>"))
            cBox.Items.Add(Core.Enums.PrintPaperSource.Traktor, Translator.LocalizedStringByKey("<LS:1000#>"))

            ' Matches on DataValue against the enum, so the default Automaticky selects the first
            ' entry.
            For I As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(I).DataValue = Selected Then
                    'ak ma vybranu hodnotu z minula
                    cBox.SelectedIndex = I
                    Return
                End If
            Next

            cBox.SelectedIndex = 0
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		: GetList_PaperSourceFromPrinter
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_PaperSourceFromPrinter(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal PrinterName As String, Optional ByVal Selected As String = "")
            ' PaperSource is replaced on each pass of the For Each loop below; Printer is a new
            ' PrinterSettings that is pointed at the named printer before its trays are read.
            Dim PaperSource As System.Drawing.Printing.PaperSource = New System.Drawing.Printing.PaperSource()
            Dim Printer As New System.Drawing.Printing.PrinterSettings()

            cBox.Items.Clear()
            ' A -1 value entry comes first, so index 0 is the fallback when no tray name matches.
            cBox.Items.Add(-1, Translator.LocalizedStringByKey("<LS:996#>"))

            Printer.PrinterName = PrinterName
            For Each PaperSource In Printer.PaperSources
                ' Each tray is added by its SourceName alone, so the selection below matches
                ' Selected against that name.
                cBox.Items.Add(PaperSource.SourceName)
            Next

            For I As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items.Item(I).DisplayText = Selected Then
                    'ak ma vybranu hodnotu z minula
                    cBox.SelectedIndex = I
                    Return
                End If
            Next

            cBox.SelectedIndex = 0
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		: GetList_Quality
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_Quality(ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As Enums.Quality = Enums.Quality.Stredni)
            ' Refresh after Clear repaints the combo before the new items are added.
            cBoxInfrag.Items.Clear()
            cBoxInfrag.Refresh()
            ' Four fixed Enums.Quality values; with the default Selected of Stredni, the second
            ' entry becomes selected.
            cBoxInfrag.Items.Add(Enums.Quality.Vysoka, Translator.LocalizedStringByKey("<LS:1001#>"))
            cBoxInfrag.Items.Add(Enums.Quality.Stredni, Translator.LocalizedStringByKey("<LS:1002#>"))
            cBoxInfrag.Items.Add(Enums.Quality.Nizka, Translator.LocalizedStringByKey("<LS:1003#>"))
            cBoxInfrag.Items.Add(Enums.Quality.Koncept, Translator.LocalizedStringByKey("<LS:1004#>"))

            For I As Integer = 0 To cBoxInfrag.Items.Count - 1
                If cBoxInfrag.Items(I).DataValue = Selected Then
                    'ak ma vybranu hodnotu z minula
                    cBoxInfrag.SelectedIndex = I
                    Return
                End If
            Next

            cBoxInfrag.SelectedIndex = 0
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_AvailableDocs
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_AvailableDocs(ByVal ID_Skupina As Integer, ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, _
                             ByVal Selected As Integer, Optional ByVal ShowNAReport As Boolean = False)
            ' The command and reader are declared outside the Try so the Finally can close them on
            ' both the success path and the error path.
            Dim cmdTFL As New SqlClient.SqlCommand
            Dim drTFL As SqlClient.SqlDataReader

            Try
                cBoxInfrag.Items.Clear()
                ' A -1 entry comes first; whether it survives depends on ShowNAReport below.
                cBoxInfrag.Items.Add(-1, Translator.LocalizedStringByKey("<LS:996#>"))

                ' ID_Skupina is an Integer joined into the SQL text; the ORDER BY SortIndex clause
                ' sets the order shown in the combo.
                cmdTFL.CommandText = "SELECT ID,Nazev from PRINT_Report with (nolock) Where ID_Skupina=" & ID_Skupina & " order by SortIndex"
                cmdTFL.Connection = NETCore.Database.Connection()
                drTFL = cmdTFL.ExecuteReader
                Do While drTFL.Read
                    ' The ID becomes a trimmed string DataValue and Nazev becomes the display
                    ' text; concatenating with "" turns a DBNull field into an empty string before
                    ' Trim.
                    cBoxInfrag.Items.Add(Trim(drTFL("ID") & ""), Trim(drTFL("Nazev") & ""))
                Loop

                ' When ShowNAReport is False and at least one report was read, Items.Remove(0) is
                ' called; with no reports the -1 entry stays as the only item.
                If ShowNAReport = False Then If cBoxInfrag.Items.Count > 1 Then cBoxInfrag.Items.Remove(0)

                ' A saved combination for this group above -1 overrides the caller's Selected.
                Dim skupina As Integer = Print.LoadPrintGroupCombination(ID_Skupina)
                If skupina > -1 Then
                    Selected = skupina
                End If

                ' With no preselection, index 0 is chosen: the -1 entry, or the first report when
                ' that entry was removed.
                If Selected = -1 Then
                    cBoxInfrag.SelectedIndex = 0
                    Exit Sub
                End If

                If Selected <> -1 Then
                    For I As Integer = 0 To cBoxInfrag.Items.Count - 1
                        ' DataValue holds the ID as a string and Selected is an Integer, so the
                        ' comparison is numeric; for example, "12" matches 12.
                        If cBoxInfrag.Items.Item(I).DataValue = Selected Then
                            'ak ma vybranu hodnotu z minula
                            cBoxInfrag.SelectedIndex = I
                            cBoxInfrag.Refresh()
                            Exit Sub
                        End If
                    Next

                    ' The wanted report is not in this group's list, so the first entry is
                    ' selected instead.
                    cBoxInfrag.SelectedIndex = 0
                Else
                    cBoxInfrag.SelectedIndex = 0
                End If
            Catch ex As Exception
                ' In the Events interface the error is written as a private event instead of a
                ' message box, so no dialog waits for a user.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() + " " + ex.ToString())
                Else
                    MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
                End If
            Finally
                ' Runs after both success and error, so the reader and command are closed before
                ' the final Refresh.
                Database.Close(drTFL, cmdTFL)
            End Try
            ' Repaints the combo whatever the outcome, including after an error was reported.
            cBoxInfrag.Refresh()
        End Sub
        '------------------------------------------------------------------------------------------------------------------------
        '	Sub		:		GetList_AvailableDocs2
        '------------------------------------------------------------------------------------------------------------------------
        Shared Sub GetList_AvailableDocs2(ByVal ID_Skupina As Integer, ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, _
                        ByVal VychoziTiskopisGlobalni As Integer, ByVal VychoziTiskopisAdresniKarta As Integer)
            ' Differs from GetList_AvailableDocs: no -1 entry is added, so index 0 is the first
            ' report, and the preselection follows a fixed order of sources.
            Dim cmdTFL As New SqlClient.SqlCommand
            Dim drTFL As SqlClient.SqlDataReader

            Try
                cBoxInfrag.Items.Clear()

                cmdTFL.CommandText = "SELECT ID,Nazev from PRINT_Report with (nolock) Where ID_Skupina=" & ID_Skupina & " order by SortIndex"
                cmdTFL.Connection = NETCore.Database.Connection()
                drTFL = cmdTFL.ExecuteReader
                Do While drTFL.Read
                    cBoxInfrag.Items.Add(Trim(drTFL("ID") & ""), Trim(drTFL("Nazev") & ""))
                Loop

                ' Priority order is the address card default when above 0, then the saved group
                ' combination when above -1, then the global default; for example, card 0,
                ' combination -1 and global 7 make Selected 7.
                Dim Selected As Integer = -1

                'pokud je nastaven VychoziTiskopis na adresni karte, tak bere ten
                If VychoziTiskopisAdresniKarta > 0 Then
                    Selected = VychoziTiskopisAdresniKarta
                End If

                ' Reached only when the card gave no value; the group combination is loaded only
                ' in this case.
                If Selected = -1 Then
                    Dim skupina As Integer = Print.LoadPrintGroupCombination(ID_Skupina)
                    If skupina > -1 Then
                        Selected = skupina
                    Else
                        Selected = VychoziTiskopisGlobalni
                    End If
                End If

                ' A global default of -1 leaves nothing to look for, so the first report is
                ' selected.
                If Selected = -1 Then
                    cBoxInfrag.SelectedIndex = 0
                    Exit Sub
                End If

                If Selected <> -1 Then
                    For I As Integer = 0 To cBoxInfrag.Items.Count - 1
                        ' The same string-to-integer comparison as in GetList_AvailableDocs; the
                        ' first matching ID wins.
                        If cBoxInfrag.Items.Item(I).DataValue = Selected Then
                            'ak ma vybranu hodnotu z minula
                            cBoxInfrag.SelectedIndex = I
                            cBoxInfrag.Refresh()
                            Exit Sub
                        End If
                    Next

                    ' The chosen ID is not in this group, so the first report is selected.
                    cBoxInfrag.SelectedIndex = 0
                Else
                    cBoxInfrag.SelectedIndex = 0
                End If
            Catch ex As Exception
                ' In the Events interface the error is written as a private event, as in
                ' GetList_AvailableDocs, rather than shown in a message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() + " " + ex.ToString())
                Else
                    MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(drTFL, cmdTFL)
            End Try
            cBoxInfrag.Refresh()
        End Sub

        '------------------------------------------------------------------------------------------------------------------------
        '	Function		:		GetTiskopisNazev
        '------------------------------------------------------------------------------------------------------------------------
        Shared Function GetTiskopisNazev(ByVal IDReport As Integer) As String
            Dim TiskopineNazev As String = ""
            Try
                ' Looks up the name of a single report by ID; no row and any exception both give
                ' an empty string.
                Dim cmdTFL As New SqlClient.SqlCommand("SELECT Nazev from PRINT_Report with (nolock) Where ID=" & IDReport, NETCore.Database.Connection)
                Dim drTFL As SqlClient.SqlDataReader = cmdTFL.ExecuteReader
                If drTFL.Read Then
                    ' A DBNull name becomes "" through the concatenation before Trim.
                    TiskopineNazev = Trim(drTFL("Nazev") & "")
                Else
                    TiskopineNazev = ""
                End If
                Database.Close(drTFL, cmdTFL)
                Return TiskopineNazev
            Catch
                TiskopineNazev = ""
                Return TiskopineNazev
            End Try
        End Function

        '------------------------------------------------------------------------------------------------------------------------
        '	Property		:		PrintReportGroup
        '------------------------------------------------------------------------------------------------------------------------
        Shared ReadOnly Property PrintReportGroup(ByVal IDReport As Integer) As Integer
            Get
                Dim Result As Integer
                Try
                    ' Reads the group ID of one report; -1 marks a missing row or a failed query.
                    Dim cmdTFL As New SqlClient.SqlCommand("SELECT ID_Skupina from PRINT_Report with (nolock) Where ID=" & IDReport, NETCore.Database.Connection)
                    Dim drTFL As SqlClient.SqlDataReader = cmdTFL.ExecuteReader
                    If drTFL.Read Then
                        ' Val of the concatenated text gives 0 for a NULL or empty field, so a
                        ' NULL group returns 0 rather than -1.
                        Result = CInt(Val(drTFL("ID_Skupina") & ""))
                    Else
                        Result = -1
                    End If
                    Database.Close(drTFL, cmdTFL)
                Catch
                    Result = -1
                End Try
                Return Result
            End Get
        End Property

        ''' <summary>
        ''' Name of the virtual server kept per report and per computer in PRINT_PrintersSetting_VS;
        ''' the computer name comes from GetComputerInfo, so each machine reads and writes only its
        ''' own row.
        ''' </summary>
        Shared Property TargetVirtualServer(ByVal IDReport As Integer) As String
            Get
                Dim Result As String
                Try
                    Dim cmdTFL As New SqlClient.SqlCommand("SELECT VSName from PRINT_PrintersSetting_VS with (nolock) Where IDReport=" & IDReport _
                                                           & " AND ComputerName=@ComputerName ", NETCore.Database.Connection)
                    ' The computer name is bound as a parameter, while IDReport is an Integer
                    ' joined into the SQL text.
                    cmdTFL.Parameters.AddWithValue("@ComputerName", hardware.FiskalniModuly.GetComputerInfo().ComputerName)
                    Dim drTFL As SqlClient.SqlDataReader = cmdTFL.ExecuteReader
                    If drTFL.Read Then
                        ' The name is trimmed; a missing row or any exception yields an empty
                        ' string.
                        Result = Trim(drTFL("VSName") & "")
                    Else
                        Result = ""
                    End If
                    Database.Close(drTFL, cmdTFL)
                Catch
                    Result = ""
                End Try
                Return Result
            End Get
            Set(ByVal value As String)
                ' Upsert in a single batch: the row for this report and computer is inserted when
                ' absent and updated otherwise; the parameter values are first copied into
                ' declared variables of fixed length.
                Dim cmdInner As New SqlClient.SqlCommand("DECLARE @IDReport int ; SET @IDReport=" & IDReport _
                        & " DECLARE @ComputerName nvarchar(50) ; SET @ComputerName=@ComputerNameValue" _
                        & " DECLARE @VSName nvarchar(120) ; SET @VSName=@VSNameValue" _
                        & " IF NOT EXISTS (SELECT ID FROM PRINT_PrintersSetting_VS WHERE IDReport = @IDReport AND ComputerName Like @ComputerName)             " _
                        & "BEGIN " & vbTab & vbTab & "            INSERT INTO PRINT_PrintersSetting_VS (IDReport, ComputerName, VSName) SELECT @IDReport, @ComputerName, @VSName             " _
                        & "END             " _
                        & "ELSE             " _
                        & "BEGIN " & vbTab & vbTab & "            UPDATE PRINT_PrintersSetting_VS SET VSName=@VSName WHERE IDReport=@IDReport AND ComputerName Like @ComputerName             " _
                        & "END " _
                        , NETCore.Database.Connection)
                ' Assigning this value to the nvarchar(50) variable in the batch cuts off a longer
                ' name at 50 characters, and the VS name is likewise cut off at 120.
                cmdInner.Parameters.AddWithValue("@ComputerNameValue", hardware.FiskalniModuly.GetComputerInfo().ComputerName)
                ' Trimmed before saving, which matches the Trim applied on read.
                cmdInner.Parameters.AddWithValue("@VSNameValue", Trim(value))
                cmdInner.ExecuteNonQuery()
                Database.Close(cmdInner)
            End Set
        End Property

    End Class
End Namespace
