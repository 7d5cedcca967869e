' Shows a search dialog for choosing a product name record and returns the chosen ID through the
' form's Tag. The constructor sets the name filter and loads once before setting Loaded. After
' that, any change in one of the four filter boxes reloads the grid. Each load builds a filtered
' query, binds the result to the grid, selects the first row and refreshes the Edit and Delete
' toolbar state, which grid clicks and key presses also refresh. Closing with OK stores the first
' selected row's ID, closing any other way stores -1, and OK with nothing selected keeps the
' dialog open.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Core.NETCore.Produkty
Imports System.Windows.Forms
Namespace NETCore.Produkty.Nazvy
Public Class Get_Nazev

    ''' <summary>
    ''' Setting txtFind.Text here raises ValueChanged while Loaded is still False, so the handler
    ''' skips the load and only the explicit Nacist call below queries the database.
    ''' </summary>
    Sub New(ByVal FindText As String)

        ' Tento hovor je vyžadován Návrhářem.
        InitializeComponent()

        ' Nyní přidejte jakékoli inicializační informace vzniklé v kódu (po volání InitializeComponent).
        txtFind.Text = FindText
        Nacist()
        Loaded = True
    End Sub
    ''' <summary>
    ''' Guards the four ValueChanged handlers so that they reload the grid only once construction
    ''' has finished.
    ''' </summary>
    Private Loaded As Boolean = False
    ''' <summary>
    ''' Rebuilds the query from all four filter boxes and rebinds the grid. It is called from the
    ''' constructor, filter changes, Refresh, Delete, and Add or Edit after OK. DoEvents runs around
    ''' each cursor change so the wait cursor is painted before the query blocks the UI thread. The
    ''' cursor is restored after the Try block whether or not loading failed.
    ''' </summary>
    Private Sub Nacist()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try

            ' TOP 1000 is applied outside, after any assortment, subgroup or group filter, so
            ' those filters narrow all rows whose name matches.
            Dim SqlText As String = "SELECT    " &
                               "SKLAD_CIS_Nazvy.ID, " &
                               "SKLAD_CIS_Nazvy.Nazev, " &
                               "isnull(SKLAD_CIS_Sortimenty.Nazev,'" & Translator.LocalizedStringByKey("<LS:2691#>") & "') as Sortiment , " &
                               "isnull(Podskupiny.Nazev,'" & Translator.LocalizedStringByKey("<LS:2691#>") & "') as Podskupina, " &
                               "isnull(Skupiny.Nazev,'" & Translator.LocalizedStringByKey("<LS:2691#>") & "') as Skupina " &
                               " FROM           SKLAD_CIS_Nazvy  with (nolock) " &
                                "                     LEFT JOIN " &
                                "                 SKLAD_CIS_Sortimenty with (nolock) ON SKLAD_CIS_Nazvy.ID_Sortiment=SKLAD_CIS_Sortimenty.ID " &
                                "               LEFT JOIN " &
                                "                 (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=2) Podskupiny ON SKLAD_CIS_Sortimenty.ID_Skupina=Podskupiny.ID " &
                                "               LEFT JOIN " &
                                "                (SELECT * FROM SKLAD_CIS_ProduktoveSkupiny with (nolock) WHERE ID_Level=1) Skupiny ON Podskupiny.ID_Parent=Skupiny.ID" &
                                " WHERE " &
                                "         SKLAD_CIS_Nazvy.Nazev Like '%' + @Nazev + '%'"
            ' Each non-empty filter wraps the query built so far as derived table DTBL. For
            ' example, with Sortiment and Skupina filled the result is SELECT * FROM (SELECT *
            ' FROM (base) DTBL WHERE Sortiment ...) DTBL WHERE Skupina .... These filters match
            ' the displayed names, including the localized placeholder that isnull substitutes for
            ' a missing name.
            If txtFindSortiment.Text.Length > 0 Then
                SqlText = "SELECT * FROM (" & SqlText & ") DTBL WHERE Sortiment Like '%' + @Sortiment + '%'"
            End If
            If txtFindPodskupina.Text.Length > 0 Then
                SqlText = "SELECT * FROM (" & SqlText & ") DTBL WHERE Podskupina Like '%' + @Podskupina + '%'"
            End If
            If txtFindSkupina.Text.Length > 0 Then
                SqlText = "SELECT * FROM (" & SqlText & ") DTBL WHERE Skupina Like '%' + @Skupina + '%'"
            End If
            SqlText = "SELECT TOP 1000 * FROM (" & SqlText & ") DTBL"

            Dim PCommand As New SqlClient.SqlCommand(SqlText, Database.Connection)
            ' All four parameters are always added, even when their filter is not in the query. An
            ' empty txtFind yields the pattern '%%', which matches every non-null name.
            PCommand.Parameters.AddWithValue("@Nazev", txtFind.Text)
            PCommand.Parameters.AddWithValue("@Sortiment", txtFindSortiment.Text)
            PCommand.Parameters.AddWithValue("@Podskupina", txtFindPodskupina.Text)
            PCommand.Parameters.AddWithValue("@Skupina", txtFindSkupina.Text)

            Dim PData As New DataTable
            ' DataTable.Load reads every row before Database.Close is called with the command, so
            ' the grid is bound to the table rather than to the open reader.
            PData.Load(PCommand.ExecuteReader)
            Grd.DataSource = PData

            Database.Close(PCommand)

            ' Selecting and activating the first row lets OK succeed without a click and lets
            ' Set_Tlacitka enable Edit and Delete.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
                Grd.Rows(0).Activate()
            End If

            Set_Tlacitka()
        Catch Ex As Exception
            ' The Events interface logs the error as an event; every other interface shows a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, ("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & Ex.ToString))
            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & Ex.ToString, MsgBoxStyle.Exclamation)
        End Try
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Only requests closing. FormClosing decides whether OK is accepted and stores the result in
    ''' Tag.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub txtFind_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.ValueChanged
        If Loaded Then Nacist()
    End Sub

    Private Sub txtFindSortiment_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSortiment.ValueChanged
        If Loaded Then Nacist()
    End Sub


    Private Sub txtFindPodskupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindPodskupina.ValueChanged
        If Loaded Then Nacist()
    End Sub

    Private Sub txtFindSkupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSkupina.ValueChanged
        If Loaded Then Nacist()
    End Sub


    ''' <summary>
    ''' Column keys must match the aliases in Nacist's query (ID, Nazev, Sortiment, Podskupina,
    ''' Skupina), so renaming an alias breaks this layout. ID is hidden but is still read by
    ''' FormClosing, Edit and Delete.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        e.Layout.Bands(0).Columns("ID").Hidden = True

        e.Layout.Bands(0).Columns("Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:2692#>")
        e.Layout.Bands(0).Columns("Podskupina").Header.Caption = Translator.LocalizedStringByKey("<LS:2693#>")
        e.Layout.Bands(0).Columns("Sortiment").Header.Caption = Translator.LocalizedStringByKey("<LS:2694#>")
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2695#>")

        e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Name = "Tahoma"
    End Sub


    ''' <summary>
    ''' Runs on every activation, so focus returns to the name filter whenever the dialog regains
    ''' focus.
    ''' </summary>
    Private Sub Get_Nazev_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtFind.Focus()
    End Sub

    ''' <summary>
    ''' With OK and no selected row, DialogResult is reset to None and the close is cancelled, so
    ''' the caller never receives OK without an ID. Tag then holds the raw ID cell value, while
    ''' every other result stores the integer -1.
    ''' </summary>
    Private Sub Get_Nazev_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If Grd.Selected.Rows.Count > 0 Then
                    Me.Tag = Grd.Selected.Rows(0).Cells("ID").Value
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                    MsgBox(Translator.LocalizedStringByKey("<LS:2696#>"), MsgBoxStyle.Information)
                End If
            Case Else
                Me.Tag = -1
        End Select

    End Sub

    ''' <summary>
    ''' Edit and Delete read Grd.Selected.Rows, so they are enabled only while at least one row is
    ''' selected.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub

    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

#Region "Standard Tools"

    ''' <summary>
    ''' Exits silently without the create permission. Otherwise it opens Add_Nazev with a freshly
    ''' generated ID and True, and reloads the grid only when that dialog returns OK.
    ''' </summary>
    Private Sub Add()
        'kontrola prav
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Novy) Then Exit Sub

        Dim A As New Add_Nazev(Database.NewID("SKLAD_CIS_Nazvy"), True)

        If A.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub

    Private Sub Edit()
        'kontrola prav
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Uprava) Then Exit Sub

        ' Edits only the first selected row and passes False where Add passes True. Val turns the
        ' cell value into a number.
        Dim A As New Add_Nazev(Val(Grd.Selected.Rows(0).Cells("ID").Value), False)

        If A.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub

    ''' <summary>
    ''' After the permission check and a Yes confirmation, deletes every selected row with one
    ''' DeleteRecord call each, then reloads the grid once.
    ''' </summary>
    Private Sub Delete()
        'kontrola prav
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.SKLAD_ProduktoveNazvy_Smazani) Then Exit Sub

        If MsgBox(Translator.LocalizedStringByKey("<LS:2697#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

            For index As Integer = 0 To Grd.Selected.Rows.Count - 1
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Nazvy", Val(Grd.Selected.Rows(index).Cells("ID").Value))
            Next
            Nacist()
    End Sub

    ''' <summary>
    ''' Dispatches toolbar keys, and unknown keys do nothing. Exceptions escaping these actions go
    ''' to RaiseErr with the error description, while Nacist handles its own errors internally.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add" : Add()
                Case "Edit" : Edit()
                Case "Delete" : Delete()
                Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
                Case "Refresh" : Nacist()
            End Select
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
    End Sub

#End Region

End Class
End Namespace
