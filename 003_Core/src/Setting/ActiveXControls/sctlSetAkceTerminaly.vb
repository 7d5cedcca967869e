' A user control that lists terminal actions from DOCHAZKA_Terminal_Akce in an Infragistics grid
' and lets the user add, edit, delete or reload them from a toolbar. LoadSetting fills the grid
' through nacist. nacist runs again after each confirmed dialog and after each delete, so the grid
' is always re-read from the database rather than updated in place. Selection, key and mouse
' events call SetTlacitka to keep the Edit and Delete buttons in step with the selection. Add and
' Edit open the same AddAkce dialog. Rows flagged Is_ReadOnly are shown as system actions and
' cannot be deleted.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win


Namespace Setting.ActiveXControls
Public Class sctlSetAkceTerminaly

    Public Event SettingChange()
    Dim iSettingChange As Boolean = False


#Region "ActiveX settings"

    ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property


#End Region


#Region "Create & Dispose"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region




    Public Sub LoadSetting()
        nacist()
    End Sub


#Region "Akce Terminaly"

    Private Sub nacist()
        Try

            ' The CASE turns Is_ReadOnly = 1 into the System label that the grid shows.
            ' Is_ReadOnly itself is hidden in the grid but stays in the row so that Delete can
            ' check it. The aliases ID, Popis, Is_ReadOnly and System must match the column keys
            ' used in grd_InitializeLayout.
            Dim sSQL As String = "SELECT      ID, " & _
                                "            Nazev, " & _
                                "            Popis, " & _
                                "            Is_ReadOnly, " & _
                                "            Case When Is_ReadOnly = 1 then 'Systemová' ELSE 'Uživatelská' END as System  " & _
                                " FROM       DOCHAZKA_Terminal_Akce "


            Dim adp As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            ' Each call fills a new DataSet and rebinds the grid to it, so a Refresh replaces the
            ' whole table instead of merging rows.
            Dim ds As New DataSet

            adp.Fill(ds, "Tbl")

            grd.SetDataBinding(ds, "Tbl")


            ' The adapter is closed only after binding, because the rows already live in the
            ' DataSet by then.
            NETCore.Database.Close(adp)
        Catch ex As Exception

            ' In the Events interface, errors are logged instead of shown in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region



    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        SetTlacitka()
    End Sub

    Private Sub grd_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grd.DoubleClickRow
        ' A double-click opens the editor only when exactly one row is selected.
        If grd.Selected.Rows.Count = 1 Then Edit()
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        Try
            ' RowSelect makes a cell click select the whole row. That fills grd.Selected.Rows,
            ' which Edit, Delete and SetTlacitka all read.
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = HeaderClickAction.Select
            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
            e.Layout.Grid.Height = 0
            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0
            e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White
            e.Layout.AutoFitStyle = AutoFitStyle.None

            e.Layout.Bands(0).Override.RowSelectors = DefaultableBoolean.True

            e.Layout.Bands(0).HeaderVisible = False

            ' Hidden columns stay readable through Cells, which is how Edit and Delete get the ID
            ' and read-only flag.
            e.Layout.Bands(0).Columns("ID").Hidden = True
            e.Layout.Bands(0).Columns("Is_ReadOnly").Hidden = True
            e.Layout.Bands(0).Columns("Popis").Width = 400


            e.Layout.Bands(0).Columns("System").Header.Caption = Translator.LocalizedStringByKey("1202")  'Typ
            e.Layout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("1203") 'Výstup


        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' The keys must match the tool keys defined in UltraToolbarsManager1; an unknown key does
        ' nothing.
        Select Case e.Tool.Key

            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Refresh"
                nacist()
        End Select
    End Sub

    Private Sub Add()

        ' A new ID is reserved before the dialog opens. Add passes True here and Edit passes
        ' False. If the dialog is cancelled, the grid is not reloaded.
        Using frm As New AddAkce(NETCore.Database.NewID("DOCHAZKA_Terminal_Akce"), True)
            If frm.ShowDialog() = DialogResult.OK Then nacist()
        End Using
    End Sub

    Private Sub Edit()
        If grd.Selected.Rows.Count = 0 Then Exit Sub
        ' Only the first selected row's ID is edited.
        Using frm As New AddAkce(CInt(grd.Selected.Rows(0).Cells("ID").Value), False)
            If frm.ShowDialog() = DialogResult.OK Then nacist()
        End Using

    End Sub

    Private Sub Delete()
        ' The read-only check comes before the row-count check. For example, if the first selected
        ' row has Is_ReadOnly = 1, message 1204 is shown and nothing is deleted, even when several
        ' rows are selected.
        If grd.Selected.Rows.Count > 0 AndAlso grd.Selected.Rows(0).Cells("Is_ReadOnly").Value = 1 Then
            MsgBox(Translator.LocalizedStringByKey("1204"), MsgBoxStyle.Information) 'Toto nelze odstranit!
            Return
        End If
        ' Only exactly one selected row goes on to deletion; zero or several rows fall through to
        ' message 1206.
        If grd.Selected.Rows.Count = 1 Then
            If MsgBox(Translator.LocalizedStringByKey("1205"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim rs As New ADODB.Recordset

            ' The action row and then its permission rows, linked by ID_Akce, are deleted. Both
            ' statements go through the same Recordset. Each ID passes through CInt, so only a
            ' number is placed in the SQL text.
            rs.Open("DELETE DOCHAZKA_Terminal_Akce " & _
                            " WHERE ID=" & CInt(grd.Selected.Rows(0).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, 3)

            rs.Open("DELETE DOCHAZKA_Terminal_Akce_Opravneni " & _
                            " WHERE ID_Akce=" & CInt(grd.Selected.Rows(0).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, 3)

            nacist()
        Else
            MsgBox(Translator.LocalizedStringByKey("1206"), MsgBoxStyle.Information) 'Nejdříve vyberte jeden řádek!
            Return
        End If

    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled whenever at least one row is selected, even though Delete itself
    ''' goes ahead only with exactly one.
    ''' </summary>
    Private Sub SetTlacitka()
        If grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' SetTlacitka is also called on key and mouse events, so the buttons follow selection changes
    ''' made by keyboard or click.
    ''' </summary>
    Private Sub grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyDown
        SetTlacitka()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        SetTlacitka()
    End Sub

    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseDown
        SetTlacitka()
    End Sub

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        SetTlacitka()
    End Sub

End Class
End Namespace
