' A user control that lists application users in a grid, with toolbar actions to add, edit,
' archive, export and reload, and an optional side panel of per-account buttons for rights,
' passwords, modules and cards. Nacist builds and runs the query, binds the grid, forces
' InitializeRow on every row, and then calls Set_Tlacitka to sync toolbar and panel state with the
' selection. Selection changes call Set_Tlacitka again and raise SelectUser. Each action first
' checks a privilege through Opravneni.OveritOpravneni. Add, Delete and the password dialog reload
' the list only when they report success.
Imports Core.Enums
Imports Core.NETCore.Database.DatabaseBuilder
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.Uzivatele

Namespace Uzivatele.Setting.ActiveXControls
Public Class sctlUzivatele

    Public Loaded As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The column name "Uzivatel" matches the name alias in Nacist's query, where
        ' SQL_GetTextQry applies the search text.
        IxlezaCaption1.AddSearchColumn("Jméno uživatele", "Uzivatel")
    End Sub

    ''' <summary>
    ''' The panel and its splitter are shown or hidden together. The setter calls Set_Tlacitka so a
    ''' newly shown panel is filled from the current selection.
    ''' </summary>
    Public Property ViewCustomToolsPanel() As Boolean
        Get
            Return ubUser.Visible
        End Get
        Set(ByVal value As Boolean)
            ubUser.Visible = value
            Me.UltraSplitter1.Visible = value
            Set_Tlacitka()
        End Set
    End Property
    Public Sub Nacist()
        ' DoEvents around the cursor change lets the wait cursor paint before the blocking query
        ' runs. The cursor reset after the Try block runs on both success and error.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try
            ' Uzivatel and Uzivatel_T hold the same concatenated name; Uzivatel_T is the untouched
            ' copy that InitializeRow rebuilds Uzivatel from. Je_Archivovan inverts
            ' Je_Uzivatel_Aktivni, so 1 gives 0 and any other value, NULL included, gives 1. Only
            ' rows with Je_Uzivatel=1 and SystemHidden NULL or 0 are returned.
            Dim sSQL As String = "SELECT  UZIVATELE.ID,                UZIVATELE.Date_Valid,                 UZIVATELE.Je_Uzivatel,                 CASE WHEN UZIVATELE.Je_Uzivatel_Aktivni=1 THEN 0 ELSE 1 END as Je_Archivovan,                 UZIVATELE.Je_Zamestnanec,                UZIVATELE.Je_Supervisor,                isnull(UZIVATELE.Titul_Pred,'') + ' ' + isnull(UZIVATELE.Jmeno,'') + ' ' + isnull(UZIVATELE.Prijmeni,'') + ' ' + isnull(UZIVATELE.Titul_Za,'') as Uzivatel ,                isnull(UZIVATELE.Titul_Pred,'') + ' ' + isnull(UZIVATELE.Jmeno,'') + ' ' + isnull(UZIVATELE.Prijmeni,'') + ' ' + isnull(UZIVATELE.Titul_Za,'') as Uzivatel_T ,                 CASE WHEN UZIVATELE.Je_Uzivatel_Aktivni=1 THEN 'Aktivní' ELSE 'Archivován' END as Status,                 UZIVATELE_CIS_Provereni.Nazev as Provereni ,                UZIVATELE_CIS_Provereni.Popis as TypProvereni  FROM     UZIVATELE with (nolock)                LEFT JOIN                UZIVATELE_CIS_Provereni with (nolock) ON UZIVATELE_CIS_Provereni.ID=UZIVATELE .ID_Provereni WHERE   UZIVATELE.Je_Uzivatel=1 AND                isnull(UZIVATELE.SystemHidden,0)=0 "
            ' With the Archivace tool unchecked, the query is wrapped as a derived table so only
            ' active users remain.
            If Not UltraToolbarsManager1.Tools("Archivace").Checked Then sSQL = "SELECT * from (" & sSQL & ") DTBL WHERE Je_Archivovan=0 "
            sSQL = IxlezaCaption1.SQL_GetTextQry(sSQL)
            ' Ordering sits in the outermost wrap so it applies after both filters. The sort key
            ' begins with the pre-name title, not the surname.
            sSQL = "SELECT * from (" & sSQL & ") DTBL ORDER BY Uzivatel "
            Dim adb As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim ds As New DataSet
            adb.Fill(ds, "Tbl")
            Me.Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(adb)
            ' Rebinding alone does not reapply the supervisor label and colour; FireInitializeRow
            ' runs Grd_InitializeRow for each bound row.
            Me.Grd.Rows.Refresh(RefreshRow.FireInitializeRow)
            Set_Tlacitka()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Carries the first selected row's ID, or -1 when nothing is selected or the ID cannot be
    ''' read.
    ''' </summary>
    Public Event SelectUser(ByVal ID As Integer)


    Private Sub Grd_AfterSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Try
            If Me.Grd.Selected.Rows.Count > 0 Then
                ' The cell value is implicitly converted to Integer; if that fails, the Catch
                ' raises -1 instead.
                RaiseEvent SelectUser(Me.Grd.Selected.Rows(0).Cells("ID").Value)
            Else
                RaiseEvent SelectUser(-1)
            End If
        Catch
            RaiseEvent SelectUser(-1)
        End Try

    End Sub



    Private Sub Grd_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            Me.Grd.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' Columns 0 to 5 are hidden by position: ID, Date_Valid, Je_Uzivatel, Je_Archivovan,
            ' Je_Zamestnanec and Je_Supervisor, in SELECT order. Reordering the query's columns
            ' changes which ones are hidden.
            Me.Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Me.Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
            Me.Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True
            Me.Grd.DisplayLayout.Bands(0).Columns(3).Hidden = True
            Me.Grd.DisplayLayout.Bands(0).Columns(4).Hidden = True
            Me.Grd.DisplayLayout.Bands(0).Columns(5).Hidden = True
            e.Layout.Bands(0).Columns("Uzivatel_T").Hidden = True

            e.Layout.Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey(2095)
            e.Layout.Bands(0).Columns("Provereni").Header.Caption = Translator.LocalizedStringByKey(2096)

            e.Layout.Bands(0).Columns("Uzivatel").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            AxFindBar1.LoadVzhled(Grd, "SEZNAM_UZIVATELU_VELKY_4469897456")

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' Appending "" turns a DBNull into an empty string, which Val reads as 0, so a missing
            ' flag counts as a non-supervisor.
            If Val(e.Row.Cells("Je_Supervisor").Value & "") = 1 Then

                ' The name is rebuilt from Uzivatel_T, not from Uzivatel itself, so repeated
                ' InitializeRow calls append the supervisor label only once.
                e.Row.Cells("Uzivatel").Value = e.Row.Cells("Uzivatel_T").Value & " " & Translator.LocalizedStringByKey(2097)

                e.Row.Cells("Uzivatel").Appearance.ForeColor = System.Drawing.Color.Crimson

            Else
                e.Row.Cells("Uzivatel").Value = e.Row.Cells("Uzivatel_T").Value
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only while a row is selected, because those actions read
    ''' Selected.Rows(0). Panel texts and the account combo are touched only when the panel is
    ''' visible.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If (Me.Grd.Selected.Rows.Count > 0) Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            If Me.ViewCustomToolsPanel Then
                ubUser.Groups(0).Items("Jmeno").Text = CStr(Me.Grd.Selected.Rows(0).Cells("Uzivatel").Value)
                ubUser.Groups(0).Items("Status").Text = "Status: " & Me.Grd.Selected.Rows(0).Cells("Status").Value
                ubUser.Groups(0).Items("Provereni").Text = "Prověření: " & Me.Grd.Selected.Rows(0).Cells("Provereni").Value
                ubUser.Groups(1).Visible = True

                ' Fills cboUcty with the selected user's accounts. The panel buttons in group 1
                ' act on cboUcty.SelectedItem, and that group is visible only while a row is
                ' selected.
                NETCore.Uzivatele.UI.GetList_Accounts(cboUcty, Me.Grd.SelectedID)
            End If
        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            If Me.ViewCustomToolsPanel Then
                ubUser.Groups(0).Items("Jmeno").Text = ""
                ubUser.Groups(0).Items("Status").Text = ""
                ubUser.Groups(0).Items("Provereni").Text = ""
                ubUser.Groups(1).Visible = False
            End If
        End If
    End Sub

    Private Sub Add()
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_Nove) = False Then Exit Sub
        ' A positive ID means a record was created, and only then is the list reloaded.
        Dim ID As Integer = Uzivatel.Add()
        If ID > 0 Then
            Nacist()
        End If
    End Sub

    Private Sub Edit()
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_Zmeny) = False Then Exit Sub

        ' Editing one's own record needs pEditItself as well as the general edit privilege. Edit
        ' expects a selected row, because Selected.Rows(0) is read directly.
        If Me.Grd.Selected.Rows(0).Cells("ID").Value = CurrentConnection.mdCurrent.User.ID Then
            If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pEditItself) = False Then Exit Sub
        End If

        Uzivatel.Edit(Me.Grd.Selected.Rows(0).Cells("ID").Value)

    End Sub

    Private Sub Delete()

        ' Deletion is gated by the archive privilege. The list reloads only when Uzivatel.Delete
        ' returns True.
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_Archiv) = False Then Exit Sub

        If Uzivatel.Delete(Me.Grd.Selected.Rows(0).Cells("ID").Value) Then
            Nacist()
        End If

    End Sub
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Archivace only reloads, because Nacist reads the tool's Checked state itself. Errors
            ' from any action are shown as Err.Description.
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"         ' EDITACE UŽIVATELE
                    Edit()
                Case "Delete"       ' SMAZAT OSOBU
                    Delete()
                Case "Export"   'export
                    NETCore.Exporting.DataExporter.ExportGrid(Me.Grd, "", ExportVyber.Vse)
                Case "Aktualizovat"
                    Nacist()
                Case "Archivace"
                    Nacist()
            End Select
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub ChkArchiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Nacist()
    End Sub

    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        Set_Tlacitka()
    End Sub

    Private Sub IxlezaCaption1_OnSearch() Handles IxlezaCaption1.OnSearch
        Nacist()
    End Sub

    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        Edit()
    End Sub

#Region "Modulove tlačítka"
    Private Sub btnPrava_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrava.Click
        Try
            If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_PravaUzivatel) = False Then Exit Sub

            ' If individual rights are off, the user is asked first. Answering Yes switches them
            ' on and then opens the editor; answering No does nothing. If the rights are already
            ' on, the editor opens directly. The editor gets the account ID and that account's
            ' group ID.
            If Uzivatel.IndividualniOpravneni(Me.cboUcty.SelectedItem.DataValue) = False Then
                If MsgBox("Uživatel nemá zapnuta rozšířená oprávnění. Zapnout nyní?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Uzivatel.IndividualniOpravneni(Me.cboUcty.SelectedItem.DataValue) = True
                    Dim F As New Core.Uzivatele.Setting.Forms.FrmEditOpravneni(Me.cboUcty.SelectedItem.DataValue, Uzivatel.GetIDSkupiny(Me.cboUcty.SelectedItem.DataValue))
                    F.ShowDialog()
                End If
            Else
                Dim F As New Core.Uzivatele.Setting.Forms.FrmEditOpravneni(Me.cboUcty.SelectedItem.DataValue, Uzivatel.GetIDSkupiny(Me.cboUcty.SelectedItem.DataValue))
                F.ShowDialog()
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub btnHesla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHesla.Click
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_HeslaKarty) = False Then Exit Sub
        ' The dialog gets both the selected account and the grid's selected user ID, and the list
        ' reloads only when the dialog returns OK.
        Dim Hes As New Hesla(Me.cboUcty.SelectedItem.DataValue, Grd.SelectedID)
        If Hes.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub


    Private Sub btnModuly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModuly.Click
        ' Module access uses the same privilege as the rights editor.
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_PravaUzivatel) = False Then Exit Sub
        Dim frm As New Frm_PristupModuly(Me.cboUcty.SelectedItem.DataValue())
        frm.ShowDialog()

    End Sub

    Private Sub btnKarty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKarty.Click
        ' Cards use the same privilege as passwords.
        If Opravneni.OveritOpravneni(Enums.enumBasePrivilege.pDial_Aktiv_HeslaKarty) = False Then Exit Sub

        Dim frm As New Karty(Me.cboUcty.SelectedItem.DataValue())
        frm.ShowDialog()

    End Sub

#End Region

    Private Sub UltraToolbarsManager1_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs)

    End Sub
End Class
End Namespace
