' Shows the payment methods stored in DOKLADY_CIS_FormyUhrady in a grid and lets the user add,
' edit, delete and export them from a toolbar. Nacist loads the rows into a DataTable bound to the
' grid, then sets the Edit and Delete buttons through Set_Tlacitka and raises OnLoadItems with the
' row count. The constructor already calls Nacist, so that first OnLoadItems cannot yet have a
' listener attached. Add and Edit open the same dialog and reload only when it returns OK, and
' Delete reloads after removing rows. Selection, key and mouse events all rerun Set_Tlacitka, so
' the buttons follow the current selection.
Imports Core.NETCore.UserInterface

Namespace Setting.ActiveXControls
Public Class sctlSetZpusobyPlatby
  Inherits System.Windows.Forms.UserControl
  Public Event OnLoadItems(ByVal Items As Integer)


  Dim iSettingChange As Boolean = False
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Nacist()




  End Sub

  Public ReadOnly Property AllowSave() As Boolean
    Get
      AllowSave = False
    End Get
  End Property

  Public Event SettingChange()


  Public ReadOnly Property SettingChanged() As Boolean
    Get
      Return iSettingChange
    End Get
  End Property

  ''' <summary>
  ''' Public way to read the table again; it does the same load as construction.
  ''' </summary>
  Public Sub LoadSetting()
    Nacist()

  End Sub

  ''' <summary>
  ''' Reloads the whole grid, newest ID first, then resets the buttons and reports the row count. On
  ''' failure the grid keeps its previous rows and the error goes to the event list in the Events
  ''' interface, otherwise to a message box.
  ''' </summary>
  Private Sub Nacist()
    Try
      Dim sSQL As String
      sSQL = "SELECT " & _
              "     ID, " & _
              "           FormaUhrady, " & _
              "            CASE when Support_Prevodem=1 THEN 'ANO' ELSE 'NE' END as Prevodem, " & _
              "            CASE when Support_Hotove=1 THEN 'ANO' ELSE 'NE' END as Hotove " & _
              " FROM  " & _
              "     DOKLADY_CIS_FormyUhrady  " & _
              ""
      sSQL = sSQL & "  ORDER BY ID Desc "



      Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
      Dim dt As New DataTable
      ' Fill runs the query into a new table, and the grid is rebound only after that succeeds,
      ' which is why a failed query leaves the old rows showing.
      da.Fill(dt)
      Grd.DataSource = dt
      NETCore.Database.Close(da)
      ' The buttons are reset after rebinding so that they match whatever selection the new rows
      ' leave.
      Set_Tlacitka()
      RaiseEvent OnLoadItems(Grd.Rows.Count)
    Catch ex As Exception
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
  End Sub

  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    Try

      ' A click on any cell selects its whole row, so Selected.Rows, which drives the buttons,
      ' Edit and Delete, fills on a single click.
      e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
      e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
      e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
      e.Layout.Override.DefaultRowHeight = 4
      e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free

      e.Layout.Grid.Height = 0


      e.Layout.Override.CellSpacing = 0
      e.Layout.Override.CellPadding = 0

      e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
      e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White

      e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
      e.Layout.Bands(0).ColHeadersVisible = True
      e.Layout.Bands(0).ColHeaderLines = 1
      e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

      ' Column 0 is ID by the order of the SELECT. It is hidden from view but Edit and Delete
      ' still read it through Cells("ID").
      e.Layout.Bands(0).Columns(0).Hidden = True
      ' These column keys must match the aliases in the query in Nacist, so renaming an alias
      ' there needs the same change here.
      e.Layout.Bands(0).Columns("FormaUhrady").Header.Caption = LocalizedStringByKey("<LS:1298#>") 'Forma úhrady
      e.Layout.Bands(0).Columns("Prevodem").Header.Caption = LocalizedStringByKey("<LS:1299#>") 'Podporuje převodem
      e.Layout.Bands(0).Columns("Hotove").Header.Caption = LocalizedStringByKey("<LS:1300#>") 'Podporuje hotově


    Catch
      NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
    End Try

  End Sub
  Private Sub Set_Tlacitka()
    ' Edit reads only Selected.Rows(0), so it is enabled for exactly one row, while Delete handles
    ' any number of selected rows.
    Select Case Grd.Selected.Rows.Count
      Case 0
        UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
        UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False

      Case 1
        UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
        UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True


      Case Else ' Vice nez 1
        UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
        UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True

    End Select
  End Sub

  Public Sub Add()

    ' A new ID is taken before the dialog opens. This call passes True, and Edit passes False with
    ' an existing ID.
    Dim frm As New Setting.EditForms.Add_FormaUhrady(NETCore.Database.NewID("DOKLADY_CIS_FormyUhrady"), True)

    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If


  End Sub
  Private Sub Edit()
    ' Expects exactly one selected row. The toolbar button is enabled only in that case, and the
    ' double-click handler checks the same count.
    Dim frm As New Setting.EditForms.Add_FormaUhrady(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)

    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If


  End Sub

  Private Sub Delete()
    ' Nothing is deleted unless the user answers Yes.
    If MsgBox(LocalizedStringByKey("<LS:1301#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

      Dim rs As New ADODB.Recordset, i As Integer
      ' Each row gets its own statement. If one fails, the earlier rows stay deleted, and the
      ' toolbar handler reports the error and reloads the grid.
      For i = 0 To Grd.Selected.Rows.Count - 1

        ' CInt turns the cell value into an integer, so only a number goes into the SQL text; for
        ' ID 7 the statement is "DELETE DOKLADY_CIS_FormyUhrady WHERE ID=7".
        rs.Open("DELETE DOKLADY_CIS_FormyUhrady WHERE ID=" & CInt(Grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

      Next
      ' Reloads the grid once, after all selected rows have been handled.
      Nacist()

    End If
  End Sub
  Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    Try


      ' Toolbar and popup buttons share these keys, so both reach the same action. An exception
      ' is reported and the list is read again, as a delete may have stopped part way.
      Select Case e.Tool.Key

        Case "Add"
          Add()

        Case "Edit"
          Edit()

        Case "Delete"
          Delete()

        Case "Export"
          NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)


      End Select
    Catch
      NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
      Nacist()
    End Try
  End Sub


  Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid
    grid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

    Dim elem As Infragistics.Win.UIElement
    ' LastElementEntered is the grid element under the mouse at the double click. Walking up from
    ' it to a row element tells a row apart from headers, scrollbars or empty space.
    elem = grid.DisplayLayout.UIElement.LastElementEntered


    Dim rowElem As Infragistics.Win.UltraWinGrid.RowUIElement

    If TypeOf elem Is Infragistics.Win.UltraWinGrid.RowUIElement Then
      rowElem = CType(elem, Infragistics.Win.UltraWinGrid.RowUIElement)
    Else
      rowElem = CType(elem.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), _
          Infragistics.Win.UltraWinGrid.RowUIElement)

      If rowElem Is Nothing Then
        ' The double click was not on a row, so no edit is opened.
        Return
      End If


    End If

    ' Uses the same exactly-one-row rule that enables the Edit button.
    If Grd.Selected.Rows.Count = 1 Then

      Edit()

    End If

  End Sub

  Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
    ' Selection changes refresh the buttons, and KeyUp and MouseUp do the same after keyboard and
    ' mouse actions.
    Set_Tlacitka()
  End Sub

  Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
    Set_Tlacitka()
  End Sub

  Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
    Set_Tlacitka()
  End Sub


End Class
End Namespace
