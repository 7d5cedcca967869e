' Shows the rows of the UCTO_Akce table (ID, Cislo, Nazev) in a grid, optionally filtered by
' search text, with toolbar actions to add, edit, delete and export. Nacist is the central loader.
' It builds and runs the query, binds the grid, updates the toolbar buttons, selects the first row
' and raises OnLoadItems. Add and Edit call Nacist again when their dialog returns OK, and Delete
' does so after a confirmed delete, so the grid follows the database. The iHledat field keeps the
' last search text for every later reload. Selection, key and mouse events keep the Edit and
' Delete buttons in step with the selection.
Imports Core.NETCore.UserInterface
Public Class Ucto_Akce
  ''' <summary>
  ''' Holds the last search text, where empty means no filter. Only Nacist(Hledat) sets it, so the
  ''' parameterless Nacist keeps reusing the filter, for example after Add or a refresh.
  ''' </summary>
  Dim iHledat As String = ""
  Sub New()

    ' TĂ˝to metoda je vyĹľadovĂˇna Designerem Windows Forms.
    InitializeComponent()

    ' Sem je moĹľnĂ© pĹ™idat vlastnĂ­ kĂłd inicializace.

  End Sub

  Public Property FinBox As Boolean
    Get
      Return TxtFind.Visible
    End Get
    Set(value As Boolean)
      TxtFind.Visible = value
    End Set
  End Property

  ''' <summary>
  ''' Raised with the grid row count after each load that succeeds; a failed load does not raise it.
  ''' </summary>
  Public Event OnLoadItems(Items As Integer)

  ''' <summary>
  ''' Passing an empty string clears the filter for this and all later reloads.
  ''' </summary>
  Sub Nacist(Hledat As String)
    iHledat = Hledat
    Nacist()
  End Sub

  Sub Nacist()
    Try

      Dim sSQL As String = "SELECT      ID,            Cislo,             Nazev  " & _
                           "FROM       UCTO_Akce  "
      ' When there is search text, the base query is wrapped as a derived table so the WHERE
      ' clause can test its Cislo and Nazev columns.
      If iHledat <> "" Then
        Dim SQLWHERE As String = " WHERE Cislo like @Hledat OR Nazev like @Hledat "
        sSQL = "SELECT * from (" & sSQL & ") DTBLTEXT " & SQLWHERE
      End If
      ' Appended after the optional WHERE, so both query forms sort by Cislo.
      sSQL &= "  ORDER BY Cislo "
      Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
      If iHledat <> "" Then
        ' The wildcards go into the parameter value, so "ab" becomes "%ab%" and matches anywhere
        ' in either column. The parameter is added only when the query references it.
        da.SelectCommand.Parameters.AddWithValue("@Hledat", "%" & iHledat & "%")
      End If
      Dim ds As New DataSet

      ' The table name "Tbl" must match the name passed to SetDataBinding.
      da.Fill(ds, "Tbl")
      Grd.SetDataBinding(ds, "Tbl")

      NETCore.Database.Close(da)

      Set_Tlacitka()

      ' This guard skips selection on an empty result, where Rows(0) would not exist.
      If Grd.Rows.Count > 0 Then
        Grd.Rows(0).Selected = True
      End If
      RaiseEvent OnLoadItems(Grd.Rows.Count)
    Catch ex As Exception
      ' Load errors never propagate. They go to the event log in the Events interface and to a
      ' message box otherwise.
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, 48)
      End If
    End Try
  End Sub

  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    Try

      ' A cell click selects the whole row, which Edit and Delete read through Grd.Selected.Rows.
      e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

      e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
      e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
      e.Layout.Override.DefaultRowHeight = 4
      e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
      Grd.Height = 0
      e.Layout.Override.CellSpacing = 0
      e.Layout.Override.CellPadding = 0
      e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
      e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White
      e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
      e.Layout.Bands(0).ColHeadersVisible = True
      e.Layout.Bands(0).ColHeaderLines = 1
      ' This later assignment replaces the Select action set above, so header clicks sort, across
      ' several columns.
      e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

      ' Column 0 is ID from the query. It is hidden but still read by Edit and Delete.
      e.Layout.Bands(0).Columns(0).Hidden = True
      e.Layout.Bands(0).Columns("Cislo").Header.Caption = Translator.LocalizedStringByKey("<LS:696#>")
      e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:697#>")
      e.Layout.Bands(0).Columns("Cislo").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
      e.Layout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center


      ' For numeric values this pads to at least three digits, so 7 shows as 007 and 1234 stays
      ' 1234.
      e.Layout.Bands(0).Columns("Cislo").Format = "#000"
      e.Layout.Bands(0).Columns("Nazev").Format = ""


    Catch
      UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
    End Try
  End Sub

  ''' <summary>
  ''' No selected row disables both buttons, one enables both, and several enable only Delete,
  ''' because Edit works on a single row.
  ''' </summary>
  Private Sub Set_Tlacitka()
    Select Case Grd.Selected.Rows.Count
      Case 0
        UltraToolbarsManager1.Tools("Edit").sharedProps.Enabled = False
        UltraToolbarsManager1.Tools("Delete").sharedProps.Enabled = False
      Case 1
        UltraToolbarsManager1.Tools("Edit").sharedProps.Enabled = True
        UltraToolbarsManager1.Tools("Delete").sharedProps.Enabled = True
      Case Else
        UltraToolbarsManager1.Tools("Edit").sharedProps.Enabled = False
        UltraToolbarsManager1.Tools("Delete").sharedProps.Enabled = True
    End Select
  End Sub

  Sub Add()
    ' The new record gets its ID from NewID before the dialog opens. True marks add mode, where
    ' Edit passes False.
    Dim Frm As New FrmAkce(NETCore.Database.NewID("UCTO_Akce"), True)
    If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If
  End Sub

  Private Sub Edit()
    ' Takes the ID from the first selected row, so at least one row must be selected.
    Dim ID As Integer = Grd.Selected.Rows(0).Cells("ID").Value
    Dim Frm As New FrmAkce(ID, False)
    If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If
  End Sub

  Private Sub Delete()
    ' Any answer other than Yes cancels without deleting.
    If MsgBox(Translator.LocalizedStringByKey("<LS:698#>"), vbYesNo) <> MsgBoxResult.Yes Then Exit Sub

    Dim ts As New ADODB.Recordset
    Dim i As Integer
    ' Each selected row is deleted by its own statement by ID, and the grid is reloaded once
    ' afterwards.
    For i = 0 To Grd.Selected.Rows.Count - 1
      ts.Open("DELETE UCTO_Akce WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    Next
    Nacist()
  End Sub

  Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    Try
      Select Case e.Tool.Key
        Case "Add"
          Add()
        Case "Edit"
          Edit()
        Case "Delete"
          Delete()
        Case "Export"
          NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
      End Select
    Catch
      ' After any failure the grid is reloaded, so it shows the database as it is even after a
      ' partial delete.
      UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
      Nacist()
    End Try
  End Sub

  Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    Dim Grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

    ' Finds the row element under the pointer, directly or as an ancestor. When there is none, the
    ' double-click does nothing.
    Dim uie As Infragistics.Win.UIElement = Grd.DisplayLayout.UIElement.LastElementEntered()
    Dim rowui As Infragistics.Win.UltraWinGrid.RowUIElement
    If TypeOf uie Is Infragistics.Win.UltraWinGrid.RowUIElement Then
      rowui = uie
    Else
      rowui = uie.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))

      If rowui Is Nothing Then
        Exit Sub
      End If
    End If
    ' Me.Grd is needed because the local Grd hides the field; editing runs only for exactly one
    ' selected row.
    If Me.Grd.Selected.Rows.Count = 1 Then
      Edit()
    End If
  End Sub

  ''' <summary>
  ''' Selection changes and key or mouse release all refresh the button state from the current
  ''' selection.
  ''' </summary>
  Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
    Set_Tlacitka()
  End Sub

  Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
    Set_Tlacitka()
  End Sub

  Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grd.MouseUp
    Set_Tlacitka()
  End Sub

  Private Sub mn_Export_Click(sender As Object, e As EventArgs)
    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
  End Sub

  Private Sub mn_Refresh_Click(sender As Object, e As EventArgs)
    Nacist()
  End Sub

  Private Sub mn_Upravit_Click(sender As Object, e As EventArgs)
    Edit()
  End Sub

  Private Sub mn_Add_Click(sender As Object, e As EventArgs)
    Add()
  End Sub

  Private Sub mn_Delete_Click(sender As Object, e As EventArgs)
    Delete()
  End Sub

  ''' <summary>
  ''' Every change to the search text reloads the grid with the new filter.
  ''' </summary>
  Private Sub TxtFind_ValueChanged(sender As Object, e As EventArgs) Handles TxtFind.ValueChanged
    Nacist(CType(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text)
  End Sub
End Class
