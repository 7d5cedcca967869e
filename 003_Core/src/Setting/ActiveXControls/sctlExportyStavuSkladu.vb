' Lists the stock-state export definitions stored in EXPORTY_StavSkladu_Settings in a grid and
' lets the user add, edit, delete and run them. LoadSetting reads the table and binds it to the
' grid; then Grd_InitializeRow fills the display-only Format and Sklad columns from the hidden ID
' columns. Toolbar clicks are dispatched by tool key, and Add and Edit reload the grid only when
' their dialog returns OK. SetTlacitka must run after every reload or selection change so that the
' Edit, Delete and RunExport buttons match the number of selected rows.
Imports System.Data.SqlClient
Namespace Setting.ActiveXControls
Public Class sctlExportyStavuSkladu
    Public Delegate Sub SettingChangeEventHandler()
    ''' <summary>
    ''' Always False, whatever has been changed in the grid.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Dim iSettingChange As Boolean = False
    Public Event SettingChange As SettingChangeEventHandler
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public Sub LoadSetting()
        Try
            ' ISNULL gives each column a default, so a NULL IDFormat or IDSklad reads as 1. The
            ' FTPUpload and ZahrnoutNuloveStavy bit flags are shown as the text 'ANO' or 'NE'.
            ' Format and Sklad start as empty strings and are filled per row in Grd_InitializeRow.
            Dim sSQL As String = "" _
                    & "SELECT " _
                    & "     ID, " _
                    & "            ISNULL(IDFormat,1) as IDFormat, " _
                    & "            '' as Format," _
                    & "            ISNULL(IDSklad,1) as IDSklad, " _
                    & "            '' as Sklad," _
                    & "            ISNULL(OutputFile,'') as OutputFile, " _
                    & "            ISNULL(OutputFolder,'') as OutputFolder, " _
                    & "            CASE WHEN ISNULL(FTPUpload,0)=1 THEN 'ANO' ELSE 'NE' END as FTPUpload," _
                    & "            ISNULL(Prirazka,0) as Prirazka, " _
                    & "            ISNULL(Poznamka,'') as Poznamka, " _
                    & "             CASE WHEN ISNULL(ZahrnoutNuloveStavy,0)=1 THEN 'ANO' ELSE 'NE' END as ZahrnoutNuloveStavy  " _
                    & " FROM " _
                    & "      EXPORTY_StavSkladu_Settings "


            ' The query is wrapped as a derived table so the rows come back sorted by ID.
            sSQL = "SELECT * from (" & sSQL & ") DTBL ORDER BY   ID"
            Dim Adapter As SqlDataAdapter
            Dim Data As New DataSet
            Adapter = New SqlDataAdapter(sSQL, Core.NETCore.Database.Connection)
            Data.Clear()
            ' The table name "Nazvy" must match the data member passed to SetDataBinding on the
            ' next line.
            Adapter.Fill(Data, "Nazvy")
            Grd.SetDataBinding(Data, "Nazvy")
            Core.NETCore.Database.Close(Adapter)
            ' A rebind changes the selection, so the buttons are recomputed here.
            SetTlacitka()
        Catch ex As Exception
            ' With the Events interface, the error goes to the event list instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        SetTlacitka()
    End Sub
    ''' <summary>
    ''' Exceptions are swallowed. For example, with no row selected, Edit fails on
    ''' Grd.Selected.Rows(0) and nothing happens.
    ''' </summary>
    Private Sub Grd_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles Grd.DoubleClickRow
        Try
            Edit()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a cell selects the whole row, and SelectType.Single limits the selection to one row
    ''' at a time.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        ' These columns stay in the band but are hidden, because Grd_InitializeRow reads them to
        ' fill Format and Sklad.
        e.Layout.Bands(0).Columns("IDFormat").Hidden = True
        e.Layout.Bands(0).Columns("IDSklad").Hidden = True
        e.Layout.Bands(0).Columns("ID").Header.Caption = "ID Exportu "
        e.Layout.Bands(0).Columns("Format").Header.Caption = "Formát"
        e.Layout.Bands(0).Columns("Sklad").Header.Caption = "Sklad"
        e.Layout.Bands(0).Columns("OutputFile").Header.Caption = "Výstupní soubor"
        e.Layout.Bands(0).Columns("OutputFolder").Header.Caption = "Výstupní složka"
        e.Layout.Bands(0).Columns("FTPUpload").Header.Caption = "Přenos na FTP"
        e.Layout.Bands(0).Columns("ZahrnoutNuloveStavy").Header.Caption = "Zahrnout nulové stavy"
        e.Layout.Bands(0).Columns("Prirazka").Header.Caption = "Přirážka k NC"
        e.Layout.Bands(0).Columns("Poznamka").Header.Caption = "Poznámka"
        ' Sets the left-to-right column order regardless of the column order in the SELECT.
        e.Layout.Bands(0).Columns("ID").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Format").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Sklad").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("OutputFile").Header.VisiblePosition = 4
        e.Layout.Bands(0).Columns("OutputFolder").Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns("FTPUpload").Header.VisiblePosition = 6
        e.Layout.Bands(0).Columns("ZahrnoutNuloveStavy").Header.VisiblePosition = 7
        e.Layout.Bands(0).Columns("Prirazka").Header.VisiblePosition = 8
        e.Layout.Bands(0).Columns("Poznamka").Header.VisiblePosition = 9
        e.Layout.Bands(0).Columns("ID").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).Columns("ID").CellAppearance.FontData.Name = "Arial"
        e.Layout.Bands(0).Columns("ID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("FTPUpload").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("FTPUpload").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("ZahrnoutNuloveStavy").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        ' Shows the markup as a whole number: 12.6 displays as "13" and 0 as "0".
        e.Layout.Bands(0).Columns("Prirazka").Format = "#0"
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
    End Sub
    ''' <summary>
    ''' Cases match the toolbar tool keys exactly; a key not listed here is ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Refresh"
                LoadSetting()
            Case "RunExport"
                RunExport()
        End Select
    End Sub
    Private Sub RunExport()
        Try
            ' Runs only after a Yes. The progress bar is shown as step 1 of 1 while the export
            ' runs, and the Finally block clears it.
            If MsgBox("Přejete si spustit vybraný export ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, "Export stavu skladu ....")
                ' Uses the first selected row, since the button is enabled only with exactly one
                ' selected. Val then CStr normalises the cell: 7 gives "7", and an empty cell
                ' gives "0".
                NETCore.Sklad.Export.ExportStavySkladu(CStr(Val(Grd.Selected.Rows(0).Cells("ID").Value & "")))
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' This runs on every path, including the No answer and reported exceptions.
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
        End Try
    End Sub
    Private Sub Add()
        ' A fresh ID is taken from NETCore.Database.NewID for the table, and True is passed to the
        ' dialog for a new record. The grid reloads only if the dialog returns OK.
        Dim frm As New SetExportStavu(NETCore.Database.NewID("EXPORTY_StavSkladu_Settings"), True)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadSetting()
        End If
    End Sub
    Private Sub Edit()
        ' The selected row's ID goes through Val before CInt, so an empty cell yields 0 rather
        ' than a conversion error. False is passed because this is an existing record.
        Dim frm As New SetExportStavu(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value & "")), False)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadSetting()
        End If
    End Sub
    Private Sub Delete()
        If MsgBox("Odstranit vybrané záznamy ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim i As Integer = 0
            ' Each selected row is deleted with its own command. Val makes the ID numeric before
            ' it is joined into the SQL, so an ID of 15 gives "DELETE ... WHERE ID=15".
            For i = 0 To Grd.Selected.Rows.Count - 1
                Dim Command As New SqlCommand("DELETE FROM EXPORTY_StavSkladu_Settings WHERE ID=" & Val(Grd.Selected.Rows(i).Cells("ID").Value & ""), NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            Next
            ' Reloads once, after all deletes have run.
            LoadSetting()
        End If
    End Sub
    ''' <summary>
    ''' With no row selected, all three buttons are disabled. With exactly one row, all are enabled.
    ''' With more than one, only Delete stays enabled, because Edit and RunExport act on a single
    ''' row.
    ''' </summary>
    Private Sub SetTlacitka()
        If Grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("RunExport").SharedProps.Enabled = False
        End If
        If Grd.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("RunExport").SharedProps.Enabled = True
        End If
        If Grd.Selected.Rows.Count > 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("RunExport").SharedProps.Enabled = False
        End If
    End Sub
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' Maps the format ID to its display name. IDs 1 and 2 have names; any other value
            ' shows "---". A NULL in the table already arrives as 1 from the query's ISNULL.
            Select Case CInt(Val(e.Row.Cells("IDFormat").Value & ""))
                Case 1
                    e.Row.Cells("Format").Value = "Velkoobchod Alfa"
                Case 2
                    e.Row.Cells("Format").Value = "Velkoobchod Beta"
                Case Else
                    e.Row.Cells("Format").Value = "---"
            End Select
            ' Looks up the warehouse name from the hidden IDSklad through Sklad.UI.NazevSkladu.
            ' Any failure is swallowed, leaving that row's display cells as they were.
            e.Row.Cells("Sklad").Value = Sklad.UI.NazevSkladu(CInt(Val(e.Row.Cells("IDSklad").Value & "")), True)
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
