' Edits one existing PRINT_Report row, chosen by the ID given to the constructor: the row is
' loaded into the controls during construction and written back when OK is pressed. Loading reads
' the row through an ADO recordset, fills the group, printer, paper source, quality and library
' combos with the stored values preselected, then refreshes the report-file label and the
' subreport grid. Subreports of the same report are listed in a grid bound from a SqlDataAdapter
' query. Toolbar tools or a double-click add, edit or delete them, and the grid is reloaded after
' each change. The report file is stored, cleared, exported and previewed through Core.Printing,
' keyed by the same ID. The row must already exist: if the query finds none, the controls stay
' empty and saving writes nothing.
Imports System.Drawing.Printing
Imports Core.NETCore.Database
Imports Core.Printing
Imports System.Data.SqlClient

Namespace Setting.ActiveXControls.EditForms
Public Class Add_Report

    ''' <summary>
    ''' True when the form was opened for a freshly created record; only BtnStorno_Click reads it,
    ''' and it deletes that record on cancel.
    ''' </summary>
    Private AddNewMode As Boolean = False

    ''' <summary>
    ''' ID of the PRINT_Report row. Every query, save, subreport link and report-file call in this
    ''' form keys on it.
    ''' </summary>
    Private iID As Integer = -1

    ''' <summary>
    ''' Set to True once the constructor has finished loading.
    ''' </summary>
    Dim Loaded As Boolean = False

    ''' <summary>
    ''' iID and AddNewMode must be assigned before Nacist runs, because its query is built from iID.
    ''' With the default of -1, the query would match no row.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        Me.AddNewMode = AddNewMode
        Nacist()
        Loaded = True
    End Sub

    ''' <summary>
    ''' Nacist does nothing when the query finds no row, so the controls keep their designer
    ''' defaults. Each field is read as Value &amp; "", which turns a database null into an empty
    ''' string before Trim or Val.
    ''' </summary>
    Private Sub Nacist()

        Dim Rst As ADODB.Recordset
        Rst = New ADODB.Recordset
        Rst.Open("SELECT * from PRINT_Report Where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not Rst.EOF Then

            ' Groups are filled first with the stored ID_Skupina preselected. A null value becomes
            ' 0 through Val, so a group is selected only if one has ID 0.
            Nacist_Skupiny(Val(Rst.Fields("ID_Skupina").Value & ""))

            TxtNazev.Text = Trim(Rst.Fields("Nazev").Value & "")
            TxtQry.Text = Trim(Rst.Fields("Report_Qry").Value & "")
            TxtQryTest.Text = Trim(Rst.Fields("Report_Qry_Test").Value & "")

            ' Printer combos are given the stored printer name to preselect. Paper source and
            ' quality are given numeric values; Ulozit writes back the same kind of value for
            ' each.
            Core.Printing.UI.GetList_Printers(CboTiskarna, Trim(Rst.Fields("Default_Printer").Value & ""), Core.Enums.PrinterUseTCPServer.uDefault)
            Core.Printing.UI.GetList_PaperSource(CboZdrojPapiru, Val(Rst.Fields("Default_PaperSource").Value & ""))
            Core.Printing.UI.GetList_Quality(CboKvalita, Val(Rst.Fields("Default_Quality").Value & ""))

            Core.Printing.UI.GetList_Printers(cboOtherPages, Trim(Rst.Fields("OtherPagePrinter").Value & ""), Core.Enums.PrinterUseTCPServer.uDefault)
            Core.Printing.UI.GetList_Printers(cboLastPage, Trim(Rst.Fields("LastPagePrinter").Value & ""), Core.Enums.PrinterUseTCPServer.uDefault)
            ' Only the exact value 1 counts as set. Assigning Checked here can raise
            ' chkMultiPrinterDoc_CheckedChanged, which applies the same enable state to the two
            ' page-printer combos.
            If Val(Rst.Fields("MultiPrinterDoc").Value & "") = 1 Then
                chkMultiPrinterDoc.Checked = True
                cboOtherPages.Enabled = True
                cboLastPage.Enabled = True
            Else
                chkMultiPrinterDoc.Checked = False
                cboOtherPages.Enabled = False
                cboLastPage.Enabled = False
            End If
            ' A null copy count gives 0 through Val. If 0 lies outside the numeric control's
            ' range, the assignment throws and the count falls back to 1.
            Try
                nm_Kopie.Value = Val(Rst.Fields("Default_Copies").Value & "")
            Catch
                nm_Kopie.Value = 1
            End Try

            ' These flags are stored as integers, where 1 means checked and any other value means
            ' unchecked.
            If Val(Rst.Fields("Zakazat").Value & "") = 1 Then
                ChkZakazat.Checked = True
            Else
                ChkZakazat.Checked = False
            End If
            If Val(Rst.Fields("UsePrintServer").Value & "") = 1 Then
                chkUsePrintServer.Checked = True
            Else
                chkUsePrintServer.Checked = False
            End If
            If Val(Rst.Fields("UsePSdefaultPrinter").Value & "") = 1 Then
                chkPrintServerUseDefaultPrinter.Checked = True
            Else
                chkPrintServerUseDefaultPrinter.Checked = False
            End If

            ' Library combo is filled from PRINT_Report_Knihovny with the stored ID_Knihovna
            ' preselected.
            MdCore.df.dg_DB_Seznam("PRINT_Report_Knihovny", CboKnihovna, 1, Val(Rst.Fields("ID_Knihovna").Value & ""), True, Translator.LocalizedStringByKey("<LS:1843#>"), True)

            ' The label and the subreport grid depend only on iID, so both come last, after the
            ' fields are shown.
            RefreshState()

            Nacist_Subreporty()

        End If
        ' The recordset is closed whether or not a row was found.
        Rst.Close()
        Rst = Nothing
    End Sub

    ''' <summary>
    ''' Ulozit reopens the same row and copies every control back into it. If the row is gone,
    ''' nothing is written.
    ''' </summary>
    Public Sub Ulozit()

        Dim Rst As ADODB.Recordset
        Rst = New ADODB.Recordset
        Rst.Open("SELECT * from PRINT_Report Where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not Rst.EOF Then
            ' The group is optional and stays unchanged when nothing is selected. The printer,
            ' paper source, quality and library combos are read without a check, so each must have
            ' a selected item before saving.
            If CboSkupina.SelectedItem IsNot Nothing Then
                Rst.Fields("ID_Skupina").Value = CboSkupina.SelectedItem.DataValue
            End If
            Rst.Fields("Nazev").Value = TxtNazev.Text

            ' Printers are saved by their display text and paper source and quality by data value,
            ' matching the arguments Nacist passes to the GetList_ helpers.
            Rst.Fields("Default_Printer").Value = CboTiskarna.SelectedItem.DisplayText
            Rst.Fields("Default_PaperSource").Value = CboZdrojPapiru.SelectedItem.DataValue
            Rst.Fields("Default_Quality").Value = CboKvalita.SelectedItem.DataValue
            Rst.Fields("Default_Copies").Value = nm_Kopie.Value

            Rst.Fields("Report_Qry").Value = Trim(TxtQry.Text)
            Rst.Fields("Report_Qry_Test").Value = Trim(TxtQryTest.Text)

            ' The last-page and other-pages printers are saved even when chkMultiPrinterDoc is
            ' unchecked.
            Rst.Fields("OtherPagePrinter").Value = Trim(Me.cboOtherPages.SelectedItem.DisplayText)
            Rst.Fields("LastPagePrinter").Value = Trim(Me.cboLastPage.SelectedItem.DisplayText)

            ' Check boxes are stored as 1 or 0, the form that Nacist tests with = 1.
            If ChkZakazat.Checked = True Then
                Rst.Fields("Zakazat").Value = 1
            Else
                Rst.Fields("Zakazat").Value = 0
            End If

            If chkMultiPrinterDoc.Checked = True Then
                Rst.Fields("MultiPrinterDoc").Value = 1
            Else
                Rst.Fields("MultiPrinterDoc").Value = 0
            End If

            If chkUsePrintServer.Checked = True Then
                Rst.Fields("UsePrintServer").Value = 1
            Else
                Rst.Fields("UsePrintServer").Value = 0
            End If

            If chkPrintServerUseDefaultPrinter.Checked = True Then
                Rst.Fields("UsePSdefaultPrinter").Value = 1
            Else
                Rst.Fields("UsePSdefaultPrinter").Value = 0
            End If

            Rst.Fields("ID_Knihovna").Value = CboKnihovna.SelectedItem.DataValue

            ' Update writes all assigned fields to the row through the optimistic-lock recordset.
            Rst.Update()
        End If

        Rst.Close()
        Rst = Nothing

    End Sub

    ''' <summary>
    ''' Nacist_Skupiny appends every group sorted by name without clearing the combo, so it must run
    ''' only once per form. Afterwards it selects the first item whose DataValue equals ID, and
    ''' leaves the selection untouched if none matches.
    ''' </summary>
    Private Sub Nacist_Skupiny(ByVal ID As Integer)

        Dim Rst As ADODB.Recordset

        Rst = New ADODB.Recordset
        Rst.Open("SELECT * from PRINT_Report_Skupiny order by Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not Rst.EOF

            CboSkupina.Items.Add(Rst.Fields("ID").Value, Trim(Rst.Fields("Nazev").Value & ""))
            Rst.MoveNext()

        Loop
        Rst.Close()
        Rst = Nothing

        ' Example: groups with IDs 3, 7 and 9 in name order and ID = 7 give SelectedIndex 1.
        For i_index As Integer = 0 To CboSkupina.Items.Count - 1
            If CboSkupina.Items(i_index).DataValue = ID Then
                CboSkupina.SelectedIndex = i_index
                Exit For
            End If
        Next

    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Saving happens before the result is set, so a caller that sees OK can reread the row.
        Me.Ulozit()
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        ' In add-new mode the record was created before the form opened, so cancelling removes it
        ' through DeleteRecord.
        If AddNewMode = True Then
            Core.Database.RecordControl.DefaultInstance.DeleteRecord("PRINT_Report", iID, False, "Opravdu odstranit vybraný záznam?")
        End If

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' The chosen file is stored against this report's ID, and the label is refreshed to reflect
    ''' it.
    ''' </summary>
    Private Sub BtnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Core.Printing.IO.SaveReport(OpenFileDialog1.FileName, iID)
            RefreshState()
        End If
    End Sub

    ''' <summary>
    ''' The label shows one of two localized keys, depending on whether a report file is stored for
    ''' iID.
    ''' </summary>
    Private Sub RefreshState()
        If Core.Printing.IO.ReportExist(iID) = True Then
            LblState.Text = Translator.LocalizedStringByKey("<LS:1844#>")
        Else
            LblState.Text = Translator.LocalizedStringByKey("<LS:1843#>")
        End If
    End Sub

    Private Sub BtnReportClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReportClear.Click

        ' The file is deleted only after a Yes answer; the label then refreshes.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1845#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Core.Printing.IO.DeleteReport(iID)
            RefreshState()
        End If

    End Sub
    ''' <summary>
    ''' Each call fills a new DataSet and rebinds the grid, so reloading after a change replaces all
    ''' rows. Errors go to the event list for Events-interface users and to a message box otherwise.
    ''' </summary>
    Public Sub Nacist_Subreporty()
        Try
            Dim SQLstring As String = "SELECT ID , " & _
                                        "           Report_Name_Display, " & _
                                        "           Report_Name  " & _
                                        "FROM       PRINT_Report_Subreports " & _
                                        "WHERE      ID_Report=" & iID

            Dim adapter As SqlDataAdapter
            Dim dataset As New DataSet
            adapter = New SqlClient.SqlDataAdapter(SQLstring, Core.NETCore.Database.Connection)
            dataset.Clear()
            adapter.Fill(dataset, "Tbl")

            Grd.SetDataBinding(dataset, "Tbl")
            ' The adapter is closed after binding; the grid keeps the rows already copied into the
            ' DataSet.
            Core.NETCore.Database.Close(adapter)
        Catch exc As Exception
            ' Errors go to the event list for Events-interface users and to a message box for all others.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & exc.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clicks select whole rows, and only one row at a time.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White

        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

        ' The first column, ID, is hidden but kept, because Edit_Subreport and Delete_Subreport
        ' read Cells("ID") from the selected row.
        e.Layout.Bands(0).Columns(0).Hidden = True

        Grd.DisplayLayout.Bands(0).Columns("Report_Name_Display").Header.Caption = Translator.LocalizedStringByKey("<LS:1846#>")
        Grd.DisplayLayout.Bands(0).Columns("Report_Name").Header.Caption = Translator.LocalizedStringByKey("<LS:184#>")

        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

    End Sub

    ''' <summary>
    ''' The recordset is opened on the ID returned by NewID and edited without AddNew, so a row with
    ''' that ID must already exist when the query runs. The row is linked to this report before the
    ''' dialog opens. The grid reloads only on OK.
    ''' </summary>
    Public Sub Add_Subreport()

        Dim Rst As ADODB.Recordset
        Dim F As New Add_Subreport
        Rst = New ADODB.Recordset
        Rst.Open("SELECT * from PRINT_Report_Subreports where ID=" & Core.NETCore.Database.NewID("PRINT_Report_Subreports"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rst.Fields("ID_Report").Value = iID
        Rst.Update()
        F.i_ID_Report = iID
        ' The dialog receives the subreport ID through Tag and the parent report ID through
        ' i_ID_Report, both set before its Nacist is called.
        F.Tag = Rst.Fields("ID").Value
        Rst.Close()
        Rst = Nothing
        F.Nacist()
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist_Subreporty()
        End If
    End Sub

    ''' <summary>
    ''' Edit_Subreport passes the first selected row's ID. With no selection, Rows(0) throws and the
    ''' empty Catch ends the call without a message.
    ''' </summary>
    Public Sub Edit_Subreport()
        Try
            Dim Frm As New Add_Subreport
            Frm.Tag = Grd.Selected.Rows(0).Cells("ID").Value
            Frm.i_ID_Report = iID
            Frm.Nacist()
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Nacist_Subreporty()
            End If
        Catch
        End Try
    End Sub
    Public Sub Delete_Subreport()
        ' Delete_Subreport returns at once without a selection, so the confirmation is never
        ' shown.
        If Grd.Selected.Rows.Count = 0 Then Return

        If MsgBox(Translator.LocalizedStringByKey("<LS:1848#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Core.Database.RecordControl.DefaultInstance.DeleteRecord("PRINT_Report_Subreports", Grd.Selected.Rows(0).Cells("ID").Value, False, "Opravdu odstranit vybraný záznam?")
            Nacist_Subreporty()
        End If
    End Sub

    ''' <summary>
    ''' Editing opens only when the pointer last entered a grid row or an element inside one.
    ''' Double-clicks on headers or empty grid area return without action.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim element As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = DirectCast(element, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            ' Attempt to get the ancestor of type 
            ' RowUIElement given any arbitrary UIElement:
            rowElement = DirectCast(element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            ' If no RowUIElement found then there's no need to
            ' continue:
            If rowElement Is Nothing Then
                Return
            End If
        End If

        Edit_Subreport()
    End Sub

    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        ' Export is keyed only by iID, so unsaved edits in the form do not affect it.
        Core.Printing.IO.ExportReport(iID)
    End Sub

    ''' <summary>
    ''' The page-printer combos are usable only while multi-printer output is checked.
    ''' </summary>
    Private Sub chkMultiPrinterDoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiPrinterDoc.CheckedChanged
        If chkMultiPrinterDoc.Checked = False Then
            cboLastPage.Enabled = False
            cboOtherPages.Enabled = False
        Else
            cboLastPage.Enabled = True
            cboOtherPages.Enabled = True
        End If
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Tool keys Add, Edit and Delete route to the matching subreport methods; other keys are
        ' ignored.
        Select Case e.Tool.Key
            Case "Add" : Me.Add_Subreport()
            Case "Edit" : Edit_Subreport()
            Case "Delete" : Delete_Subreport()
        End Select
    End Sub

    ''' <summary>
    ''' The preview passes the five query text boxes and the selected printer name with
    ''' QryType.Vychozi. Any exception is shown in a message box rather than closing the form.
    ''' </summary>
    Private Sub btnTestNahled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestNahled.Click

        Try

            Core.Printing.Print.NahledTisk(iID, Me.txtQuery1.Text, Me.txtQuery2.Text, Me.txtQuery3.Text, Me.txtQuery4.Text, Me.txtQuery5.Text, CboTiskarna.SelectedItem.DisplayText, Core.Printing.Enums.QryType.Vychozi, "")
        Catch ex As Exception

            MsgBox("Chyba : " & ex.ToString)

        End Try

    End Sub
End Class
End Namespace
