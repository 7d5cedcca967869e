' Lists the posting templates from the UCTO_Predkontace table in a grid, with an optional search
' box that filters by number prefix or by name substring. Nacist queries the database, binds the
' result, selects the first row and raises OnLoadItems with the row count. Grid selection events
' re-run Set_Tlacitka so the Edit and Delete tools match the selection. Add, Edit and Delete open
' FrmUcet or delete rows, then call Nacist again. The last search text is kept in iHledat, so
' these reloads keep the current filter.
Imports Core.NETCore
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Public Class Ucto_Predkontace

#Region "Public Property"
    ''' <summary>
    ''' Shows or hides the search box. Hiding it does not clear iHledat, so a filter already typed
    ''' stays in effect on later reloads.
    ''' </summary>
    Public Property FinBox() As Boolean
        Get
            Return TxtFind.Visible
        End Get
        Set(ByVal value As Boolean)
            TxtFind.Visible = value
        End Set
    End Property
#End Region

#Region "OnLoadItems - Event"

    Public Event OnLoadItems(ByVal Items As Integer)

#End Region

    ''' <summary>
    ''' Holds the last search text. Nacist() with no argument reuses it; an empty value means no
    ''' filter.
    ''' </summary>
    Private iHledat As String = ""

#Region "Nacist"
    Public Sub Nacist(ByVal Hledat As String)
        ' Storing the text first lets later parameterless reloads from Add, Edit, Delete or
        ' refresh keep the same filter.
        iHledat = Hledat
        Nacist()
    End Sub
    Public Sub Nacist()

        Try

            Dim strSQL As String = "SELECT " & _
                                   "     ID, " & _
                                   "     Cislo, " & _
                                   "     Nazev " & _
                                   " FROM " & _
                                   "     UCTO_Predkontace  "

            ' With a filter, the base query is wrapped as a derived table before the WHERE is
            ' added. Cislo must start with the text, while Nazev may contain it anywhere. For
            ' "12", Cislo "1205" and Nazev "A12B" both match, but Cislo "3120" does not.
            If iHledat <> "" Then
                Dim where = " WHERE Cislo like @Hledat + '%' OR Nazev like '%' + @Hledat + '%' "
                strSQL = "SELECT * from (" & strSQL & ") DTBLTEXT " & where
            End If

            ' ORDER BY goes on last, so it follows the WHERE clause when there is one and the FROM
            ' clause when there is not.
            strSQL = strSQL & "  ORDER BY Cislo "

            Dim dta As New SqlClient.SqlDataAdapter(strSQL, Database.Connection)
            If iHledat <> "" Then
                ' The search text is passed as a parameter and not spliced into the SQL. The
                ' parameter exists only when the WHERE clause that uses it exists.
                dta.SelectCommand.Parameters.AddWithValue("@Hledat", iHledat)
            End If
            Dim dts As New DataSet
            dta.Fill(dts, "Tbl")

            Grd.SetDataBinding(dts, "Tbl")

            Database.Close(dta)

            Set_Tlacitka()

            ' The first row is selected only when rows exist, which avoids indexing an empty
            ' collection. Listeners are then told the row count, which may be 0.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
            End If

            RaiseEvent OnLoadItems(Grd.Rows.Count)

        Catch ex As Exception
            ' Events-interface sessions log the error as an event. Other sessions show a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
            End If
        End Try

    End Sub
#End Region

#Region "Grid Init"
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try

            'Layout
            e.Layout.Override.CellClickAction = CellClickAction.EditAndSelectText
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

            ' Column 0 is ID, the first column in both query shapes, so it is hidden but still
            ' available to Edit and Delete.
            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("Cislo").Header.Caption = Translator.LocalizedStringByKey("<LS:771#>")
            e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:772#>")

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' If Cislo holds a numeric value, it is zero-padded to six digits; for example, 42 is
            ' shown as 000042.
            e.Layout.Bands(0).Columns("Cislo").Format = "#000000"
            e.Layout.Bands(0).Columns("Nazev").Format = ""

            e.Layout.Bands(0).Columns("Cislo").Width = 60
            e.Layout.Bands(0).Columns("Nazev").Width = 300

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.ForeColor = Color.Crimson

        Catch
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
#End Region

#Region "Set_Tlacitka"
    Private Sub Set_Tlacitka()
        ' Edit works only on the first selected row, so it is enabled only when exactly one row is
        ' selected. Delete loops over every selected row, so it stays enabled for multiple
        ' selections.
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
#End Region

#Region "Toolbar"
    Public Sub Add()
        ' A new ID is reserved from the database before the dialog opens. The grid is reloaded
        ' only when the dialog returns OK.
        Dim lst As New FrmUcet(Database.NewID("UCTO_Predkontace"), True)
        If lst.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub
    Private Sub Edit()
        ' Reads the ID of the first selected row. Callers reach this only when a row is selected.
        Dim lst As New FrmUcet(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
        If lst.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub
    Private Sub Delete()
        ' Nothing is deleted unless the user answers Yes.
        If MsgBox(Translator.LocalizedStringByKey("<LS:773#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim xRec As New ADODB.Recordset
        ' Runs one DELETE per selected row, keyed by that row's hidden ID. The grid is reloaded
        ' once after the loop.
        For i = 0 To Grd.Selected.Rows.Count - 1 Step 1
            xRec.Open("DELETE UCTO_Predkontace WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Nacist()
    End Sub
#End Region

#Region "UltraToolbarsManager1_ToolClick"
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            Select Case e.Tool.Key

                Case "Add"
                    Add()

                Case "Edit"
                    Edit()

                Case "Delete"
                    Delete()

                Case "Export"
                    Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)

            End Select

        Catch
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            Nacist()
        End Try

    End Sub
#End Region

#Region "Grd_DoubleClick"
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim grid As UltraGrid
        grid = CType(sender, UltraGrid)

        ' Finds the element last under the pointer and walks up to its row. A double-click on a
        ' header or other non-row area exits without editing.
        Dim objUIElement As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered

        Dim objUIRow As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf objUIElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            objUIRow = CType(objUIElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            objUIRow = CType(objUIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)),  _
                            Infragistics.Win.UltraWinGrid.RowUIElement)
            If objUIRow Is Nothing Then
                Exit Sub
            End If
        End If

        ' Edit runs only for a single selection, because Edit uses only the first selected row.
        If Grd.Selected.Rows.Count = 1 Then
            Edit()
        End If

    End Sub

#End Region

#Region "Grd_AfterSelectChange"
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub
#End Region

#Region "Grd_KeyUp"
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub
#End Region

#Region "Grd_MouseUp"
    ''' <summary>
    ''' The key and mouse handlers recompute the buttons after the user interacts with the grid.
    ''' </summary>
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub
#End Region

#Region "ContextMenu"

    ''' <summary>
    ''' The context-menu handlers reuse the toolbar routines, so the menu and toolbar behave the
    ''' same way.
    ''' </summary>
    Private Sub mn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
    End Sub
    Private Sub mn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Nacist()
    End Sub

    Private Sub mn_Upravit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit()
    End Sub

    Private Sub mn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add()
    End Sub
    Private Sub mn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete()
    End Sub

#End Region

#Region "Find"
    Private Sub TxtFind_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFind.ValueChanged
        ' Each change to the text queries the database again with the new filter.
        Nacist(TxtFind.Text)
    End Sub
    Private Sub TxtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFind.KeyDown
        Try
            ' Up and Down move the grid's active row while focus stays in the search box. Any
            ' error from the grid action is ignored.
            If e.KeyData = Windows.Forms.Keys.Down Then
                Grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
            End If
            If e.KeyData = Windows.Forms.Keys.Up Then
                Grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
            End If
        Catch
        End Try
    End Sub
#End Region


End Class
