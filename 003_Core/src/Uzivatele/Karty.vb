' Used by its callers (Uzivatele.Add_Ucet "Čipové karty", sctlUzivatele "Karty"): the ID media (chip cards)
' of one user account, kept in Uzivatele_IDMedia. New cards are added and opened with Add_IDMedia.
Imports System.Data.SqlClient

Namespace Uzivatele
    Public Class Karty
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' The account whose cards are listed. It is set once in the constructor and used both as
        ''' the query filter and as the account passed to every Add_IDMedia dialog.
        ''' </summary>
        Private iIDUcet As Integer
        Private WithEvents Grd As New DataGridView
        Private WithEvents BtnPridat As New Button
        Private WithEvents BtnOtevrit As New Button
        Private WithEvents BtnZavrit As New Button

        Public Sub New(ByVal IDUcet As Integer)
            iIDUcet = IDUcet
            Me.Text = "Čipové karty"
            Me.Size = New Size(560, 340)
            Me.StartPosition = FormStartPosition.CenterParent
            Grd.SetBounds(8, 8, 528, 250)
            Grd.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            Grd.ReadOnly = True
            Grd.AllowUserToAddRows = False
            Grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Grd.MultiSelect = False
            BtnPridat.Text = "Přidat"
            BtnOtevrit.Text = "Otevřít"
            BtnZavrit.Text = "Zavřít"
            BtnPridat.SetBounds(8, 268, 90, 26)
            BtnOtevrit.SetBounds(104, 268, 90, 26)
            BtnZavrit.SetBounds(446, 268, 90, 26)
            ' Every button is first anchored bottom-left so it stays below the grid when the form
            ' grows. The close button is re-anchored right just after this loop, so it follows the
            ' right edge instead.
            For Each b As Button In New Button() {BtnPridat, BtnOtevrit, BtnZavrit}
                b.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
            Next
            BtnZavrit.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Me.Controls.AddRange(New Control() {Grd, BtnPridat, BtnOtevrit, BtnZavrit})
            ' Pressing Esc clicks the close button.
            Me.CancelButton = BtnZavrit
            ' Loaded in the constructor, so the grid already holds the account's cards when the
            ' form is first shown.
            Nacist()
        End Sub

        Private Sub Nacist()
            Dim cmd As New SqlCommand("SELECT ID, Kod, Aktivni, Datum_Prideleni, Datum_Zruseni, Duvod FROM Uzivatele_IDMedia WHERE IDUzivatelUcet=@IDUcet ORDER BY ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@IDUcet", iIDUcet)
            Dim tbl As New DataTable
            Try
                ' The Finally closes the command through NETCore.Database even when the query or
                ' Load throws. In that case the exception leaves before the grid is rebound, so it
                ' keeps its previous rows.
                tbl.Load(cmd.ExecuteReader)
            Finally
                NETCore.Database.Close(cmd)
            End Try
            Grd.DataSource = tbl
        End Sub

        Private ReadOnly Property VybraneID() As Integer
            Get
                ' -1 means no current row. Val of an empty or DBNull cell gives 0, so only a
                ' missing row yields the -1 that the open handler tests for.
                If Grd.CurrentRow Is Nothing Then Return -1
                Return Val(Grd.CurrentRow.Cells("ID").Value & "")
            End Get
        End Property

        Private Sub BtnPridat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPridat.Click
            ' The new ID is taken before the dialog opens. Add_IDMedia gets True here, but False
            ' when an existing card is opened.
            Dim NewID As Integer = NETCore.Database.NewID("Uzivatele_IDMedia")
            Dim frm As New Add_IDMedia(NewID, iIDUcet, True)
            frm.ShowDialog(Me)
            ' The grid is reloaded after every dialog, whether or not anything was saved, so it
            ' shows the table's current rows.
            Nacist()
        End Sub

        ''' <summary>
        ''' A double-click on a grid cell runs the same code as the open button, on the current row.
        ''' </summary>
        Private Sub BtnOtevrit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOtevrit.Click, Grd.CellDoubleClick
            If VybraneID < 0 Then Exit Sub
            Dim frm As New Add_IDMedia(VybraneID, iIDUcet, False)
            frm.ShowDialog(Me)
            Nacist()
        End Sub

        Private Sub BtnZavrit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnZavrit.Click
            Me.Close()
        End Sub
    End Class
End Namespace
