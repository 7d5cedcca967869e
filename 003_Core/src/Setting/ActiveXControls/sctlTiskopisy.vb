' Lists the print report definitions from the database in a grid, filtered through the find bar,
' and lets the user add, edit, delete, export or reload them from a toolbar or by double-clicking
' a row. Nacist builds the query, binds the result to the grid and refreshes the toolbar state.
' Every successful add, edit or delete, every find and every refresh reruns Nacist, so the grid is
' always reloaded from the database rather than patched in place. Set_Tlacitka enables Edit and
' Delete only while a row is selected, and Edit and Delete both act on the first selected row's
' ID.
Imports Core.Tisky
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Namespace Setting.ActiveXControls
Public Class sctlTiskopisy
    Inherits System.Windows.Forms.UserControl
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        AxFindBar1.Init_FindBar("Nazev:Název tiskopisu;Knihovna:Knihovna tiskopisů;Skupina:Skupina tiskopisů;Default_Printer:Tiskárna", "<ALL>", "Datum:Datum", "Datum")
    End Sub

    ''' <summary>
    ''' Always False, so a host checking it never offers to save this control.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' The label is the grid's own caption text, and the two colour properties below style that
    ''' same caption.
    ''' </summary>
    Public Property p_GridLabelText() As String
        Get
            Return Grd.Text
        End Get
        Set(ByVal Value As String)
            Grd.Text = Value
        End Set
    End Property
    Public Property p_GridLabelBackColor() As System.Drawing.Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Grd.DisplayLayout.CaptionAppearance.BackColor = Value
        End Set
    End Property
    Public Property p_GridLabelForeColor() As System.Drawing.Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Grd.DisplayLayout.CaptionAppearance.ForeColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Public entry point for the host to load the grid for the first time.
    ''' </summary>
    Public Sub LoadSetting()
        Nacist()
    End Sub

    Private Sub Nacist()
        Try
            Dim baseStr As String = "SELECT " & _
                                "     dbo.PRINT_Report.ID, " & _
                                "            dbo.PRINT_Report.ID_Skupina, " & _
                                "            dbo.PRINT_Report.SortIndex, " & _
                                "            dbo.PRINT_Report_Knihovny.Nazev AS Knihovna,   " & _
                                "         dbo.PRINT_Report.Nazev, " & _
                                "            dbo.PRINT_Report.Default_Printer,  " & _
                                "          dbo.PRINT_Report.Default_Copies, " & _
                                "            dbo.PRINT_Report_Skupiny.Nazev AS Skupina " & _
                                "FROM  " & _
                                "     dbo.PRINT_Report LEFT OUTER JOIN  " & _
                                "          dbo.PRINT_Report_Knihovny ON  " & _
                                "           dbo.PRINT_Report.ID_Knihovna =  " & _
                                "           dbo.PRINT_Report_Knihovny.ID LEFT OUTER JOIN  " & _
                                "          dbo.PRINT_Report_Skupiny ON dbo.PRINT_Report.ID_Skupina =  " & _
                                "           dbo.PRINT_Report_Skupiny.ID  "
            ' The find bar receives the unfiltered query and returns the text to run, applying
            ' whatever search the user has entered.
            baseStr = AxFindBar1.SQL_GetTextQry(baseStr)
            ' The find bar's result is wrapped as the derived table DTBL so that ordering by
            ' SortIndex applies to it as a whole, whatever clauses the find bar added.
            baseStr = "SELECT * from (" & baseStr & ") DTBL ORDER BY   SortIndex"

            Dim myData As System.Data.SqlClient.SqlDataAdapter
            Dim myDataSet As New System.Data.DataSet

            myData = New System.Data.SqlClient.SqlDataAdapter(baseStr, NETCore.Database.Connection)
            myDataSet.Clear()
            ' The table name Nazvy must match the member name used in SetDataBinding on the next
            ' line.
            myData.Fill(myDataSet, "Nazvy")
            Grd.SetDataBinding(myDataSet, "Nazvy")
            NETCore.Database.Close(myData)
            ' Rebinding can change which rows are selected, so the Edit and Delete buttons are
            ' re-evaluated after each load.
            Set_Tlacitka()

        Catch ex As Exception
            ' For the Events interface the error is logged as an event instead of shown. Both
            ' paths include the method name and the full exception text.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Runs when the grid builds its layout for newly bound data. It hides columns and sets
    ''' captions, order and alignment for the band.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        With e.Layout
            .Override.CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .Override.SelectTypeRow = UltraWinGrid.SelectType.Extended
            .AutoFitStyle = UltraWinGrid.AutoFitStyle.ResizeAllColumns

            .Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False


            ' Columns are hidden by position. The SELECT in Nacist puts ID, ID_Skupina and
            ' SortIndex first, so reordering that SELECT changes which columns disappear.
            .Bands(0).Columns(0).Hidden = True
            .Bands(0).Columns(1).Hidden = True
            .Bands(0).Columns(2).Hidden = True

            .Bands(0).Columns("Knihovna").Header.Caption = Translator.LocalizedStringByKey("<LS:1906#>")
            .Bands(0).Columns("Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:1907#>")
            .Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1908#>")
            .Bands(0).Columns("Default_Printer").Header.Caption = Translator.LocalizedStringByKey("<LS:1909#>")
            .Bands(0).Columns("Default_Copies").Header.Caption = Translator.LocalizedStringByKey("<LS:1910#>")

            .Bands(0).Columns("Skupina").Header.VisiblePosition = 1
            .Bands(0).Columns("Nazev").Header.VisiblePosition = 2
            .Bands(0).Columns("Default_Printer").Header.VisiblePosition = 3
            .Bands(0).Columns("Default_Copies").Header.VisiblePosition = 4
            ' Copy counts are numbers, so they are right-aligned.
            .Bands(0).Columns("Default_Copies").CellAppearance.TextHAlign = HAlign.Right

            .Bands(0).HeaderVisible = False
            .Bands(0).ColHeadersVisible = True


            .Override.HeaderClickAction = UltraWinGrid.HeaderClickAction.SortMulti
            .Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        End With

        ' Applied last, so any stored layout under this key is loaded on top of the defaults set
        ' above.
        AxFindBar1.LoadVzhled(Grd, "NASTAVENI_TISKOPISU_DFGD_97498")

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Edit and Delete read Grd.Selected.Rows(0). Disabling them when nothing is selected keeps the
    ''' toolbar from calling them on an empty selection.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Key and mouse-up handlers cover selection changes made with the keyboard and with clicks.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Add()
        ' A fresh ID is requested for PRINT_Report and passed with True. Edit passes an existing
        ' ID with False instead.
        Dim F As New EditForms.Add_Report(NETCore.Database.NewID("PRINT_Report"), True)
        If (F.ShowDialog() = DialogResult.OK) Then
            Nacist()
        End If
    End Sub

    Private Sub Edit()
        ' Val returns 0 for text it cannot read as a number, so a non-numeric cell yields ID 0
        ' rather than an exception. Indexing Rows(0) assumes at least one row is selected.
        Dim F As New EditForms.Add_Report(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), False)
        If (F.ShowDialog() = DialogResult.OK) Then
            Nacist()
        End If
    End Sub

    Private Sub Delete()
        ' The last argument is the confirmation text shown to the user. The grid reloads only when
        ' DeleteRecord returns True.
        If Database.RecordControl.DefaultInstance.DeleteRecord("PRINT_Report", CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), True, "Opravdu odstranit vybraný dokument ?") Then
            Nacist()
        End If
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        ' This local Grd shadows the control's field of the same name; inside this handler it is
        ' the grid that raised the event.
        Dim Grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim hoveredElement As Infragistics.Win.UIElement = Grd.DisplayLayout.UIElement.LastElementEntered
        Dim el As RowUIElement
        ' The element under the pointer may be a cell or text inside a row, so the code walks up
        ' to the enclosing row element. A double-click outside any row, such as on a header, finds
        ' none and returns without editing.
        If TypeOf hoveredElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            el = CType(hoveredElement, RowUIElement)
        Else
            el = CType(hoveredElement.GetAncestor(GetType(RowUIElement)), RowUIElement)
            If el Is Nothing Then
                Return
            End If
        End If
        ' The existing selection is cleared first so that Edit, which reads Rows(0), opens the
        ' double-clicked row.
        Grd.Selected.Rows.Clear()
        el.Row.Selected = True
        Try
            Edit()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Tools are matched by their Key string. A key not listed here is ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim Tlacitko As String = e.Tool.Key
        If Tlacitko = "Add" Then
            Add()
        ElseIf Tlacitko = "Edit" Then
            Edit()
        ElseIf Tlacitko = "Delete" Then
            Delete()
        ElseIf Tlacitko = "Export" Then
            ' Exports the grid as it is currently shown, using ExportVyber.Vse.
            NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
        ElseIf Tlacitko = "Aktualizovat" Then
            Nacist()
        End If
    End Sub

    ''' <summary>
    ''' Each find reruns Nacist, which asks the find bar for the current query text, so the new
    ''' search takes effect on reload.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub
End Class
End Namespace
