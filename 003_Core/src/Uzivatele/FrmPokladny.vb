' Used by its caller (Uzivatele.Add_Uzivatel "Pokladny", right 262): the cash desks a user may work at.
' A cash desk is a user flagged UZIVATELE.Is_Pokladna=1; the user's choice is kept in UZIVATELE_Pokladny
' (ID_Uzivatel, ID_Pokladna), one row per allowed cash desk.
Imports System.Data.SqlClient

Namespace Uzivatele
    ''' <summary>
    ''' Lets a user's allowed cash desks be ticked in a checked list and written back. The
    ''' constructor builds the layout and then calls Nacist. Nacist first reads the user's current
    ''' cash desk IDs, then lists every user flagged as a cash desk, ticking the ones already
    ''' allowed. OK calls Ulozit, which deletes all the user's rows and writes one row per ticked
    ''' item, so the stored set matches what is checked. Storno closes without writing. iIDUzivatel,
    ''' set once in the constructor, keys both the reads and the save.
    ''' </summary>
    Public Class FrmPokladny
        Inherits System.Windows.Forms.Form

        Private iIDUzivatel As Integer
        Private WithEvents LstPokladny As New CheckedListBox
        Private WithEvents BtnOK As New Button
        Private WithEvents BtnStorno As New Button

        ''' <summary>
        ''' A list item holding a cash desk's ID; ToString returns Nazev, so the CheckedListBox
        ''' shows the name.
        ''' </summary>
        Private Class Pokladna
            Public ID As Integer
            Public Nazev As String
            Public Overrides Function ToString() As String
                Return Nazev
            End Function
        End Class

        Public Sub New(ByVal IDUzivatel As Integer)
            iIDUzivatel = IDUzivatel
            Me.Text = "Pokladny uživatele"
            Me.Size = New Size(360, 360)
            Me.StartPosition = FormStartPosition.CenterParent
            LstPokladny.SetBounds(8, 8, 328, 270)
            LstPokladny.CheckOnClick = True
            LstPokladny.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            BtnOK.Text = "OK"
            BtnStorno.Text = "Storno"
            BtnOK.SetBounds(150, 288, 90, 26)
            BtnStorno.SetBounds(246, 288, 90, 26)
            BtnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            BtnStorno.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Me.Controls.AddRange(New Control() {LstPokladny, BtnOK, BtnStorno})
            Me.AcceptButton = BtnOK
            Me.CancelButton = BtnStorno
            Nacist()
        End Sub

        Private Sub Nacist()
            Dim Povolene As New List(Of Integer)
            Dim cmd As New SqlCommand("SELECT ID_Pokladna FROM UZIVATELE_Pokladny WHERE ID_Uzivatel=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", iIDUzivatel)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            Do While rd.Read
                ' Concatenating with "" before Val turns a null column into 0 instead of raising
                ' an error.
                Povolene.Add(Val(rd(0) & ""))
            Loop
            NETCore.Database.Close(rd, cmd)

            ' The name is the surname, a space, then the first name, with nulls read as empty. The
            ' Trim below drops the stray space, so a null surname with first name Jan gives "
            ' Jan", shown as "Jan".
            cmd = New SqlCommand("SELECT ID, isnull(Prijmeni,'') + ' ' + isnull(Jmeno,'') AS Nazev FROM UZIVATELE WHERE isnull(Is_Pokladna,0)=1 ORDER BY ID", NETCore.Database.Connection)
            rd = cmd.ExecuteReader
            LstPokladny.Items.Clear()
            Do While rd.Read
                Dim p As New Pokladna
                p.ID = Val(rd("ID") & "")
                p.Nazev = Trim(rd("Nazev") & "")
                ' The second argument sets the initial check state: ticked only if the desk's ID
                ' was among the user's stored rows.
                LstPokladny.Items.Add(p, Povolene.Contains(p.ID))
            Loop
            NETCore.Database.Close(rd, cmd)
        End Sub

        Private Sub Ulozit()
            Dim cmd As New SqlCommand("DELETE FROM UZIVATELE_Pokladny WHERE ID_Uzivatel=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", iIDUzivatel)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
            For Each p As Pokladna In LstPokladny.CheckedItems
                ' The UPDATE targets the row whose ID NETCore.Database.NewID returns for this
                ' table, setting its user and cash desk.
                Dim NewID As Integer = NETCore.Database.NewID("UZIVATELE_Pokladny")
                cmd = New SqlCommand("UPDATE UZIVATELE_Pokladny SET ID_Uzivatel=@ID, ID_Pokladna=@IDPokladna WHERE ID=@NewID", NETCore.Database.Connection)
                cmd.Parameters.AddWithValue("@ID", iIDUzivatel)
                cmd.Parameters.AddWithValue("@IDPokladna", p.ID)
                cmd.Parameters.AddWithValue("@NewID", NewID)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            Next
        End Sub

        Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOK.Click
            Ulozit()
            ' A DialogResult of OK tells a ShowDialog caller that the rows were rewritten.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnStorno.Click
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub
    End Class
End Namespace
