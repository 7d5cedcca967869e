' A dialog for one user's attendance settings, keyed by the user ID given to the constructor.
' Nacist reads the user row into the name, title and salutation fields, fills the centre combo,
' then loads four grids: shifts available at the selected centre, shifts assigned to the user
' there, all terminal actions, and actions assigned to the user. The add and remove buttons write
' assignment rows straight to the database and then reload the assigned grid, so these changes
' stand whether the dialog ends with OK or Storno. Only the salutation is written back, and only
' when the form closes with DialogResult OK.
Imports Core.Login
Imports Core.NETCore
Imports Core.NETCore.Database
Namespace Setting.Forms
Public Class set_Dochazka
    ''' <summary>
    ''' Stays 1 only until the constructor replaces it; every query in the form filters on this
    ''' value.
    ''' </summary>
    Dim iIDUzivatel As Integer = 1

    Public Sub New(IDUzivatel As Integer)

        ' Volání InitializeComponent je požadováno Návrhářem Windows Form.
        InitializeComponent()

        ' Přidejte všechny inicializace po volání funkce InitializeComponent().
        ' Aktualizuje ID uzivatele
        iIDUzivatel = IDUzivatel

        ' Nacte data
        Nacist()

    End Sub

    ''' <summary>
    ''' Order matters: the centre combo must be filled before NacistSmeny and NacistSmenyOpravneni,
    ''' because both read cboStredisko.SelectedItem.DataValue. Any exception in the sequence stops
    ''' the remaining loads and is reported through RaiseErr.
    ''' </summary>
    Private Sub Nacist()
        Try

            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from UZIVATELE where ID=" & iIDUzivatel, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ' Both title combos are filled from codebook 30 before their Text is set, and only
            ' when the user row exists; for a missing user every field stays empty.
            If rs.EOF = False Then
                Core.MdCore.DF.CISELNIK_GetCiselnik(30, Me.CboTitulPred, 1, -1, False, " ", Core.CoreOld.enums_CntrSortType.OrderBy_SortIndex, Core.CoreOld.enums_CntrSortOrder.Order_Asc)
                Core.MdCore.DF.CISELNIK_GetCiselnik(30, Me.CboTitulZa, 1, -1, False, " ", Core.CoreOld.enums_CntrSortType.OrderBy_SortIndex, Core.CoreOld.enums_CntrSortOrder.Order_Asc)


                ' Appending "" turns a DBNull field into an empty string before Trim, so a NULL
                ' Jmeno shows as "" instead of throwing.
                TxtJmeno.Text = Trim(rs.Fields("Jmeno").Value & "")
                Me.TxtPrijmeni.Text = Trim(rs.Fields("Prijmeni").Value & "")
                Me.CboTitulPred.Text = Trim(rs.Fields("Titul_Pred").Value & "")
                Me.CboTitulZa.Text = Trim(rs.Fields("Titul_Za").Value & "")
                Me.TxtRodneCislo.Text = Trim(rs.Fields("RC1").Value & "")
                Me.txtOsloveni.Text = Trim(rs.Fields("Dochazka_Osloveni").Value & "")
            End If
            rs.Close()
            rs = Nothing

            ' Selects the current connection's centre, so the shift grids initially show that
            ' centre.
            Core.NETCore.Strediska.UI.LoadList_Strediska(cboStredisko, CurrentConnection.mdCurrent.IDStredisko)

            NacistSmeny()
            NacistSmenyOpravneni()

            NacistAkce()
            NacistAkceOpravneni()

        Catch
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try


    End Sub

    ''' <summary>
    ''' Writes back only Dochazka_Osloveni; name, titles and RC1 are shown but never saved from this
    ''' form. Called only from FormClosing when the result is OK.
    ''' </summary>
    Private Sub Ulozit()

        Dim rs As New ADODB.Recordset
        Try


            ' Optimistic locking is needed here because the recordset is updated, unlike the
            ' read-only open in Nacist.
            rs.Open("SELECT * from UZIVATELE where ID=" & iIDUzivatel, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                rs.Fields("Dochazka_Osloveni").Value = Trim(Me.txtOsloveni.Text)
                rs.Update()
            End If
            rs.Close()

        Catch
            ' After reporting, a pending edit is cancelled before closing so the recordset is not
            ' left open with an unfinished update.
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
                rs.Close()
            End If
        End Try
    End Sub

#Region "Opravneni - smeny"

    ''' <summary>
    ''' Lists every shift defined for the selected centre, including ones already assigned;
    ''' duplicates are rejected later by CheckSmenaExist.
    ''' </summary>
    Private Sub NacistSmeny()

        Dim cmd As String = ""
        cmd = "SELECT " & _
        "     DOCHAZKA_CIS_PracovniSmeny.ID, " & _
        "           DOCHAZKA_CIS_PracovniSmeny.Zkratka, " & _
        "             DOCHAZKA_CIS_PracovniSmeny.Nazev " & _
        "  FROM       DOCHAZKA_CIS_PracovniSmeny " & _
        "WHERE ID_Stredisko=" & CInt(Me.cboStredisko.SelectedItem.DataValue)

        ' The adapter opens and closes the connection itself during Fill; the DataSet is bound
        ' under the table name "Tbl", which the grid binding must match.
        Dim da As New SqlClient.SqlDataAdapter(cmd, Connection)
        Dim ds As DataSet = New DataSet()
        da.Fill(ds, "Tbl")
        Me.grdDostupne.SetDataBinding(ds, "Tbl")
        Core.NETCore.Database.Close(da)

    End Sub

    ''' <summary>
    ''' ID here is the assignment row's ID, not the shift's, which is what DeleteOpravneniSmena
    ''' deletes by. The LEFT JOIN keeps assignments whose shift no longer exists, showing them with
    ''' empty Zkratka and Nazev so they can still be removed.
    ''' </summary>
    Private Sub NacistSmenyOpravneni()

        Dim cmd As String = ""
        cmd = "SELECT " & _
        " DOCHAZKA_PracovniSmeny_Opravneni.ID, " & _
        "           DOCHAZKA_CIS_PracovniSmeny.Zkratka, " & _
        "             DOCHAZKA_CIS_PracovniSmeny.Nazev " & _
        "  FROM      DOCHAZKA_PracovniSmeny_Opravneni" & _
        " LEFT JOIN DOCHAZKA_CIS_PracovniSmeny ON DOCHAZKA_CIS_PracovniSmeny.ID=DOCHAZKA_PracovniSmeny_Opravneni.ID_Smena" & _
        " WHERE DOCHAZKA_PracovniSmeny_Opravneni.ID_Uzivatel=" & iIDUzivatel & _
        " AND DOCHAZKA_PracovniSmeny_Opravneni.ID_Stredisko=" & CInt(Me.cboStredisko.SelectedItem.DataValue)

        Dim da As New SqlClient.SqlDataAdapter(cmd, Connection)
        Dim ds As DataSet = New DataSet()
        da.Fill(ds, "Tbl")
        Me.grd_Prirazene.SetDataBinding(ds, "Tbl")
        Core.NETCore.Database.Close(da)

    End Sub
    ''' <summary>
    ''' Actions are not tied to a centre, so this list does not change when the centre combo
    ''' changes.
    ''' </summary>
    Private Sub NacistAkce()

        Dim cmd As String = ""
        cmd = "SELECT " & _
        "     ID, " & _
        "           Nazev, " & _
        "             Popis " & _
        "  FROM       DOCHAZKA_Terminal_Akce "

        Dim da As New SqlClient.SqlDataAdapter(cmd, Connection)
        Dim ds As DataSet = New DataSet()
        da.Fill(ds, "Tbl")
        Me.grdDostupneAkce.SetDataBinding(ds, "Tbl")
        Core.NETCore.Database.Close(da)

    End Sub
    ''' <summary>
    ''' As with shifts, ID is the assignment row's ID, which DeleteOpravneniAkce deletes by. Errors
    ''' go to the private event log for the Events interface and to a message box otherwise.
    ''' </summary>
    Private Sub NacistAkceOpravneni()
        Try

            Dim cmd As String = ""
            cmd = "SELECT " & _
            " DOCHAZKA_Terminal_Akce_Opravneni.ID, " & _
            "           DOCHAZKA_Terminal_Akce.Nazev, " & _
            "             DOCHAZKA_Terminal_Akce.Popis " & _
            "  FROM      DOCHAZKA_Terminal_Akce_Opravneni" & _
            " LEFT JOIN DOCHAZKA_Terminal_Akce ON DOCHAZKA_Terminal_Akce.ID=DOCHAZKA_Terminal_Akce_Opravneni.ID_Akce" & _
            " WHERE DOCHAZKA_Terminal_Akce_Opravneni.ID_Uzivatel=" & iIDUzivatel

            Dim da As New SqlClient.SqlDataAdapter(cmd, Connection)
            Dim ds As DataSet = New DataSet()
            da.Fill(ds, "Tbl")
            Me.grdPrirazeneAkce.SetDataBinding(ds, "Tbl")
            Core.NETCore.Database.Close(da)
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' For each selected row in grdDostupne, an assignment is written unless the same user, centre
    ''' and shift already exist. Example: selecting three shifts of which one is already assigned
    ''' writes two rows. The assigned grid is reloaded once after the loop.
    ''' </summary>
    Private Sub AddOpravneniSmena()


        Dim i As Integer

        For i = 0 To Me.grdDostupne.Selected.Rows.Count - 1
            If CheckSmenaExist(iIDUzivatel, Me.cboStredisko.SelectedItem.DataValue, Me.grdDostupne.Selected.Rows(i).Cells("ID").Value) = False Then

                Dim rs As New ADODB.Recordset
                ' The row is located by the ID returned from NewID; fields are written only when
                ' that row is found, otherwise nothing is stored for this shift.
                rs.Open("SELECT * from DOCHAZKA_PracovniSmeny_Opravneni " & _
                        " where ID=" & Core.NETCore.Database.NewID("DOCHAZKA_PracovniSmeny_Opravneni"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    rs.Fields("ID_Uzivatel").Value = iIDUzivatel
                    rs.Fields("ID_Smena").Value = Me.grdDostupne.Selected.Rows(i).Cells("ID").Value
                    ' The centre is stored with the assignment, so the same shift can be assigned
                    ' separately at different centres.
                    rs.Fields("ID_Stredisko").Value = Me.cboStredisko.SelectedItem.DataValue
                    rs.Update()
                End If
                rs.Close()
                rs = Nothing
            End If
        Next i

        NacistSmenyOpravneni()


    End Sub

    ''' <summary>
    ''' Same pattern as AddOpravneniSmena, but action assignments carry no centre, so duplicates are
    ''' judged by user and action only.
    ''' </summary>
    Private Sub AddOpravneniAkce()


        Dim i As Integer

        For i = 0 To Me.grdDostupneAkce.Selected.Rows.Count - 1
            If CheckAkceExist(iIDUzivatel, Me.grdDostupneAkce.Selected.Rows(i).Cells("ID").Value) = False Then

                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * from DOCHAZKA_Terminal_Akce_Opravneni " & _
                        " where ID=" & Core.NETCore.Database.NewID("DOCHAZKA_Terminal_Akce_Opravneni"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    rs.Fields("ID_Uzivatel").Value = iIDUzivatel
                    rs.Fields("ID_Akce").Value = Me.grdDostupneAkce.Selected.Rows(i).Cells("ID").Value
                    rs.Update()
                End If
                rs.Close()
                rs = Nothing
            End If
        Next i

        NacistAkceOpravneni()


    End Sub

    ''' <summary>
    ''' Returns True when at least one assignment row matches all three IDs; the recordset is only
    ''' opened to test EOF.
    ''' </summary>
    Private Function CheckSmenaExist(ByVal IDUzivatel As Integer, ByVal IDStredisko As Integer, ByVal IDSmena As Integer) As Boolean
        Dim b As Boolean = False

        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from DOCHAZKA_PracovniSmeny_Opravneni where ID_Uzivatel=" & IDUzivatel & " AND ID_Stredisko=" & IDStredisko & " AND ID_Smena=" & IDSmena, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            b = True
        Else
            b = False
        End If
        rs.Close()
        rs = Nothing
        Return b
    End Function
    ''' <summary>
    ''' Returns True when the user already has the action, whatever centre is selected.
    ''' </summary>
    Private Function CheckAkceExist(ByVal IDUzivatel As Integer, ByVal IDAkce As Integer) As Boolean
        Dim b As Boolean = False

        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from DOCHAZKA_Terminal_Akce_Opravneni where ID_Uzivatel=" & IDUzivatel & " AND ID_Akce=" & IDAkce, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            b = True
        Else
            b = False
        End If
        rs.Close()
        rs = Nothing
        Return b
    End Function

    ''' <summary>
    ''' Deletes each selected assigned row by the hidden assignment ID from NacistSmenyOpravneni;
    ''' opening the recordset with a DELETE statement executes it. The grid is reloaded even when
    ''' nothing was selected.
    ''' </summary>
    Private Sub DeleteOpravneniSmena()

        Dim j As Integer = 0

        If grd_Prirazene.Selected.Rows.Count > 0 Then
            For j = 0 To grd_Prirazene.Selected.Rows.Count - 1

                Dim rs As New ADODB.Recordset
                ' CInt fails on a NULL ID cell, which would abort the remaining deletions in the
                ' loop.
                rs.Open("DELETE " & " DOCHAZKA_PracovniSmeny_Opravneni WHERE ID=" & CInt(grd_Prirazene.Selected.Rows(j).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Next

        End If
        NacistSmenyOpravneni()


    End Sub
    ''' <summary>
    ''' Mirror of DeleteOpravneniSmena for action assignments, deleting by the assignment row's ID.
    ''' </summary>
    Private Sub DeleteOpravneniAkce()

        Dim j As Integer = 0

        If grdPrirazeneAkce.Selected.Rows.Count > 0 Then
            For j = 0 To grdPrirazeneAkce.Selected.Rows.Count - 1

                Dim rs As New ADODB.Recordset
                rs.Open("DELETE " & " DOCHAZKA_Terminal_Akce_Opravneni WHERE ID=" & CInt(grdPrirazeneAkce.Selected.Rows(j).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Next

        End If
        NacistAkceOpravneni()


    End Sub
#End Region
  
    ''' <summary>
    ''' Both shift grids depend on the centre, so both are reloaded; the action grids are
    ''' independent of it.
    ''' </summary>
    Private Sub cboStredisko_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStredisko.ValueChanged
        NacistSmeny()
        NacistSmenyOpravneni()
    End Sub

    ''' <summary>
    ''' Clicking selects the whole row, which the add and remove handlers rely on since they read
    ''' Selected.Rows. The ID column is hidden but still read by those handlers.
    ''' </summary>
    Private Sub grdDostupne_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdDostupne.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        ' With external sorting, a header click only shows the sort indicator; the grid does not
        ' reorder rows itself.
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.ExternalSortSingle
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdDostupne.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 1
        e.Layout.Bands(0).Columns("ID").Hidden = True


        'popis sloupcu
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název"
    End Sub

    ''' <summary>
    ''' Writes to the database immediately, not on OK.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddOpravneniSmena()
    End Sub

    ''' <summary>
    ''' Removes immediately; Storno does not restore deleted assignments.
    ''' </summary>
    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        DeleteOpravneniSmena()
    End Sub

    ''' <summary>
    ''' Same layout as grdDostupne; the hidden ID here is the assignment row's ID.
    ''' </summary>
    Private Sub grd_Prirazene_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd_Prirazene.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.ExternalSortSingle
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grd_Prirazene.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 1
        e.Layout.Bands(0).Columns("ID").Hidden = True


        'popis sloupcu
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název"
    End Sub

    ''' <summary>
    ''' DialogResult must be set before Close, because FormClosing checks it to decide whether to
    ''' save.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel skips Ulozit, so only the salutation edit is discarded; shift and action assignments
    ''' already written stay.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same layout as the other grids; the hidden ID is the action's own ID, used by
    ''' AddOpravneniAkce.
    ''' </summary>
    Private Sub grdDostupneAkce_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdDostupneAkce.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.ExternalSortSingle
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdDostupneAkce.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 1
        e.Layout.Bands(0).Columns("ID").Hidden = True


        'popis sloupcu
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název"
    End Sub

    ''' <summary>
    ''' Writes to the database immediately, not on OK.
    ''' </summary>
    Private Sub btnAddAkce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAkce.Click
        AddOpravneniAkce()
    End Sub

    ''' <summary>
    ''' Removes immediately; Storno does not restore deleted action assignments.
    ''' </summary>
    Private Sub btnDeleteAkce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAkce.Click
        DeleteOpravneniAkce()
    End Sub

    ''' <summary>
    ''' Same layout again; the hidden ID is the assignment row's ID, used by DeleteOpravneniAkce.
    ''' </summary>
    Private Sub grdPrirazeneAkce_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdPrirazeneAkce.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.ExternalSortSingle
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdPrirazeneAkce.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 1
        e.Layout.Bands(0).Columns("ID").Hidden = True


        'popis sloupcu
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název"
    End Sub

    ''' <summary>
    ''' Saving happens here rather than in BtnOK_Click, so it runs for any close that carries
    ''' DialogResult OK; any other result skips it.
    ''' </summary>
    Private Sub set_Dochazka_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult = DialogResult.OK Then
            Ulozit()
        End If
    End Sub

End Class
End Namespace
