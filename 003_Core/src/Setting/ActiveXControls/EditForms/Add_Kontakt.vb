' Dialog form that edits one row of the contact list table, or adds one when no row matches. The
' caller sets cItemID (row) and cKontaktID (owning contact), then calls Nacist to fill the type
' combos and load the row. Two combos, one showing names and one showing IDs, mirror each other's
' selected index. OK runs Ulozit, which updates the row or fills a fresh one, then closes with an
' OK result.
Namespace Setting.ActiveXControls.EditForms
Public Class Add_Kontakt

    Const cTable As String = "SYSTEM_Kontakty_SeznamKontaktu"

    Public cItemID As Integer
    Public cKontaktID As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Private Sub CboTypKontaktu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboTypKontaktu.SelectedIndexChanged
        ' Keeps the hidden ID combo on the same index as the visible name combo.
        CboTypKontaktuID.SelectedIndex = CboTypKontaktu.SelectedIndex
    End Sub


    '-------------------------------------------------------------------------------------------------------
    ' Primo nastavuje polozku combo (id)
    '-------------------------------------------------------------------------------------------------------
    Private Sub CboTypKontaktuID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboTypKontaktuID.SelectedIndexChanged

        CboTypKontaktu.SelectedIndex = CboTypKontaktuID.SelectedIndex
        Try
            ' Shows column 4 of the selected code-list item; a failed lookup leaves the label
            ' unchanged.
            Label2.Text = NETCore.Ciselniky.Ciselnik.GetItem(CInt(Val(CboTypKontaktuID.SelectedItem)), 4)
        Catch
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Private Sub Kontakt_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form starts with no result, so only the OK and Storno buttons set one.
        Me.DialogResult = System.Windows.Forms.DialogResult.None
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Public Sub Nacist()
        ' Fills both combos from code list 31 and passes the current ID text, which is empty on
        ' first load.
        MdCore.df.dg_DB_GetCiselnik(31, CboTypKontaktu, CboTypKontaktuID, 1, Val(CboTypKontaktuID.Text & ""))

        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from [SYSTEM_Kontakty_SeznamKontaktu] where ID=" & Me.cItemID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rst.EOF Then
            ' FindStringExact returns -1 when the stored type ID is not listed, which clears the
            ' selection in both combos.
            CboTypKontaktuID.SelectedIndex = CboTypKontaktuID.FindStringExact(Trim(rst.Fields.Item("TypKontaktuID").Value & ""))
            TxtKontakt.Text = Trim(rst.Fields.Item("ObsahKontaktu").Value & "")
            TxtPoznamka.Text = Trim(rst.Fields.Item("Popis").Value & "")
            ' From here on errors are skipped, so an unreadable Je_Hlavni value leaves the
            ' checkbox as it was.
            On Error Resume Next
            ' A stored 1 gives Checked, while a null or empty value gives 0, which is Unchecked.
            ChkHlavni.CheckState = Val(rst.Fields.Item("Je_Hlavni").Value & "")
        End If
        rst.Close()
        rst = Nothing
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Public Sub Ulozit()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from [SYSTEM_Kontakty_SeznamKontaktu] where ID=" & cItemID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' No row for cItemID (for example 0 on a new entry), so the recordset is reopened on the
        ' ID from NewID and linked to cKontaktID.
        If rst.EOF Then
            rst.Close()
            rst.Open("SELECT * from [SYSTEM_Kontakty_SeznamKontaktu] where ID=" & NETCore.Database.NewID(cTable), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst.Fields.Item("KontaktID").Value = CInt(Val(cKontaktID))
            ' Writes the new row's ID back so later saves update it.
            cItemID = Trim(rst.Fields.Item("ID").Value & "")
        End If
        ' An empty ID combo gives Val 0, so type 0 is stored.
        rst.Fields.Item("TypKontaktuID").Value = CInt(Val(CboTypKontaktuID.Text))
        rst.Fields.Item("ObsahKontaktu").Value = Trim(TxtKontakt.Text)
        rst.Fields.Item("Popis").Value = Trim(TxtPoznamka.Text)
        rst.Fields.Item("Je_Hlavni").Value = CInt(ChkHlavni.CheckState)
        rst.Update()
        rst.Close()
        rst = Nothing
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' If saving throws, no OK result is set and the form stays open.
        Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------------------------------
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
