''' <summary>
''' Edits which users and user groups hold one advanced right, identified by a GUID, and with what
''' flags and optional expiry time. The constructor loads every active user and every group into
''' lstUsers through Nacist, and each item keeps its state in subitem Tags (1 or 0 per flag, a date
''' or an empty string for the limit). Activating an item copies those Tags into the check boxes and
''' date controls, and the control handlers copy edits back into the selected item's Tags, with
''' IItemChanging keeping the two directions apart. Nothing reaches the database until the form
''' closes with DialogResult OK, when Save replaces every row for the GUID with rows built from the
''' Tags.
''' </summary>
Public Class frmAdvancedRightsManager

    Dim iRightGUID As String = ""
    ''' <summary>
    ''' Right name shown in the caption and stored in the Nazev column of every row that Save
    ''' inserts.
    ''' </summary>
    Dim iName As String = ""
    ''' <summary>
    ''' Right description shown in the caption and stored in the Popis column of every inserted row.
    ''' </summary>
    Dim iDesc As String = ""
    ' Allow_Delete as loaded, by item key. The dialog has no column for it, and Save writes it back.
    Dim iAllowDelete As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' The database is queried here, while the form is being built, so the list is filled before
    ''' the caller shows the dialog. The five View flags only control what the user can see and
    ''' change: a hidden right is still loaded into the Tags and written back unchanged by Save.
    ''' </summary>
    Public Sub New(ByVal RightGUID As String, _
                   ByVal Name As String, _
                   ByVal Desc As String, _
                   ByVal ViewAllowOpen As Boolean, _
                   ByVal ViewAllowEdit As Boolean, _
                   ByVal ViewAllowExport As Boolean, _
                   ByVal ViewAllowDelegate As Boolean, _
                   ByVal ViewAllowDelete As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iRightGUID = RightGUID
        iName = Name
        iDesc = Desc

        ' Caption and description are a localized prefix followed by the right's name or
        ' description, joined by a space.
        IxlezaCaption1.Caption = Translator.LocalizedStringByKey("<LS:2986#>") & " " & iName
        IxlezaCaption1.Description = Translator.LocalizedStringByKey("<LS:2987#>") & " " & iDesc
        ' Runs after the caption is set and before column visibility, so the columns that get
        ' hidden already hold their loaded values.
        Nacist()

        ' Hiding a column and its check box (below) together means a right the caller hides can be
        ' neither seen nor edited.
        lstUsers.SubItemColumns("Open").VisibleInDetailsView = IIf(ViewAllowOpen = True, Infragistics.Win.DefaultableBoolean.[True], Infragistics.Win.DefaultableBoolean.[False])
        lstUsers.SubItemColumns("Edit").VisibleInDetailsView = IIf(ViewAllowEdit = True, Infragistics.Win.DefaultableBoolean.[True], Infragistics.Win.DefaultableBoolean.[False])
        lstUsers.SubItemColumns("Export").VisibleInDetailsView = IIf(ViewAllowExport = True, Infragistics.Win.DefaultableBoolean.[True], Infragistics.Win.DefaultableBoolean.[False])
        lstUsers.SubItemColumns("Delegate").VisibleInDetailsView = IIf(ViewAllowDelegate = True, Infragistics.Win.DefaultableBoolean.[True], Infragistics.Win.DefaultableBoolean.[False])

        chkOpen.Visible = IIf(ViewAllowOpen = True, True, False)
        chkEdit.Visible = IIf(ViewAllowEdit = True, True, False)
        chkExport.Visible = IIf(ViewAllowExport = True, True, False)
        chkDelegate.Visible = IIf(ViewAllowDelegate = True, True, False)

        ' The restriction date cannot be set earlier than the day the dialog was opened. The editor
        ' holds only the day (the time is on the spinners), so a limit later today keeps its date.
        dtRestriction.MinDate = Today
    End Sub

    ''' <summary>
    ''' Fills lstUsers from two queries: users go into the USERS group with keys "U_" plus ID, and
    ''' groups go into the GROUPS group with keys "G_" plus ID. Both queries LEFT JOIN only the
    ''' rights rows for this GUID, so an item with no stored row still appears, and its NULL flags
    ''' become 0 through Val(value &amp; "").
    ''' </summary>
    Private Sub Nacist()
        Dim sql_reader As SqlClient.SqlDataReader
        Dim sql_comm As SqlClient.SqlCommand
        Dim sLoadAllCmd As String
        Dim itm As Infragistics.Win.UltraWinListView.UltraListViewItem

        ' Clearing first means a second call does not duplicate items; the indexer assignments
        ' into iAllowDelete overwrite earlier entries for the same key.
        lstUsers.Items.Clear()

        sLoadAllCmd = "SELECT " & _
                        "     v_UZIVATELE_Seznam.ID, " & _
                        "           v_UZIVATELE_Seznam.Date_Valid,  " & _
                        "           v_UZIVATELE_Seznam.Je_Supervisor, " & _
                        "           v_UZIVATELE_Seznam.Je_Uzivatel, " & _
                        "           v_UZIVATELE_Seznam.Je_Uzivatel_Aktivni, " & _
                        "           v_UZIVATELE_Seznam.Je_Zamestnanec, " & _
                        "           v_UZIVATELE_Seznam.Je_Zamestnanec_Aktivni, " & _
                        "           v_UZIVATELE_Seznam.Is_Pokladna, " & _
                        "           Uzivatel,   " & _
                        "           UZIVATELE_AdvancedRights.Allow_View, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Edit, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Export, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Delegate, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Delete, " & _
                        "           UZIVATELE_AdvancedRights.DateRestriction, " & _
                        "           UZIVATELE_AdvancedRights.DateRestrictionTo" & _
                        " FROM " & _
                        "      v_UZIVATELE_Seznam " & _
                        "            LEFT JOIN " & _
                        "           (SELECT * FROM UZIVATELE_AdvancedRights WHERE GUID=@GUID) UZIVATELE_AdvancedRights ON v_UZIVATELE_Seznam.ID=UZIVATELE_AdvancedRights.ID_Uzivatel" & _
                        " WHERE " & _
                        "     isnull(SystemHidden,0)=0 "

        ' The inner query is wrapped so that the user-type filters apply to the view's columns.
        ' Only rows where both Je_Uzivatel and Je_Uzivatel_Aktivni are 1 are kept, so inactive
        ' users are not listed and Save will not write rows for them.
        sLoadAllCmd = "SELECT * FROM (" & sLoadAllCmd & ") DTBL WHERE isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1"
        ' A third wrapper sorts the users by the Uzivatel name.
        sLoadAllCmd = "SELECT * FROM (" & sLoadAllCmd & ") DTBL  Order by Uzivatel"

        sql_comm = New SqlClient.SqlCommand(sLoadAllCmd, NETCore.Database.Connection)
        sql_comm.Parameters.AddWithValue("@GUID", If(iRightGUID, ""))
        sql_reader = sql_comm.ExecuteReader
        While sql_reader.Read = True

            ' The prefix keeps a user ID and a group ID that share a number apart, both as list
            ' keys and in iAllowDelete. The bare ID goes into Tag, where Save reads it back.
            itm = New Infragistics.Win.UltraWinListView.UltraListViewItem("U_" & sql_reader.Item("ID"))
            itm.Tag = sql_reader.Item("ID")
            itm.Value = CStr(sql_reader.Item("Uzivatel"))
            lstUsers.Items.Add(itm)
            ' A missing rights row gives DBNull, which becomes an empty string and then 0 through
            ' Val.
            iAllowDelete(itm.Key) = Val(sql_reader.Item("Allow_Delete") & "")

            itm.Group = Me.lstUsers.Groups("USERS")

            ' Tag holds the state that Save and ItemActivated read (1 or 0). Value holds only the
            ' localized display text: key 2988 for a set flag and 2989 for an unset one.
            If Val(sql_reader.Item("Allow_View") & "") = 1 Then
                itm.SubItems("Open").Tag = 1
                itm.SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Open").Tag = 0
                itm.SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Edit") & "") = 1 Then
                itm.SubItems("Edit").Tag = 1
                itm.SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Edit").Tag = 0
                itm.SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Export") & "") = 1 Then
                itm.SubItems("Export").Tag = 1
                itm.SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Export").Tag = 0
                itm.SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Delegate") & "") = 1 Then
                itm.SubItems("Delegate").Tag = 1
                itm.SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Delegate").Tag = 0
                itm.SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            ' When DateRestriction is 1, Tag holds the full DateRestrictionTo value, including its
            ' time, while the column text shows only the day. An empty-string Tag means no limit,
            ' and ItemActivated and Save test for that by checking the trimmed length.
            If Val(sql_reader.Item("DateRestriction") & "") = 1 Then
                itm.SubItems("Date").Tag = sql_reader.Item("DateRestrictionTo")
                itm.SubItems("Date").Value = Format(sql_reader.Item("DateRestrictionTo"), "dd.MM.yyyy")
            Else
                itm.SubItems("Date").Tag = ""
                itm.SubItems("Date").Value = ""
            End If

        End While
        ' The reader is closed before the group query below uses the same connection again.
        NETCore.Database.Close(sql_reader, sql_comm)

        ' Groups are the UZIVATELE_Ucty rows with ID_Typ 2, joined to the rights rows on
        ' ID_Skupina instead of ID_Uzivatel. This query has no ORDER BY, so groups come in
        ' whatever order the server returns.
        sLoadAllCmd = "SELECT " & _
                        "     UZIVATELE_Ucty.ID, " & _
                        "           UZIVATELE_Ucty.Login as Nazev , " & _
                        "           UZIVATELE_Ucty.Popis , " & _
                        "           UZIVATELE_AdvancedRights.Allow_View, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Edit, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Export, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Delegate, " & _
                        "           UZIVATELE_AdvancedRights.Allow_Delete, " & _
                        "           UZIVATELE_AdvancedRights.DateRestriction, " & _
                        "           UZIVATELE_AdvancedRights.DateRestrictionTo" & _
                        " FROM " & _
                        "      UZIVATELE_Ucty " & _
                        "            LEFT JOIN " & _
                        "           (SELECT * FROM UZIVATELE_AdvancedRights WHERE GUID=@GUID) UZIVATELE_AdvancedRights ON UZIVATELE_Ucty.ID=UZIVATELE_AdvancedRights.ID_Skupina" & _
                        " WHERE " & _
                        "     UZIVATELE_Ucty.ID_Typ=2 "

        sql_comm = New SqlClient.SqlCommand(sLoadAllCmd, NETCore.Database.Connection)
        sql_comm.Parameters.AddWithValue("@GUID", If(iRightGUID, ""))
        sql_reader = sql_comm.ExecuteReader
        While sql_reader.Read = True

            ' Same item layout as the user loop above, so the handlers and Save treat users and
            ' groups alike apart from the key prefix.
            itm = New Infragistics.Win.UltraWinListView.UltraListViewItem("G_" & sql_reader.Item("ID"))
            itm.Tag = sql_reader.Item("ID")
            itm.Value = CStr(sql_reader.Item("Nazev"))
            lstUsers.Items.Add(itm)
            iAllowDelete(itm.Key) = Val(sql_reader.Item("Allow_Delete") & "")

            itm.Group = Me.lstUsers.Groups("GROUPS")

            If Val(sql_reader.Item("Allow_View") & "") = 1 Then
                itm.SubItems("Open").Tag = 1
                itm.SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Open").Tag = 0
                itm.SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Edit") & "") = 1 Then
                itm.SubItems("Edit").Tag = 1
                itm.SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Edit").Tag = 0
                itm.SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Export") & "") = 1 Then
                itm.SubItems("Export").Tag = 1
                itm.SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Export").Tag = 0
                itm.SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("Allow_Delegate") & "") = 1 Then
                itm.SubItems("Delegate").Tag = 1
                itm.SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2988#>")
            Else
                itm.SubItems("Delegate").Tag = 0
                itm.SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2989#>")
            End If

            If Val(sql_reader.Item("DateRestriction") & "") = 1 Then
                itm.SubItems("Date").Tag = sql_reader.Item("DateRestrictionTo")
                itm.SubItems("Date").Value = Format(sql_reader.Item("DateRestrictionTo"), "dd.MM.yyyy")
            Else
                itm.SubItems("Date").Tag = ""
                itm.SubItems("Date").Value = ""
            End If

        End While
        NETCore.Database.Close(sql_reader, sql_comm)

    End Sub
    ''' <summary>
    ''' True while lstUsers_ItemActivated loads an item's values into the controls. Setting Checked
    ''' or Value there raises the change handlers, and without this flag they would write the
    ''' half-loaded control state back into the selected item's Tags.
    ''' </summary>
    Private IItemChanging As Boolean = False
    ''' <summary>
    ''' Copies the activated item's Tags into the check boxes and date controls. The handlers write
    ''' to SelectedItems(0), so this assumes the activated item is the selected one.
    ''' </summary>
    Private Sub lstUsers_ItemActivated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs) Handles lstUsers.ItemActivated
        IItemChanging = True

        If Val(e.Item.SubItems("Open").Tag & "") = 1 Then chkOpen.Checked = True Else chkOpen.Checked = False
        If Val(e.Item.SubItems("Edit").Tag & "") = 1 Then chkEdit.Checked = True Else chkEdit.Checked = False
        If Val(e.Item.SubItems("Export").Tag & "") = 1 Then chkExport.Checked = True Else chkExport.Checked = False
        If Val(e.Item.SubItems("Delegate").Tag & "") = 1 Then chkDelegate.Checked = True Else chkDelegate.Checked = False

        If Trim(e.Item.SubItems("Date").Tag & "").Length > 0 Then
            chkRestriction.Checked = True
            ' The time part is split off the stored limit: the editor gets the day at 00:00, and
            ' the spinners get the hour and minute. For example, a limit at 14:30 puts that day at
            ' 00:00 in dtRestriction, 14 in nmHour and 30 in nmMinutes.
            ' chkRestriction_CheckedChanged later adds these back together.
            dtRestriction.Value = CDate(e.Item.SubItems("Date").Tag).AddHours(CDate(e.Item.SubItems("Date").Tag).Hour * -1).AddMinutes(CDate(e.Item.SubItems("Date").Tag).Minute * -1)
            nmHour.Value = CDate(e.Item.SubItems("Date").Tag).Hour
            nmMinutes.Value = CDate(e.Item.SubItems("Date").Tag).Minute
        Else
            chkRestriction.Checked = False
            ' With no limit, the controls are given a default of tomorrow and 00:00. Because
            ' chkRestriction stays unchecked, none of this reaches the Tag.
            dtRestriction.Value = Now.AddDays(1)
            nmHour.Value = 0
            nmMinutes.Value = 0
        End If

        IItemChanging = False
    End Sub

    ''' <summary>
    ''' Each flag check box writes 1 or 0 into the matching subitem Tag of the first selected item,
    ''' with the matching display text. Refresh repaints the list so the new text shows at once.
    ''' </summary>
    Private Sub chkOpen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOpen.CheckedChanged
        If IItemChanging = True Then Exit Sub
        If lstUsers.SelectedItems.Count = 0 Then Exit Sub

        If chkOpen.Checked = True Then
            lstUsers.SelectedItems(0).SubItems("Open").Tag = 1
            lstUsers.SelectedItems(0).SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2988#>")
        Else
            lstUsers.SelectedItems(0).SubItems("Open").Tag = 0
            lstUsers.SelectedItems(0).SubItems("Open").Value = Translator.LocalizedStringByKey("<LS:2989#>")
        End If

        lstUsers.Refresh()
    End Sub

    Private Sub chkEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEdit.CheckedChanged
        If IItemChanging = True Then Exit Sub
        If lstUsers.SelectedItems.Count = 0 Then Exit Sub

        If chkEdit.Checked = True Then
            lstUsers.SelectedItems(0).SubItems("Edit").Tag = 1
            lstUsers.SelectedItems(0).SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2988#>")
        Else
            lstUsers.SelectedItems(0).SubItems("Edit").Tag = 0
            lstUsers.SelectedItems(0).SubItems("Edit").Value = Translator.LocalizedStringByKey("<LS:2989#>")
        End If

        lstUsers.Refresh()
    End Sub

    Private Sub chkExport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExport.CheckedChanged
        If IItemChanging = True Then Exit Sub
        If lstUsers.SelectedItems.Count = 0 Then Exit Sub

        If chkExport.Checked = True Then
            lstUsers.SelectedItems(0).SubItems("Export").Tag = 1
            lstUsers.SelectedItems(0).SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2988#>")
        Else
            lstUsers.SelectedItems(0).SubItems("Export").Tag = 0
            lstUsers.SelectedItems(0).SubItems("Export").Value = Translator.LocalizedStringByKey("<LS:2989#>")
        End If

        lstUsers.Refresh()
    End Sub

    Private Sub chkDelegate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDelegate.CheckedChanged
        If IItemChanging = True Then Exit Sub
        If lstUsers.SelectedItems.Count = 0 Then Exit Sub

        If chkDelegate.Checked = True Then
            lstUsers.SelectedItems(0).SubItems("Delegate").Tag = 1
            lstUsers.SelectedItems(0).SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2988#>")
        Else
            lstUsers.SelectedItems(0).SubItems("Delegate").Tag = 0
            lstUsers.SelectedItems(0).SubItems("Delegate").Value = Translator.LocalizedStringByKey("<LS:2989#>")
        End If

        lstUsers.Refresh()

        ' Re-evaluates which controls are enabled after the change.
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Rebuilds the Date Tag from the three date controls while the box is checked, and clears it
    ''' to an empty string when the box is unchecked. For example, a day at 00:00 with nmHour 9 and
    ''' nmMinutes 15 stores that day at 09:15.
    ''' </summary>
    Private Sub chkRestriction_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRestriction.CheckedChanged
        If IItemChanging = True Then Exit Sub
        If lstUsers.SelectedItems.Count = 0 Then Exit Sub

        If chkRestriction.Checked = True Then
            lstUsers.SelectedItems(0).SubItems("Date").Tag = CDate(dtRestriction.Value).AddHours(CDbl(nmHour.Value)).AddMinutes(CDbl(nmMinutes.Value))
            ' A limit edited here shows hours and minutes in the column, while a limit loaded by
            ' Nacist shows only the day. The Tag holds the full time in both cases.
            lstUsers.SelectedItems(0).SubItems("Date").Value = Format(CDate(dtRestriction.Value).AddHours(CDbl(nmHour.Value)).AddMinutes(CDbl(nmMinutes.Value)), "dd.MM.yyyy HH:mm")
        Else
            lstUsers.SelectedItems(0).SubItems("Date").Tag = ""
            lstUsers.SelectedItems(0).SubItems("Date").Value = ""
        End If

        lstUsers.Refresh()
        SetTlacitka()
    End Sub

    Private Sub dtRestriction_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtRestriction.ValueChanged
        ' The editor and both spinners go through the same routine, so any change recomputes the
        ' Tag from all three controls together. The IItemChanging and selection checks at the top
        ' apply to these changes as well.
        chkRestriction_CheckedChanged(sender, e)
    End Sub

    Private Sub nmHour_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmHour.ValueChanged
        chkRestriction_CheckedChanged(sender, e)
    End Sub

    Private Sub nmMinutes_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmMinutes.ValueChanged
        chkRestriction_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Only sets the result and closes. The save itself happens in the FormClosing handler, which
    ''' checks for this OK result.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' A Cancel result skips Save in FormClosing, so every edit made in the list is discarded.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces, rather than merges, the stored rows. Every row for the GUID is deleted, and then
    ''' one row is inserted per qualifying list item. Rows for users or groups that Nacist did not
    ''' list, such as inactive or SystemHidden users, are therefore removed and not written back.
    ''' </summary>
    Private Sub Save()
        Dim sql_comm As New SqlClient.SqlCommand("DELETE  UZIVATELE_AdvancedRights WHERE GUID=@GUID", NETCore.Database.Connection)
        sql_comm.Parameters.AddWithValue("@GUID", If(iRightGUID, ""))
        sql_comm.ExecuteNonQuery()
        NETCore.Database.Close(sql_comm)

        'pokud je vybráno nějaké oprávnění, tak přidám oprávnění tomuto uživateli
        For Each itm As Infragistics.Win.UltraWinListView.UltraListViewItem In lstUsers.Items
            ' A row is written only if at least one of the five rights is 1. A date limit on an
            ' item with no right is not kept.
            If Val(itm.SubItems("Open").Tag & "") <> 0 Or Val(itm.SubItems("Edit").Tag & "") <> 0 Or Val(itm.SubItems("Export").Tag & "") <> 0 Or Val(itm.SubItems("Delegate").Tag & "") <> 0 Or iAllowDelete(itm.Key) <> 0 Then
                ' The ID column of the other kind of row gets -1. The row kind is read from the
                ' key prefix, so the "U_" and "G_" keys set in Nacist must not change.
                ' Allow_Delete is written back as it was loaded.
                sql_comm = New SqlClient.SqlCommand("INSERT INTO" & _
                                                    "    UZIVATELE_AdvancedRights" & _
                                                    "                (" & _
                                                    "                GUID," & _
                                                    "                ID_Uzivatel," & _
                                                    "                ID_Skupina," & _
                                                    "                Nazev," & _
                                                    "                Popis," & _
                                                    "                Allow_View," & _
                                                    "                Allow_Edit," & _
                                                    "                Allow_Export," & _
                                                    "                Allow_Delegate ," & _
                                                    "                Allow_Delete," & _
                                                    "                DateRestriction," & _
                                                    "                DateRestrictionTo" & _
                                                    "                )" & _
                                                    " SELECT" & _
                                                    "         @GUID , " & _
                                                    "               " & IIf(InStr(itm.Key, "U_") <> 0, Val(itm.Tag), -1) & " , " & _
                                                    "               " & IIf(InStr(itm.Key, "G_") <> 0, Val(itm.Tag), -1) & " , " & _
                                                    "               @Nazev , " & _
                                                    "               @Popis , " & _
                                                    "               " & Val(itm.SubItems("Open").Tag & "") & " , " & _
                                                    "               " & Val(itm.SubItems("Edit").Tag & "") & " , " & _
                                                    "               " & Val(itm.SubItems("Export").Tag & "") & " , " & _
                                                    "               " & Val(itm.SubItems("Delegate").Tag & "") & " , " & _
                                                    "               " & iAllowDelete(itm.Key) & " , " & _
                                                    "               " & IIf(Trim(itm.SubItems("Date").Tag & "").Length > 0, 1, 0) & " , " & _
                                                    "               " & IIf(Trim(itm.SubItems("Date").Tag & "").Length > 0, NETCore.Database.cSQLDat(itm.SubItems("Date").Tag), "NULL") & " " & _
                                                    "", NETCore.Database.Connection)
                ' The GUID, name and description are passed as parameters. The IDs, flags and date
                ' are built into the SQL text from values produced by Val, IIf and cSQLDat.
                sql_comm.Parameters.AddWithValue("@GUID", If(iRightGUID, ""))
                sql_comm.Parameters.AddWithValue("@Nazev", If(iName, ""))
                sql_comm.Parameters.AddWithValue("@Popis", If(iDesc, ""))
                sql_comm.ExecuteNonQuery()
                NETCore.Database.Close(sql_comm)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Saving here, rather than in BtnOK_Click, ties the write to how the form closes. Only a
    ''' DialogResult of OK saves, so closing the form any other way writes nothing.
    ''' </summary>
    Private Sub frmAdvancedRightsManager_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                Save()
        End Select
    End Sub

    ''' <summary>
    ''' The edit group box is enabled only while an item is selected. The date editor and both
    ''' spinners are enabled only while chkRestriction is checked, so a limit can only be changed
    ''' after the restriction box is ticked.
    ''' </summary>
    Private Sub SetTlacitka()
        If lstUsers.SelectedItems.Count = 0 Then
            UltraGroupBox1.Enabled = False
        Else
            UltraGroupBox1.Enabled = True
        End If

        If chkRestriction.Checked = True Then
            dtRestriction.Enabled = True
            nmHour.Enabled = True
            nmMinutes.Enabled = True
        Else
            dtRestriction.Enabled = False
            nmHour.Enabled = False
            nmMinutes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the enabled state of the group box in step with the current selection.
    ''' </summary>
    Private Sub lstUsers_ItemSelectionChanged(sender As System.Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles lstUsers.ItemSelectionChanged
        SetTlacitka()
    End Sub
End Class
