' A user control that lists UCTO_Zarazeni records (ID, Cislo, Nazev) of one level in an UltraGrid
' and lets the user search, add, edit, delete and export them. Nacist is the single load path: it
' reads the shared fields iIDLevel and iHledat, builds the SQL, binds the grid, refreshes the
' toolbar buttons and raises OnLoadItems. Add, Edit and Delete each change data through a dialog
' or ADO and then call Nacist again. IDLevel should be set before loading, because changing it
' does not trigger a reload.
Imports Core.NETCore.UserInterface
Imports Core.NETCore.ErrorLogging
Imports Infragistics.Win
Imports Core.CurrentConnection
Imports Core.NETCore
Public Class Ucto_Zarazeni

    ''' <summary>
    ''' Only shows or hides the search box; hiding it does not clear a search text already stored in
    ''' iHledat.
    ''' </summary>
    Public Property FinBox() As Boolean
        Get
            Return TxtFind.Visible
        End Get
        Set(ByVal Value As Boolean)
            TxtFind.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Raised after every successful load with the grid row count, for example 0 when the search
    ''' matches nothing; it is not raised when loading fails.
    ''' </summary>
    Public Event OnLoadItems(ByVal Items As Integer)

    ''' <summary>
    ''' Stays set between loads, so the parameterless Nacist used after add, edit or delete keeps
    ''' the current filter.
    ''' </summary>
    Private iHledat As String = ""
    Public Sub Nacist(ByVal Hledat As String)
        iHledat = Hledat
        Nacist()
    End Sub
    ''' <summary>
    ''' Builds a level-filtered, optionally searched query, fills a fresh DataSet and rebinds the
    ''' grid each time. Any exception is reported rather than rethrown.
    ''' </summary>
    Public Sub Nacist()
        Try


            Dim cmd As String = "SELECT " & _
                                    "     ID, " & _
                                    "           Cislo, " & _
                                    "            Nazev " & _
                                " FROM " & _
                                    "      UCTO_Zarazeni " & _
                                " WHERE " & _
                                    "     ID_Level=" & iIDLevel

            Dim HledatAdd As String
            ' A search wraps the base query as the derived table DTBLTEXT so that a second WHERE
            ' can be applied to it.
            If Not iHledat = "" Then
                HledatAdd = " WHERE Cislo like @Hledat OR Nazev like @Hledat "

                cmd = "SELECT * from (" & cmd & ") DTBLTEXT " & HledatAdd
            End If
            ' Appended after any wrapping, so the sort applies to the outer query.
            cmd = cmd & "  ORDER BY Cislo "
            Dim da As New SqlClient.SqlDataAdapter(cmd, NETCore.Database.Connection)
            If Not iHledat = "" Then
                ' The parameter is added only when the placeholder exists. Wrapping the text in %
                ' makes it a contains-match: searching "12" becomes "%12%".
                da.SelectCommand.Parameters.AddWithValue("@Hledat", "%" & iHledat & "%")
            End If
            Dim ds As New DataSet
            da.Fill(ds, "Tbl")
            Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(da)

            Set_Tlacitka()

            If Grd.Rows.Count > 0 Then Grd.Rows(0).Selected = True

            RaiseEvent OnLoadItems(Grd.Rows.Count)

        Catch ex As Exception
            ' The two conditions are complementary, so an error is either logged as an event or
            ' shown in a message box, never both.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            If Not mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub Grd_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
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

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            ' Column 0 is ID, the first selected column. It is hidden but still read through
            ' Cells("ID") by Edit and Delete.
            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("Cislo").Header.Caption = Translator.LocalizedStringByKey("<LS:784#>")
            e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:785#>")

            e.Layout.Bands(0).Columns("Cislo").CellAppearance.TextHAlign = HAlign.Left
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = HAlign.Left


            ' For numeric values this pads to at least three digits, so 7 displays as 007.
            e.Layout.Bands(0).Columns("Cislo").Format = "#000"
            e.Layout.Bands(0).Columns("Nazev").Format = ""

            e.Layout.Bands(0).Columns("Cislo").Width = 60
            e.Layout.Bands(0).Columns("Nazev").Width = 300

        Catch
            UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod(), True)
        End Try
    End Sub


    ''' <summary>
    ''' Edit is enabled only for exactly one selected row because Edit reads Rows(0). Delete stays
    ''' enabled for any positive count because it loops over every selected row.
    ''' </summary>
    Private Sub Set_Tlacitka()

        Select Case Grd.Selected.Rows.Count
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
    End Sub


    ''' <summary>
    ''' Defaults to level 1. The setter only stores the value; the caller must call Nacist to see
    ''' the new level.
    ''' </summary>
    Private iIDLevel As Integer = 1
    Property IDLevel() As Integer
        Get
            Return iIDLevel
        End Get
        Set(ByVal iValue As Integer)
            iIDLevel = iValue
        End Set
    End Property

    Sub Add()
        ' Gets a new ID for UCTO_Zarazeni and passes True as the third argument, where Edit passes
        ' False. The grid reloads only if the dialog returns OK.
        Dim f As New FrmZarazeni(Core.NETCore.Database.NewID("UCTO_Zarazeni"), iIDLevel, True)
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub


    Private Sub Edit()
        ' Uses the first selected row's ID. The toolbar and double-click paths reach here only
        ' when exactly one row is selected.
        Dim f As New FrmZarazeni(CInt(Grd.Selected.Rows(0).Cells("ID").Value), IDLevel, False)
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub
    Private Sub Delete()
        Dim dSQL As String

        ' Any answer other than Yes cancels without deleting.
        If Not MsgBox(Translator.LocalizedStringByKey("<LS:786#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
        Dim cRS As New ADODB.Recordset
        Dim i As Integer

        ' Sends one DELETE per selected row through the ADO connection, then reloads once after
        ' the loop.
        For i = 0 To Grd.Selected.Rows.Count - 1
            dSQL = "DELETE UCTO_Zarazeni WHERE ID=" & Grd.Selected.Rows(i).Cells("ID").Value
            cRS.Open(dSQL, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Nacist()
    End Sub

    ''' <summary>
    ''' If any action throws, the grid is reloaded before the error is reported, so it reflects
    ''' whatever already succeeded, such as rows deleted before a failure.
    ''' </summary>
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
                    Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
            End Select
        Catch ex As Exception
            Nacist()
            UI.RaiseErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod(), True)
        End Try
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        ' Double-clicks act only over a row or an element inside one. Headers and empty areas have
        ' no RowUIElement ancestor and are ignored.
        Dim d As UltraWinGrid.UltraGrid = sender
        Dim el As UIElement = d.DisplayLayout.UIElement.LastElementEntered
        Dim rEl As UltraWinGrid.RowUIElement
        If TypeOf el Is UltraWinGrid.RowUIElement Then
            rEl = el
        Else
            rEl = el.GetAncestor(GetType(UltraWinGrid.RowUIElement))
            If rEl Is Nothing Then Exit Sub
        End If
        If Grd.Selected.Rows.Count = 1 Then Edit()
    End Sub

    ''' <summary>
    ''' Selection can change by mouse, keyboard or code, so each of these handlers refreshes the
    ''' button states.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub

    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Uses the same export call as the toolbar's Export tool, exporting the whole grid.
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

    ''' <summary>
    ''' Every keystroke reloads from the database. Clearing the box stores "" and removes the filter
    ''' on that reload.
    ''' </summary>
    Private Sub TxtFind_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFind.ValueChanged
        Nacist(TxtFind.Text)
    End Sub

End Class
