' Edits one account row of UZIVATELE_Ucty that belongs to a given user. The constructor loads the
' row by ID into the login box, the group combo and the individual-rights checkbox, and Ulozit
' writes them back through an optimistic ADO recordset. The groups offered in the combo are rows
' of the same table with ID_Typ=2, while every saved account is stamped ID_Typ=1. Set_Tlacitka
' runs after each load, save and checkbox change, so the rights button follows the checkbox. In
' add-new mode, Storno deletes the row by its ID, so a cancelled new account is not left behind.
Imports ADODB
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win


Namespace Uzivatele
Partial Public Class Add_Ucet
    ''' <summary>
    ''' Key of the edited account row; it stays -1 only if the constructor is bypassed.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDUzivatel As Integer = -1
    ''' <summary>
    ''' When True, Storno deletes the row instead of just closing the dialog.
    ''' </summary>
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDUzivatel As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        Me.AddNewMode = AddNewMode
        Me.iID = ID
        Me.iIDUzivatel = IDUzivatel
        IxlezaCaption1.Description = "Uživatel : " & Uzivatel.JmenoUzivatele(Me.iIDUzivatel, "")
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim Rs As New Recordset
        Rs.Open("SELECT * from UZIVATELE_Ucty where ID=" & Me.iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        If Not Rs.EOF Then
            ' Appending "" turns a database Null into an empty string before Trim or Val, so a
            ' Null Indiv_Rights gives Val("") = 0 and leaves the box unchecked.
            TxtLogin.Text = Trim(Rs.Fields("Login").Value & "")
            ' The group list is filled only when the row exists; if the ID matches nothing, the
            ' combo stays empty.
            NacistSkupiny(Val(Rs.Fields("ID_Skupina").Value & ""))
            If Val(Rs.Fields("Indiv_Rights").Value & "") = 1 Then
                ChkIndivRights.Checked = True
            Else
                ChkIndivRights.Checked = False
            End If
        End If
        Rs.Close()
        Rs = Nothing
        Set_Tlacitka()
    End Sub


    Private Sub NacistSkupiny(ByVal IDSelected As Integer)
        Cbo_Skupina.Items.Clear()
        Dim Rs As New Recordset
        Rs.Open("SELECT * from UZIVATELE_Ucty where ID_Typ=2 order by Login ", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim I As Integer
        Do While Not Rs.EOF

            Cbo_Skupina.Items.Add(Rs.Fields("ID").Value, Rs.Fields("Login").Value)
            Rs.MoveNext()
        Loop
        Rs.Close()
        Rs = Nothing

        ' This selects the group whose ID matches. If none matches, for example IDSelected = -1 or
        ' a removed group, the first item is chosen; an empty list leaves nothing selected.
        For I = 0 To Cbo_Skupina.Items.Count - 1
            If Cbo_Skupina.Items(I).DataValue = IDSelected Then Cbo_Skupina.SelectedIndex = I : Exit Sub
        Next
        If Cbo_Skupina.Items.Count > 0 Then Cbo_Skupina.SelectedIndex = 0

    End Sub

    Public Sub Ulozit()
        Dim Rs As New Recordset
        Rs.Open("SELECT * from UZIVATELE_Ucty where ID=" & Me.iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not Rs.EOF Then
            Rs.Fields("Login").Value = TxtLogin.Text
            ' With no group selected, ID_Skupina keeps whatever value is already stored.
            If Me.Cbo_Skupina.SelectedItem IsNot Nothing Then Rs.Fields("ID_Skupina").Value = Me.Cbo_Skupina.SelectedItem.DataValue
            ' ID_Typ is overwritten with 1 on every save, whatever it held before.
            Rs.Fields("ID_Typ").Value = 1
            If Me.ChkIndivRights.Checked Then Rs.Fields("Indiv_Rights").Value = 1 Else Rs.Fields("Indiv_Rights").Value = 0
            Rs.Fields("ID_Uzivatel").Value = iIDUzivatel
            Rs.Update()

        End If
        Rs.Close()
        Rs = Nothing
        Set_Tlacitka()
    End Sub

    Private Sub Set_Tlacitka()
        If Me.ChkIndivRights.Checked Then BtnPrava.Enabled = True Else BtnPrava.Enabled = False
        ' ReadOnly is only ever set here, never cleared, so once right 256 is missing the combo
        ' stays locked for the life of the dialog.
        If Opravneni.OveritOpravneni(256, False) = False Then Cbo_Skupina.ReadOnly = True

    End Sub

    Private Sub ChkIndivRights_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkIndivRights.CheckedChanged
        Set_Tlacitka()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If AddNewMode Then
            Dim Rs As New Recordset
            ' The DELETE is issued through Recordset.Open, so no rows come back to read.
            Rs.Open("DELETE UZIVATELE_Ucty where ID=" & Me.iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Rs = Nothing
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnPrava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrava.Click
        If Opravneni.OveritOpravneni(67) = False Then Exit Sub
        ' Extended rights use the group selected in the form, which may not be saved yet; -1 when
        ' there is no group.
        Dim IDSkupina As Integer = -1
        If Me.Cbo_Skupina.SelectedItem IsNot Nothing Then IDSkupina = Me.Cbo_Skupina.SelectedItem.DataValue
        Dim opr As New Uzivatele.Setting.Forms.FrmEditOpravneni(Me.iID, IDSkupina)
        opr.ShowDialog()
    End Sub


    Private Sub ChkOmezPlatnost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Set_Tlacitka()
    End Sub

    Private Sub BtnCisSkupiny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCisSkupiny.Click
        Dim ID As Integer = -1
        If Me.Cbo_Skupina.SelectedItem IsNot Nothing Then ID = Me.Cbo_Skupina.SelectedItem.DataValue
        ' The group chosen before the settings dialog opens is remembered, then the list is
        ' reloaded so that group is selected again if it still exists, otherwise the first one.
        Call Core.Setting.UI.ShowSetting(Core.Setting.Enums.SectionList.UZ_Skupiny, True)
        Call NacistSkupiny(ID)
    End Sub

    Private Sub BtnHesla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHesla.Click
        If Opravneni.OveritOpravneni(270) = False Then Exit Sub
        Dim frm As New Hesla(iID, Me.iIDUzivatel)
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    Private Sub btnChipKarty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChipKarty.Click
        ' Chip cards are keyed by the account ID, not the user ID.
        Dim frm As New Karty(iID)
        frm.ShowDialog()
    End Sub

    Private Sub btnModulAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModulAccess.Click
        Dim frm As New Frm_PristupModuly(iID)
        frm.ShowDialog()
    End Sub

End Class
End Namespace
