' Lists the rows of the PROVOZOVNY table in a grid and lets the user add, edit, delete and export
' them from a toolbar. Nacist builds the query, passes it through the find bar's filter, binds the
' result to the grid and then calls Set_Tlacitka so the Edit and Delete buttons match the
' selection. Add, Edit and Delete stop early when ReadOnlyList is set. On success they reload the
' grid and raise the SetChange_Provozovny event. Toolbar clicks, grid double clicks and the find
' bar's Find event all lead into these methods.
Imports Infragistics.Win.UltraWinTabControl
Namespace Setting.ActiveXControls
''' <summary>
''' ActiveX control s
''' </summary>
Public Class sctlProvozovny

    ''' <summary>
    ''' Backs ReadOnlyList. While it is True, Add, Edit and Delete show a message and return before
    ''' any dialog or database call.
    ''' </summary>
    Private iReadOnly As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' The find bar is set up right after the designer controls exist, because every later
        ' Nacist call passes its query through AxFindBar1.SQL_GetTextQry.
        Me.AxFindBar1.Init_FindBar("Provozovna:Název provozovny", "<ALL>", "Datum:Datum", "Datum")
        ' Add any initialization after the InitializeComponent() call.

    End Sub ' New

#Region "Methods"
    ''' <summary>
    ''' Each call rebinds the grid to a new DataSet and then calls Set_Tlacitka, so the toolbar
    ''' state reflects the grid as it is after the reload.
    ''' </summary>
    Public Sub Nacist()
        Try
            Dim iSql As String
            ' ID must stay the first column, because the layout hides column 0 and Edit and Delete
            ' read the "ID" cell. Provozovna yields "(Cislo) - Nazev", for example Cislo "12" and
            ' Nazev "Brno" give "(12) - Brno". ISNULL turns each missing address part into an
            ' empty string, so a missing street gives ", Mesto, Stat" rather than no address at
            ' all.
            iSql = "SELECT      ID," & _
                    "            '(' + PROVOZOVNY.Cislo + ') - ' + PROVOZOVNY.Nazev as Provozovna, " & _
                    "            ISNULL(ADR_Ulice, '') + ', ' + ISNULL(ADR_Mesto, '') + ', ' + ISNULL(ADR_Stat, '') as Adresa " & _
                    "FROM       PROVOZOVNY   "


            ' The find bar returns the query with its filter applied. The result is wrapped as the
            ' derived table DTBL so the ordering by the Provozovna alias works whatever the filter
            ' added.
            iSql = AxFindBar1.SQL_GetTextQry(iSql)
            iSql = "SELECT * from (" & iSql & ") DTBL Order by  Provozovna "

            Dim iDa As New SqlClient.SqlDataAdapter(iSql, NETCore.Database.Connection)
            Dim iDs As New DataSet
            ' The table name "Tbl" must match the data member passed to SetDataBinding on the next
            ' line.
            iDa.Fill(iDs, "Tbl")
            Me.Grd.SetDataBinding(iDs, "Tbl")
            NETCore.Database.Close(iDa)
            Set_Tlacitka()
        Catch e As Exception
            ' In the Events interface, errors are logged as an event instead of raising a
            ' modal box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & e.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & e.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub ' Nacist()

    ''' <summary>
    ''' Column keys "Provozovna" and "Adresa" must match the aliases in Nacist's query. If one is
    ''' missing, the lookup throws and only a message box appears.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("Provozovna").Header.Caption = Translator.LocalizedStringByKey("<LS:1660#>")
            e.Layout.Bands(0).Columns("Adresa").Header.Caption = Translator.LocalizedStringByKey("<LS:1661#>")

            e.Layout.Bands(0).Columns("Provozovna").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(0).Columns("Provozovna").CellAppearance.FontData.Name = "Arial"

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub ' Grd_InitializeLayout

    ''' <summary>
    ''' Edit needs exactly one selected row because it reads Rows(0) only. Delete handles any number
    ''' of rows. For example, three selected rows give Edit off and Delete on, and no selection
    ''' turns both off.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Me.Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
            Case 1
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
            Case Else
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        End Select
    End Sub ' Set_Tlacitka

    Public Sub Add()
        If Me.iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1662#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A new record gets a fresh ID from NewID("PROVOZOVNY") and True as the second argument,
        ' while Edit passes the existing ID and False. The reload and the change event happen only
        ' when the dialog returns OK.
        Dim iForm As New Core.Setting.ActiveXControls.EditForms.Add_Provozovna(NETCore.Database.NewID("PROVOZOVNY"), True)
        Dim iDialogResult As System.Windows.Forms.DialogResult

        iDialogResult = iForm.ShowDialog()
        If iDialogResult = Windows.Forms.DialogResult.OK Then
            Me.Nacist()
            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Provozovny)
        End If
    End Sub ' Add

    Private Sub Edit()
        If Me.iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1662#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Rows(0) is the single selection: the toolbar enables Edit only for one selected row, and
        ' the double-click handler checks the same count.
        Dim iForm As New Core.Setting.ActiveXControls.EditForms.Add_Provozovna(CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value), False)
        Dim iDialogResult As System.Windows.Forms.DialogResult
        iDialogResult = iForm.ShowDialog()
        If iDialogResult = Windows.Forms.DialogResult.OK Then
            Me.Nacist()
            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Provozovny)
        End If
    End Sub ' Edit

    Private Sub Delete()
        If Me.iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1662#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Any answer other than Yes returns before a single row is deleted.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1663#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim iRec As New ADODB.Recordset
        Dim i As Integer
        ' Each selected row gets its own DELETE. If one fails, the remaining rows are skipped, the
        ' list is not reloaded, and ToolClick reports the exception.
        For i = 0 To Me.Grd.Selected.Rows.Count - 1
            iRec.Open("DELETE PROVOZOVNY WHERE ID=" & CInt(Me.Grd.Selected.Rows(i).Cells("ID").Value), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next ' For
        ' The reload and the change event run once, after all selected rows have been deleted.
        Me.Nacist()
        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Provozovny)
    End Sub ' Delete
#End Region

#Region "Event"
    ''' <summary>
    ''' Exceptions from Add, Edit, Delete and Export end up here as a message box with
    ''' Err.Description. The case keys must match the toolbar tool keys.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"
                    Me.Add()

                Case "Edit"
                    Me.Edit()

                Case "Delete"
                    Me.Delete()

                Case "Export"
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)

            End Select
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Edit opens only when the last element under the mouse is a row or lies inside one. Double
    ''' clicks on other parts of the grid, such as headers, leave the method at the ancestor check.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim iRow As Infragistics.Win.UIElement
        Dim iGrid As Infragistics.Win.UltraWinGrid.UltraGrid

        iGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        iRow = iGrid.DisplayLayout.UIElement.LastElementEntered

        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf iRow Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = CType(iRow, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowElement = CType(iRow.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowElement Is Nothing Then Exit Sub
        End If

        If Me.Grd.Selected.Rows.Count = 1 Then
            Me.Edit()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar state is recomputed after selection changes, key releases and mouse releases, so the
    ''' Edit and Delete buttons follow the selection however it was changed.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Me.Set_Tlacitka()
    End Sub

    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Me.Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Me.Set_Tlacitka()
    End Sub

#End Region

#Region "Properties"
    Public Property ReadOnlyList() As Boolean
        Get
            Return Me.iReadOnly
        End Get
        Set(ByVal value As Boolean)
            Me.iReadOnly = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Running a search in the find bar reloads the grid through Nacist, which applies the find
    ''' bar's current filter to the query.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Me.Nacist()
    End Sub
End Class
End Namespace
