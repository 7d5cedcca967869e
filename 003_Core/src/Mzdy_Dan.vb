' Used by its callers (Add_Mzdy_Nastaveni.vb, Add_Mzdy_Nastaveni.Designer.vb): the list of income-tax bands
' (GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane) of one payroll settings record, edited row by row with Add_Mzdy_Dan.
Imports ADODB
Imports Core.CurrentConnection

''' <summary>
''' Every add, edit or delete goes back to the settings record remembered from the last Nacist and
''' reloads it.
''' </summary>
Public Class Mzdy_Dan
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tsNastroje As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Stays -1 until Nacist runs; an add before that passes -1 to Add_Mzdy_Dan as the parent
    ''' record.
    ''' </summary>
    Private iIDNastaveni As Integer = -1
    ''' <summary>
    ''' The handlers check this flag themselves, because a double-click reaches the edit handler
    ''' even when the toolbar is hidden.
    ''' </summary>
    Private bReadOnlyList As Boolean = False

    ''' <summary>
    ''' Raised after a confirmed add, edit or delete.
    ''' </summary>
    Public Event DataChange()

    Public Sub New()
        grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        tsNastroje = New System.Windows.Forms.ToolStrip
        btnAdd = New System.Windows.Forms.ToolStripButton("Přidat")
        btnEdit = New System.Windows.Forms.ToolStripButton("Upravit")
        btnDelete = New System.Windows.Forms.ToolStripButton("Odstranit")
        tsNastroje.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btnAdd, btnEdit, btnDelete})
        tsNastroje.Dock = DockStyle.Top
        grd.Dock = DockStyle.Fill
        ' The Fill grid is added before the Top toolbar, so the toolbar is docked first and the
        ' grid takes the space below it.
        Me.Controls.Add(grd)
        Me.Controls.Add(tsNastroje)
        Me.Size = New System.Drawing.Size(400, 180)
        ' Nothing is selected yet, so Edit and Delete start disabled.
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' A read-only list hides the toolbar, so bands can be seen but not changed.
    ''' </summary>
    Public Property ReadOnlyList() As Boolean
        Get
            Return bReadOnlyList
        End Get
        Set(ByVal value As Boolean)
            bReadOnlyList = value
            tsNastroje.Visible = Not value
        End Set
    End Property

    ''' <summary>
    ''' Loads the tax bands of the payroll settings record IDNastaveni, lowest band first.
    ''' </summary>
    Public Sub Nacist(ByVal IDNastaveni As Integer)
        iIDNastaveni = IDNastaveni
        ' The query is parameterised; the order by MZDA_Od shows the bands from the lowest income
        ' upward.
        Dim cmd As New SqlClient.SqlCommand("SELECT ID, ID_Nastaveni, MZDA_Od, MZDA_Do, Zaloha, Zaloha_Procenta " & _
                                            "FROM GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane " & _
                                            "WHERE ID_Nastaveni=@IDNastaveni ORDER BY MZDA_Od", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@IDNastaveni", IDNastaveni)
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        Dim ds As New DataSet
        da.Fill(ds, "Tbl")
        NETCore.Database.Close(cmd)
        ' Binding a fresh DataSet replaces the whole list after each change.
        grd.SetDataBinding(ds, "Tbl")
        ' The buttons are re-evaluated because the rows have just been rebound.
        SetTlacitka()
    End Sub

    Private Function VybraneID() As Integer
        ' -1 means "no single band chosen", and the edit and delete handlers test for it.
        If grd.Selected.Rows.Count <> 1 Then Return -1
        Return CInt(grd.Selected.Rows(0).Cells("ID").Value)
    End Function

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If bReadOnlyList Then Exit Sub
        ' Add takes a new ID before the dialog opens and passes True, while edit passes the
        ' selected ID and False.
        Dim frm As New Add_Mzdy_Dan(NETCore.Database.NewID("GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane"), iIDNastaveni, True)
        ' The list is reloaded and DataChange raised only when the dialog returns OK; a cancelled
        ' dialog leaves the list as it was.
        If frm.ShowDialog() = DialogResult.OK Then
            Nacist(iIDNastaveni)
            RaiseEvent DataChange()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If bReadOnlyList OrElse VybraneID() < 0 Then Exit Sub
        Dim frm As New Add_Mzdy_Dan(VybraneID(), iIDNastaveni, False)
        If frm.ShowDialog() = DialogResult.OK Then
            Nacist(iIDNastaveni)
            RaiseEvent DataChange()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If bReadOnlyList OrElse VybraneID() < 0 Then Exit Sub
        ' Any answer other than Yes leaves the band untouched.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1150#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("DELETE FROM GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane WHERE ID=@ID", NETCore.Database.Connection)
        ' Takes the ID again from the current selection, which is still the single band checked
        ' above.
        cmd.Parameters.AddWithValue("@ID", VybraneID())
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
        Nacist(iIDNastaveni)
        RaiseEvent DataChange()
    End Sub

    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        SetTlacitka()
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        ' A double-click goes through the edit handler, so it is subject to the same read-only and
        ' selection checks.
        btnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Edit and Delete need exactly one selected band.
    ''' </summary>
    Private Sub SetTlacitka()
        ' Edit and Delete are enabled only when exactly one row is selected.
        Dim jeden As Boolean = grd.Selected.Rows.Count = 1
        btnEdit.Enabled = jeden
        btnDelete.Enabled = jeden
    End Sub

End Class
