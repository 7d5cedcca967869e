''' <summary>
''' Loads partners from PROJECT_Partners into an Infragistics combo box and creates new partner
''' rows. Both methods use the shared connection from Core.NETCore.Database and release their
''' objects through Database.Close in Finally. Errors are shown in a message box, not thrown.
''' CreatePartner gets a row ID from NewID, then writes the name into that row.
''' </summary>
Public Class Partners
    Public Shared Sub GetListPartners(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer, Optional ByVal OriginPartnerName As String = "")
        Dim cmd As New SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Try
            cbox.Items.Clear()
            ' The placeholder has value -1 and always sits at index 0, so it is the fallback
            ' selection when no partner matches.
            cbox.Items.Add(-1, "<není nastaveno>")
            cmd.CommandText = "SELECT ID,PartnerName FROM PROJECT_Partners  Order by PartnerName"
            cmd.Connection = Core.NETCore.Database.Connection
            reader = cmd.ExecuteReader
            Do While reader.Read
                ' Appending "" turns a NULL PartnerName into an empty string, so the item still
                ' gets added.
                cbox.Items.Add(reader("ID"), reader("PartnerName") & "")
            Loop

            ' Only positive IDs are searched. Zero or a negative value falls through to the
            ' placeholder.
            If Selected > 0 Then
                For i As Integer = 0 To cbox.Items.Count - 1
                    If cbox.Items(i).DataValue = Selected Then
                        cbox.SelectedIndex = i
                        ' Exit Sub inside Try still runs Finally, so the reader and command are
                        ' closed on this path too.
                        Exit Sub
                    End If
                Next
            End If
            cbox.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(reader, cmd)
        End Try
    End Sub

    Public Shared Function CreatePartner(ByVal PartnerName As String) As Integer
        Dim cmd As New SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Try
            ' The name is written with an UPDATE, not an INSERT, so the code relies on NewID
            ' having created the row whose ID it returns.
            Dim ls As Integer = Core.NETCore.Database.NewID("PROJECT_Partners")
            cmd.CommandText = "UPDATE PROJECT_Partners SET PartnerName='" & Core.NETCore.Database.CorrectSQLString(PartnerName, 250) & "' WHERE ID=" & ls
            cmd.Connection = Core.NETCore.Database.Connection
            cmd.ExecuteNonQuery()
            Return ls
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' The -1 failure result matches the placeholder value used in GetListPartners.
            Return -1
        Finally
            Core.NETCore.Database.Close(reader, cmd)
        End Try
    End Function
End Class
