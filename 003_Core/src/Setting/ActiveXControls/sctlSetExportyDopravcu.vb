' Loads the rows of DOPRAVA_CIS_Dopravci into a grid and lets the user add, edit, delete or export
' them from a toolbar. Nacist queries the table, binds the result to Grd, then calls Set_Tlacitka
' to match the toolbar to the selection and raises OnLoadItems with the row count. Add, Edit and
' Delete each end by calling Nacist, so the grid is rebuilt after every change. Selection changes,
' key releases and mouse releases on the grid call Set_Tlacitka again, so Edit is enabled only for
' a single selected row.
Imports Core.CurrentConnection
Imports System.Reflection
Imports Core.NETCore
Imports System.Data.SqlClient

Namespace Setting.ActiveXControls
Public Class sctlSetExportyDopravcu

    Public Event OnLoadItems(ByVal Items As Integer)

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        Nacist()
    End Sub
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    Public Sub LoadSetting()
        Nacist()
    End Sub
    Private Sub Nacist()
        Try

            Dim sSQL As String
            ' Each CASE turns a send flag into text, giving 'ANO' when the flag is 1 and 'NE'
            ' otherwise, so a NULL flag also shows 'NE'. The filter ID > 0 leaves out rows whose
            ' ID is zero or negative.
            sSQL = "SELECT      ID,NAZEV,ODESLAT,ODESLATFTP,ODESLATWEBSERVICE," & _
                        "            CASE when ODESLAT=1 THEN 'ANO' ELSE 'NE' END as OdeslatSMTP," & _
                        "             CASE when ODESLATFTP=1 THEN 'ANO' ELSE 'NE' END as SendFTP," & _
                        "             CASE when ODESLATWEBSERVICE=1 THEN 'ANO' ELSE 'NE' END as SendWS" & _
                        "             FROM       DOPRAVA_CIS_Dopravci " & _
                        " WHERE ID > 0 "
            Dim gridAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, Core.NETCore.Database.Connection)
            Dim dataTable As DataTable = New DataTable()
            gridAdapter.Fill(dataTable)
            Grd.DataSource = dataTable
            Core.NETCore.Database.Close(gridAdapter)
            ' The toolbar state is recomputed here because the grid has just been rebound.
            Set_Tlacitka()
            ' Listeners receive the number of top-level rows now bound to the grid.
            RaiseEvent OnLoadItems(Grd.Rows.Count)

        Catch ex As Exception
            ' Exactly one of these two runs. The Events interface logs the error as an event, and
            ' every other type shows a message box.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            If mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a cell selects the whole row, header clicks sort by a single column, and row
    ''' filtering is turned on.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
            e.Layout.Grid.Height = 0
            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0
            e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle


            ' These columns are hidden by position, not by name: 0 is ID and 2 to 4 are the raw
            ' flag columns, following the SELECT order in Nacist. Reordering that list would hide
            ' the wrong columns.
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(2).Hidden = True
            e.Layout.Bands(0).Columns(3).Hidden = True
            e.Layout.Bands(0).Columns(4).Hidden = True



            e.Layout.Bands(0).Columns.Item("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1472#>")
            e.Layout.Bands(0).Columns.Item("odeslatsmtp").Header.Caption = Translator.LocalizedStringByKey("<LS:1473#>")
            e.Layout.Bands(0).Columns.Item("sendftp").Header.Caption = Translator.LocalizedStringByKey("<LS:1474#>")
            e.Layout.Bands(0).Columns.Item("sendws").Header.Caption = "Odeslat přes WebServices"


        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try

    End Sub

    ''' <summary>
    ''' Edit opens one record and Delete loops over every selected row. So with 0 rows selected both
    ''' tools are off, with 1 row both are on, and with 3 rows only Delete is on.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False

            Case 1
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True


            Case Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        End Select
    End Sub

    Public Sub Add()
        ' A new ID is fetched before the dialog opens, and True is passed with it. The grid
        ' reloads only when the dialog returns OK.
        Dim Dialog As New Core.Add_Doprava(Core.NETCore.Database.NewID("DOPRAVA_CIS_SkupinyDoprav"), True)
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub

    Private Sub Edit()
        ' Only the first selected row's ID is read. Both callers reach this with exactly one row
        ' selected: the toolbar Edit tool is enabled only in that case, and the double-click
        ' handler checks the count.
        Dim Dialog As New Core.Add_NastaveniExportu(CInt(Grd.Selected.Rows(0).Cells.Item("ID").Value), False)
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub

    Private Sub Delete()
        ' Any answer other than Yes leaves without deleting anything.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1475#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim Q As New ADODB.Recordset
        For i As Integer = 0 To Grd.Selected.Rows.Count - 1
            ' One DELETE statement runs for each selected row over the ADO connection. For
            ' example, selected rows with IDs 5 and 9 send two separate statements.
            Q.Open("DELETE DOPRAVA_CIS_Dopravci WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells.Item("ID").Value), mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        Next


        ' Reloading removes the deleted rows from the grid and turns off the tools that need a
        ' selection.
        Nacist()
    End Sub


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try

            ' These keys must match the tool keys defined on UltraToolbarsManager1. Export passes
            ' the whole grid with the Vse selection.
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Export"
                    Core.NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)


            End Select


        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            ' The reload after the error report makes the grid show the current table contents.
            ' This matters if Delete stopped partway, after some rows were already removed.
            Nacist()
        End Try

    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = sender

        Dim Element As Infragistics.Win.UIElement = Grid.DisplayLayout.UIElement.LastElementEntered
        Dim Row As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf (Element) Is Infragistics.Win.UltraWinGrid.RowUIElement Then

            Row = Element
        Else
            Row = Element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If Row Is Nothing Then Exit Sub
        End If

        If Grd.Selected.Rows.Count = 1 Then


            Edit()
        End If

    End Sub

    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()

    End Sub

    ''' <summary>
    ''' Keyboard selection changes also refresh the toolbar, in addition to AfterSelectChange.
    ''' </summary>
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Mouse selection changes are handled the same way as keyboard ones.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

    End Sub
End Class
End Namespace
