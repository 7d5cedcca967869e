''' <summary>
''' Shows every bank account with its bank posting settings (MD and DL accounts) in a grid, and lets
''' the user edit, delete, refresh or export them. Nacist runs one joined query, binds the result to
''' Grd_Ukoly and then updates the toolbar through Set_Tlacitka. Mouse and key events on the grid
''' also call Set_Tlacitka, so Edit and Delete are enabled only while a row is selected. Edit opens
''' Add_Predkontace_Banka as a modal dialog and reloads when it returns OK. Delete removes the
''' setting row and reloads, and ToolClick sends each toolbar key to the matching action.
''' </summary>
Public Class Nastaveni_Predkontace_Banka


    Public Sub Nacist()
        Try
            ' The outer join keeps accounts that have no setting row, and for those ID_Ucet,
            ' UCT_Ucet_MD and UCT_Ucet_DL come back NULL. Ucet is the domestic number when
            ' VolbaTisku is 1, the IBAN when it is 2, and NULL for any other value.
            ' SUBSTRING(...,9,6) shows only characters 9 to 14 of the stored account codes.
            Dim str = "SELECT      GLOBAL_BankovniUcty.ID, " & _
                      "            UCTO_SET_Predkontace_Banka.ID as ID_Ucet , " & _
                      "            CASE WHEN VolbaTisku=1 THEN LTrim(isnull(CisloUctu_Predcisli,'') + ' ' + isnull(CisloUctu_Text,'') + '/' + isnull(CisloUctu_KodBanky,'')) " & _
                      "WHEN VolbaTisku=2 THEN IBAN END as Ucet , " & _
                      "           a_Ciselnik.Val_2 as Mena , " & _
                      "            GLOBAL_BankovniUcty.Banka_Text as Banka , " & _
                      "            SUBSTRING(UCTO_SET_Predkontace_Banka.UCT_Ucet_MD,9,6) as UCT_Ucet_MD, " & _
                      "             " & _
                      "SUBSTRING(UCTO_SET_Predkontace_Banka.UCT_Ucet_DL,9,6) as UCT_Ucet_DL " & _
                      "             " & _
                      "                " & _
                      "           FROM       GLOBAL_BankovniUcty " & _
                      "           LEFT JOIN " & _
                      "           a_Ciselnik ON GLOBAL_BankovniUcty.ID_Mena = a_Ciselnik.ID " & _
                      "           LEFT OUTER JOIN  " & _
                      "           UCTO_SET_Predkontace_Banka  " & _
                      "           ON UCTO_SET_Predkontace_Banka.ID_BankUcet=GLOBAL_BankovniUcty.ID" & _
                      " ORDER BY   GLOBAL_BankovniUcty.ID "

            Dim DsData As DataSet
            Dim AdpData As SqlClient.SqlDataAdapter

            ' A new DataSet is built on each call, so a reload never merges with rows from the
            ' earlier load.
            DsData = New DataSet

            AdpData = New SqlClient.SqlDataAdapter(str, NETCore.Database.Connection)

            DsData.Clear()
            AdpData.Fill(DsData, "tbl")

            ' The "tbl" name must match the one given to Fill, and InitializeLayout relies on the
            ' column aliases chosen in the query.
            Grd_Ukoly.SetDataBinding(DsData, "tbl")

            NETCore.Database.Close(AdpData)

            ' Rebinding can change the selection, so the button state is worked out again.
            Set_Tlacitka()
        Catch ex As Exception
            ' Events-interface sessions log the error as an event instead of showing a modal
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Ukoly.InitializeLayout
        ' Single row selection matters because Edit and Delete read only Selected.Rows(0).
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).ColHeaderLines = 2

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free

        e.Layout.Override.RowSpacingBefore = 0
        e.Layout.Override.RowSpacingAfter = 0

        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        ' Columns 0 and 1 are ID and ID_Ucet because of their order in the SELECT, so reordering
        ' the query changes which columns are hidden.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").Header.Caption = "Číslo b. účtu"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Header.Caption = "Měna" & vbNewLine & "účtu"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Banka").Header.Caption = "Název" & vbNewLine & "banky"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").Header.Caption = "MD" & vbNewLine
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").Header.Caption = "DL" & vbNewLine
    End Sub

    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow
        Try

        Catch
        End Try
    End Sub

    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick
        Try
            ' Any exception is swallowed here. For example, a double-click with no selected row
            ' makes Selected.Rows(0) throw, and nothing happens.
            Edit()
        Catch
        End Try
    End Sub

    Private Sub Set_Tlacitka()
        ' Edit and Delete both read the first selected row, so they stay disabled while no row is
        ' selected.
        If Grd_Ukoly.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_Ukoly_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub


    Private Sub Edit()
        Dim ID_edit As Integer

        ' Appending "" turns a NULL ID_Ucet into "", and Val("") is 0. An account with ID_Ucet 5
        ' edits setting 5, while an account with no setting gets a fresh ID from NewID.
        If Val(Grd_Ukoly.Selected.Rows(0).Cells("ID_Ucet").Value & "") > 0 Then
            ID_edit = CInt(Val(Grd_Ukoly.Selected.Rows(0).Cells("ID_Ucet").Value & ""))
        Else
            ID_edit = NETCore.Database.NewID("UCTO_SET_Predkontace_Banka")
        End If


        ' The second argument is the bank account's own ID, taken from the hidden ID column.
        Using PredkontacePolTuz As New Add_Predkontace_Banka(ID_edit, CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value))
            If PredkontacePolTuz.ShowDialog() = Windows.Forms.DialogResult.OK Then Nacist()
        End Using
    End Sub

    Private Sub Delete()
        If MsgBox("Opravdu odstranit vybraný záznam?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim CmdDeletePol As New ADODB.Recordset
        ' Only the setting row is deleted. After the reload the account still appears, through the
        ' outer join, with empty MD and DL.
        CmdDeletePol.Open("DELETE UCTO_SET_Predkontace_Banka " & _
                                 " WHERE ID=" & Val(Grd_Ukoly.Selected.Rows(0).Cells("ID_Ucet").Value & ""), _
                                 CurrentConnection.mdCurrent.ADO, _
                                 ADODB.CursorTypeEnum.adOpenDynamic, _
                                 ADODB.LockTypeEnum.adLockOptimistic)
        CmdDeletePol = Nothing
        Nacist()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Keys not listed in the Select Case are ignored.
        Dim obj = e.Tool.Key

        Select Case obj
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "mn_Refresh"
                Nacist()
            Case "Export"
                ' The export works on the grid control itself, so it follows what the grid
                ' currently shows.
                NETCore.Exporting.DataExporter.ExportGrid(Grd_Ukoly, "", Enums.ExportVyber.Vse)
        End Select

    End Sub
End Class
