' A user control that lists the rows of GLOBAL_PriceAreas in a grid and lets the user add, edit,
' delete, export and reload them from a toolbar. Nacist fills the grid, and Set_Tlacitka then
' enables Edit and Delete only while a row is selected. Set_Tlacitka runs again after each key or
' mouse event on the grid. Add and Edit open frmCenovaOblast and reload only when the dialog
' returns OK. Delete is limited to supervisors and refuses while contacts still point at the area,
' and caught errors are reported through ZobrazitChybu.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Core.NETCore.Exporting
Imports Core.NETCore
Imports Core.Enums
Imports Core.Login.Enums

Imports AXControls
Namespace Ceny.ActiveXControls
Public Class ctlCenoveOblasti


    ''' <summary>
    ''' Set_Tlacitka must follow InitializeComponent because it reads the toolbar tools and the grid
    ''' that the designer creates; with no rows loaded yet, Edit and Delete start disabled.
    ''' </summary>
    Public Sub New()

        ' Toto volání je vyžadováno Návrhářem.
        InitializeComponent()

        ' Přidejte libovolný inicializační kód po volání InitializeComponent().
        Set_Tlacitka()

    End Sub

    Public Sub Nacist()
        Try

            Dim sel As String

            ' The column names ID, Nazev and Popis are also used by Grd_InitializeLayout, Edit and
            ' Delete, so renaming one here breaks those lookups.
            sel = "SELECT " & _
                        "     ID , " & _
                        "           Nazev, " & _
                        "           Popis " & _
                        " FROM" & _
                        "       GLOBAL_PriceAreas" & _
                        " ORDER BY " & _
                        "  ID "

            Dim da As New SqlClient.SqlDataAdapter(sel, NETCore.Database.Connection)
            Dim ds As New DataSet
            Dim dw As New DataView

            da.Fill(ds, "Tbl")

            dw.Table = ds.Tables(0)
            ' The grid is bound to the filled table, so each call replaces the previously shown
            ' rows.
            Grd.DataSource = dw.Table
            NETCore.Database.Close(da)

            ' Rerun after rebinding so the Edit and Delete buttons match whatever selection the
            ' grid has after the reload.
            Set_Tlacitka()
        Catch ex As Exception
            ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod.ToString(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reports an error caught in Metoda. Under the Events interface the error is logged as an
    ''' event instead of shown in a message box.
    ''' </summary>
    Private Sub ZobrazitChybu(ByVal Metoda As String, ByVal ex As Exception)
        If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Metoda & " " & ex.ToString)
        Else
            MsgBox("Chyba v : " & Metoda & " " & ex.ToString, MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' ID is hidden but stays in the band because Edit and Delete read it from the selected row.
    ''' Single row selection makes Selected.Rows(0) the only selected row.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.Override.CellClickAction = CellClickAction.RowSelect

        e.Layout.Override.SelectTypeRow = SelectType.Single

        e.Layout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray

        e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True

        e.Layout.Bands(0).Columns("ID").Hidden = True

        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:22#>")
        e.Layout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:23#>")

        e.Layout.Bands(0).Columns("Nazev").Header.VisiblePosition = 1

        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

    End Sub

    Private Sub Set_Tlacitka()

        ' Any selected row enables both tools; zero selected rows disables both.
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Selection can change by keyboard or by mouse, so both handlers resync the buttons.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Each known key runs its action and returns; a key not listed falls through and does
            ' nothing.
            Select Case e.Tool.Key
                Case "Edit"
                    Edit()
                    Exit Sub
                Case "Export"
                    DataExporter.ExportGrid(Grd, "", ExportVyber.Vse)
                    Exit Sub
                Case "Add"
                    Add()
                    Exit Sub
                Case "Delete"
                    Delete()
                    Exit Sub
                Case "Aktualizovat"
                    Nacist()
                    Exit Sub
            End Select
        Catch ex As Exception
            ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod.ToString(), ex)
        End Try
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim objGrid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' LastElementEntered is the element the mouse last entered, often a cell inside a row. The
        ' code walks up to the enclosing RowUIElement, and a double-click on a header or empty
        ' space yields Nothing and does not open the editor.
        Dim e2 As [Infragistics].Win.UIElement = objGrid.DisplayLayout.UIElement.LastElementEntered
        Dim rowUI As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf e2 Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowUI = CType(e2, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowUI = CType(e2.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowUI Is Nothing Then
                Return
            End If
        End If

        Try
            Edit()
        Catch ex As Exception
            ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod.ToString(), ex)
        End Try
    End Sub

    Private Sub Add()
        ' A new area gets its ID from NETCore.Database.NewID and the flag True, while Edit passes
        ' the selected row's existing ID and False.
        Dim frm As New frmCenovaOblast(NETCore.Database.NewID("GLOBAL_PriceAreas"), True)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Edit()
        ' The guard keeps Selected.Rows(0) from failing when Edit is reached with nothing
        ' selected.
        If Grd.Selected.Rows.Count = 0 Then Exit Sub
        Dim frm As New frmCenovaOblast(Grd.Selected.Rows(0).Cells("ID").Value, False)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Selected.Rows.Count = 0 Then Exit Sub
        ' Only supervisors get past this point; others see a message and nothing is queried.
        If Not (CurrentConnection.mdCurrent.User.IsSupervisor) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:24#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim rst As New ADODB.Recordset
        Try

        ' This counts the SYSTEM_Kontakty rows whose ID_Area equals the selected ID. CInt makes
        ' the value an integer before it is joined into the SQL.
        rst.Open("SELECT count(ID) as cid from SYSTEM_Kontakty WHERE ID_Area=" & CInt(Grd.Selected.Rows(0).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' Appending an empty string lets Val turn a Null count into 0. For example, a count of
            ' 3 shows a message that includes 3, and no row is deleted.
            If Val(rst.Fields("cid").Value & "") > 0 Then
                MsgBox(Translator.LocalizedStringByKey("<LS:25#>") & CStr(Val(rst.Fields("cid").Value & "")) _
                       & Translator.LocalizedStringByKey("<LS:26#>"), MsgBoxStyle.Information)
            Else
                Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_PriceAreas", CType(Grd.Selected.Rows(0).Cells("ID").Value, Integer))
                Nacist()
            End If
        End If
        Finally
            ' The Finally block closes the recordset even when the query or the delete throws; the
            ' exception then reaches the caller's Catch.
            If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
            rst = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' A find request reloads the whole list without any filter.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy)
        Nacist()
    End Sub
End Class
End Namespace
