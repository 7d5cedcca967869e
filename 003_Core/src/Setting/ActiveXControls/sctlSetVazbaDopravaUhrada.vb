' Shows the rows of DOPRAVA_Prevodnik in an Infragistics grid and lets the user add, edit, delete
' and export them from a toolbar. Nacist reads the table, left-joined to its lookup tables, into a
' DataTable bound to the grid. It runs from the constructor, from LoadSetting and after every
' successful add, edit or delete, so the grid always shows the database state. Set_Tlacitka
' enables the Edit and Delete tools from the current selection count; it runs after each load and
' after selection, key and mouse events on the grid.
Imports Core.Enums
Imports Core.Setting.ActiveXControls.EditForms
Imports Core.CurrentConnection
Imports Infragistics.Win.UltraWinGrid

Namespace Setting.ActiveXControls
Public Class sctlSetVazbaDopravaUhrada
    Inherits System.Windows.Forms.UserControl

#Region " Events "

    ''' <summary>
    ''' Raised at the end of each successful load with the number of grid rows; it is not raised
    ''' when the load fails.
    ''' </summary>
    Public Event OnLoadItems(ByVal Items As Integer)

    ''' <summary>
    ''' Always returns False.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            AllowSave = False
        End Get
    End Property
    Public Event SettingChange()

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property

#End Region 'Events

#Region " Private Fields "

    Private iSettingChange As Boolean = False

#End Region 'Private Fields

#Region " Constructors "

    ''' <summary>
    ''' Data is loaded as soon as the control is built, so the grid is filled before it is first
    ''' shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Nacist()
    End Sub

#End Region 'Constructors

#Region " Methods "

    ''' <summary>
    ''' Vrácení zpět nastavení preferencí
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadSetting()
        ' Re-reads everything from the database and replaces the grid's data source.
        Nacist()
    End Sub

    ''' <summary>
    ''' Exceptions are caught inside, so the cursor reset at the end runs on both success and
    ''' failure.
    ''' </summary>
    Private Sub Nacist()
        'DoEvents kvůli kursoru
        System.Windows.Forms.Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor
        ' The main form's cursor is switched along with this control's, so the whole window shows
        ' the wait state during the query.
        NETCore.UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.WaitCursor)

        'DoEvents kvůli kursoru
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim SQLd As String
            ' The column order matters: InitializeLayout hides columns 0 to 4 by position, which
            ' here are ID and the four foreign keys. The aliases Sluzba, Forma, Doprava and Zpusob
            ' are the names it uses for headers. DOKLADY_CIS_FormyUhrady is joined twice under two
            ' aliases, once per payment key. With LEFT OUTER JOIN, a row whose key has no match
            ' still appears, with a null name.
            SQLd = "" & _
                "SELECT " & _
                "     DOPRAVA_Prevodnik.ID," & _
                "            ID_DopravniSluzba, " & vbTab & _
                "        ID_ZpusobUhrady, " & vbTab & _
                "        ID_Doprava," & _
                "            ID_FormaUhrady," & _
                "             DOPRAVA_CIS_SkupinyDoprav.NazevDopravy as Sluzba," & _
                "            Forma_Uhrady.FormaUhrady as Forma," & _
                "            DOPRAVA_CIS_SeznamDoprav.NazevDopravy as Doprava," & _
                "            Zpusob_Uhrady.FormaUhrady as Zpusob" & _
                " FROM       DOPRAVA_Prevodnik" & _
                "             LEFT OUTER JOIN" & _
                "            DOKLADY_CIS_FormyUhrady Zpusob_Uhrady ON DOPRAVA_Prevodnik.ID_ZpusobUhrady=Zpusob_Uhrady.ID" & _
                "            LEFT OUTER JOIN" & _
                "            DOKLADY_CIS_FormyUhrady Forma_Uhrady ON DOPRAVA_Prevodnik.ID_FormaUhrady=Forma_Uhrady.ID" & _
                "            LEFT OUTER JOIN" & _
                "            DOPRAVA_CIS_SkupinyDoprav ON DOPRAVA_Prevodnik.ID_DopravniSluzba=DOPRAVA_CIS_SkupinyDoprav.ID" & _
                "            LEFT OUTER JOIN" & _
                "            DOPRAVA_CIS_SeznamDoprav ON DOPRAVA_Prevodnik.ID_Doprava=DOPRAVA_CIS_SeznamDoprav.ID "

            Dim da As New SqlClient.SqlDataAdapter(SQLd, NETCore.Database.Connection)
            Dim dt As New DataTable
            da.Fill(dt)
            Grd.DataSource = dt
            NETCore.Database.Close(da)

            ' Rebinding replaces the rows, so the toolbar state is recomputed for the new
            ' selection.
            Set_Tlacitka()


            RaiseEvent OnLoadItems(Grd.Rows.Count)

        Catch Excp As Exception
            ' In the Events interface the error goes to the private event list. Otherwise it is
            ' shown in a message box.
            If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Excp.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Excp.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        'DoEvents kvůli kursoru
        System.Windows.Forms.Application.DoEvents()

        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.Default)

        'DoEvents kvůli kursoru
        System.Windows.Forms.Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Runs when the grid lays out a new data source. It sets whole-row selection, multi-column
    ''' sorting by header click, row filtering and captions from the translator.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = RowSizing.AutoFixed
            e.Layout.Grid.Height = 0
            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0

            e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White


            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = HeaderClickAction.SortMulti
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            ' These columns hide ID and the four foreign keys, based on their position in the
            ' SELECT. Adding a column before them would hide the wrong ones.
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(1).Hidden = True
            e.Layout.Bands(0).Columns(2).Hidden = True
            e.Layout.Bands(0).Columns(3).Hidden = True
            e.Layout.Bands(0).Columns(4).Hidden = True

            e.Layout.Bands(0).Columns("Zpusob").Header.Caption = Translator.LocalizedStringByKey("<LS:2119#>")
            e.Layout.Bands(0).Columns("Forma").Header.Caption = Translator.LocalizedStringByKey("<LS:2120#>")
            e.Layout.Bands(0).Columns("Sluzba").Header.Caption = Translator.LocalizedStringByKey("<LS:2121#>")
            e.Layout.Bands(0).Columns("Doprava").Header.Caption = Translator.LocalizedStringByKey("<LS:2122#>")

        Catch Exception As Exception
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Edit works on one row and Delete works on all selected rows. So with 0 selected both are
    ''' off, with 1 both are on, and with 2 or more only Delete is on.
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

    Public Sub Add()
        ' A fresh ID is reserved from the table and passed with True, while Edit passes an
        ' existing row's ID with False. The grid is reloaded only when the dialog returns OK.
        Dim frm As New EditForms.Add_Vazba_DOP_UHR(NETCore.Database.NewID("DOPRAVA_Prevodnik"), True)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub

    Private Sub Edit()
        ' Reads the ID cell of the first selected row. Set_Tlacitka enables this only when exactly
        ' one row is selected.
        Dim frm As New EditForms.Add_Vazba_DOP_UHR(CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value), False)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Nacist()
    End Sub

    Private Sub Delete()
        Dim i As Integer
        ' Any answer other than Yes leaves the data untouched.
        If MsgBox(Translator.LocalizedStringByKey("<LS:2123#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim rst As New ADODB.Recordset
        ' Runs one DELETE per selected row, using its ID, through the ADO connection. Selecting
        ' three rows sends three statements, then a single reload refreshes the grid.
        For i = 0 To Me.Grd.Selected.Rows.Count - 1
            rst.Open("DELETE DOPRAVA_Prevodnik WHERE ID=" & CInt(Me.Grd.Selected.Rows(i).Cells("ID").Value), mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Nacist()
    End Sub

    ''' <summary>
    ''' Toolbar actions are dispatched by tool key. Any exception is reported, and then the grid is
    ''' reloaded, so the display again matches the database after a partly failed action.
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
                    'Pokud bude v cache, bude se exportovat jen to co je v cache, ale to je ucel
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", ExportVyber.Vse)
            End Select

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            Nacist()

        End Try

    End Sub

    ''' <summary>
    ''' A double-click opens Edit only when it lands on a row element or inside one. Clicks on
    ''' headers or empty grid space find no RowUIElement ancestor and exit. The local Grd is the
    ''' sender, while Me.Grd is used for the selection check.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim Grd As UltraGrid = sender
        Dim objItemUIElement As Infragistics.Win.UIElement
        Dim objRowUIElement As Infragistics.Win.UltraWinGrid.RowUIElement
        objItemUIElement = Grd.DisplayLayout.UIElement.LastElementEntered
        If TypeOf objItemUIElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            objRowUIElement = DirectCast(objItemUIElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            objRowUIElement = DirectCast(objItemUIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If objRowUIElement Is Nothing Then
                Exit Sub
            End If
        End If

        If Me.Grd.Selected.Rows.Count = 1 Then Edit()

    End Sub

    ''' <summary>
    ''' The selection can also change by keyboard or mouse without this event, so the KeyUp and
    ''' MouseUp handlers below refresh the buttons too.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub
    Private Sub Grd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub


#End Region 'Methods

End Class
End Namespace
