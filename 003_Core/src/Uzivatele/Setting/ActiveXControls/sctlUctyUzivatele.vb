' A user control that lists the accounts of one user in a grid and lets the operator add, edit and
' delete them, edit their rights and change passwords. Nacist loads the accounts from
' UZIVATELE_Ucty, joined to itself to show each account's group, binds them to the grid and then
' refreshes the toolbar. Every dialog that returns OK calls Nacist again. Set_Tlacitka enables the
' row-dependent tools only while a row is selected, and it runs again after each key press or
' mouse release on the grid. iIDUzivatel must be set before Nacist is called; with the default of
' -1 the query matches ID_Uzivatel = -1.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports Core.Login
Imports Core.NETCore
Namespace Uzivatele.Setting.ActiveXControls
Public Class sctlUctyUzivatele

    ''' <summary>
    ''' The user whose accounts are listed. It is placed into the WHERE clause and passed to the
    ''' account and password dialogs.
    ''' </summary>
    Public iIDUzivatel As Integer = -1

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds the grid contents each time it is called: it fills a new DataSet table "Tbl" and
    ''' rebinds the grid to it. In the Events interface any error is sent to the event list;
    ''' otherwise it is shown in a message box.
    ''' </summary>
    Public Sub Nacist()
        Try
            Dim sSQL As String

            ' Login and Skupina are display strings. For example, a group login "Admin" with
            ' INDIV_RIGHTS 1 gives "Skupina : Admin + individuální". A NULL INDIV_RIGHTS counts as
            ' 0, and a missing group gives an empty name.
            sSQL = "SELECT " & _
                   "     UZIVATELE_Ucty.ID, " & _
                   "            UZIVATELE_Ucty.ID_Uzivatel, " & _
                   "            UZIVATELE_Ucty.ID_Skupina, " & _
                   "            'Uživatelské jméno : ' + UZIVATELE_Ucty.Login as Login ," & _
                   "            CASE WHEN isnull(UZIVATELE_Ucty.INDIV_RIGHTS,0) = 0 THEN 'Skupina : ' + isnull(Skupiny.Login,'') ELSE 'Skupina : ' + isnull(Skupiny.Login,'') + ' + individuální' END as Skupina "

            ' The table is joined to itself because ID_Skupina points to another UZIVATELE_Ucty
            ' row that acts as the group. The left outer join keeps accounts whose group row is
            ' missing.
            sSQL = sSQL & _
                   "FROM " & _
                   "      UZIVATELE_Ucty Left outer JOIN " & _
                   "           UZIVATELE_Ucty Skupiny ON UZIVATELE_Ucty.ID_Skupina = " & _
                   "            Skupiny.ID " & _
                   "WHERE " & _
                   "     UZIVATELE_Ucty.ID_Uzivatel=" & iIDUzivatel & " ORDER BY   UZIVATELE_Ucty.Login "


            Dim _DA As SqlDataAdapter
            Dim _DS As New DataSet

            _DA = New SqlDataAdapter(sSQL, NETCore.Database.Connection)
            _DA.Fill(_DS, "Tbl")
            Grd.SetDataBinding(_DS, "Tbl")
            NETCore.Database.Close(_DA)

            ' Rebinding can change the selection, so the tool state is worked out again.
            Set_Tlacitka()

        Catch ex As Exception
            ' In the Events interface the error goes to the event list instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._TextInfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Columns 0 to 2 (ID, ID_Uzivatel and ID_Skupina, in SELECT order) are hidden but stay in the
    ''' row, so the handlers can still read Cells("ID") and Cells("ID_Skupina"). Clicking a cell
    ''' selects the whole row, and extended selection allows more than one row.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None

        e.Layout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True

        Grd.DisplayLayout.Bands(0).Columns("Login").Header.Caption = Translator.LocalizedStringByKey("<LS:2035#>")
        Grd.DisplayLayout.Bands(0).Columns("Skupina").Header.Caption = Translator.LocalizedStringByKey("<LS:2036#>")

        Grd.DisplayLayout.Bands(0).ColHeadersVisible = False

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' These four tools need a selected row because their handlers read Selected.Rows(0). Add and
    ''' Aktualizovat are left as they are.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("EditPrava").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Hesla").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("EditPrava").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Hesla").SharedProps.Enabled = False
        End If

    End Sub

    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Sends each toolbar key to its action. Any error is shown through Err.Description.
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

                Case "EditPrava"
                    ' Each branch first checks its own permission number and exits without a
                    ' message if it is denied.
                    If Not Opravneni.OveritOpravneni(67) Then Exit Sub
                    ' Opens the rights dialog with the selected account's ID and its group ID.
                    Dim _Form As Core.Uzivatele.Setting.Forms.FrmEditOpravneni = New Core.Uzivatele.Setting.Forms.FrmEditOpravneni(CInt(Grd.Selected.Rows(0).Cells("ID").Value), CInt(Grd.Selected.Rows(0).Cells("ID_Skupina").Value))
                    If _Form.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Nacist()
                    End If

                Case "Hesla"
                    If Not Opravneni.OveritOpravneni(270) Then Exit Sub
                    ' Opens the password dialog with the selected account and the current user.
                    Dim _Form As Hesla = New Hesla(CInt(Grd.Selected.Rows(0).Cells("ID").Value), Me.iIDUzivatel)
                    If _Form.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Nacist()
                    End If

                Case "Aktualizovat"
                    Nacist()

            End Select
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Double-click edits only when the pointer was on a row or inside one. Clicks on headers or
    ''' empty space leave row as Nothing and return. Edit then acts on the first selected row.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim el As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement

        If TypeOf (el) Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            row = DirectCast(el, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            row = CType(el.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If row Is Nothing Then Exit Sub
        End If
        Try
            Edit()

        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Takes a new ID for UZIVATELE_Ucty from NETCore.Database.NewID and opens Add_Ucet in add mode
    ''' (True) for this user.
    ''' </summary>
    Public Sub Add()
        If Not Opravneni.OveritOpravneni(258) Then Exit Sub

        Dim _ID As Integer

        _ID = NETCore.Database.NewID("UZIVATELE_Ucty")

        Dim _Form As Add_Ucet = New Add_Ucet(NETCore.Database.NewID("UZIVATELE_Ucty"), Me.iIDUzivatel, True)
        If _Form.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Public Sub Edit()
        If Not Opravneni.OveritOpravneni(259) Then Exit Sub

        ' Opens the same Add_Ucet dialog in edit mode (False) with the first selected account's
        ' ID.
        Dim _Form As Add_Ucet = New Add_Ucet(CInt(Grd.Selected.Rows(0).Cells("ID").Value), Me.iIDUzivatel, False)
        If _Form.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Public Sub Delete()
        If Not Opravneni.OveritOpravneni(260) Then Exit Sub

        Dim b As Boolean
        ' Passes a localized confirmation text along with the account ID. Only a True result leads
        ' on to the media cleanup.
        b = Database.RecordControl.DefaultInstance.DeleteRecord("UZIVATELE_Ucty", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, Translator.LocalizedStringByKey("<LS:2037#>"))
        If b Then
            Dim DB As ADODB.Recordset = New ADODB.Recordset
            ' Removes the UZIVATELE_IDMedia rows that point at the deleted account through
            ' IDUzivatelUcet. This runs on the ADO connection, after the account record has been
            ' deleted and before the grid reloads.
            DB.Open("DELETE UZIVATELE_IDMedia where IDUzivatelUcet=" & Grd.Selected.Rows(0).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nacist()
        End If

    End Sub

End Class
End Namespace
