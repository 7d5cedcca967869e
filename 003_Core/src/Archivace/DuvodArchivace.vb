' Archiving reasons of users (Frm_Archivace). FrmArchivaceDuvod hands the reason back as the text the user
' typed, while the user row keeps the ID of a reason item in the a_Ciselnik code list (Frm_Archivace reads
' the text back with Ciselnik.GetItem, column Val_1). A text already in the list reuses its item; a new
' text becomes a new item.
Namespace Archivace

    Public Class DuvodArchivace

        ''' <summary>The a_Ciselnik list that holds the archiving reasons.</summary>
        Public Const CiselnikID As Integer = 40

        ''' <summary>
        ''' ID of the reason item with this text (trimmed), added to the list when missing. A blank
        ''' reason gives -1, the value the user row holds when it has no reason.
        ''' </summary>
        Public Shared Function IDDuvodu(ByVal Duvod As Object) As Integer
            Dim Text As String = Trim(Duvod & "")
            If Text = "" Then Return -1

            Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM a_Ciselnik WHERE CiselnikID=@CiselnikID AND Val_1=@Text", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@CiselnikID", CiselnikID)
            cmd.Parameters.AddWithValue("@Text", Text)
            Dim Found As Object = cmd.ExecuteScalar()
            NETCore.Database.Close(cmd)
            If Found IsNot Nothing AndAlso Found IsNot DBNull.Value Then Return CInt(Found)

            Dim ID As Integer = NETCore.Database.NewID("a_Ciselnik")
            Dim upd As New SqlClient.SqlCommand("UPDATE a_Ciselnik SET CiselnikID=@CiselnikID, Val_1=@Text WHERE ID=@ID", NETCore.Database.Connection)
            upd.Parameters.AddWithValue("@CiselnikID", CiselnikID)
            upd.Parameters.AddWithValue("@Text", Text)
            upd.Parameters.AddWithValue("@ID", ID)
            upd.ExecuteNonQuery()
            NETCore.Database.Close(upd)
            Return ID
        End Function

    End Class

End Namespace
