''' <summary>
''' Used by its caller (CoreOld.HELP_ShowFormInfo): a help note. Tag holds the note's ID; Nacist
''' shows its title and text from HELP_Info (a missing note says so).
''' </summary>
Public Class FrmInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtText As System.Windows.Forms.TextBox

    Public Sub New()
        Me.txtText = New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = System.Windows.Forms.ScrollBars.Vertical, .Dock = System.Windows.Forms.DockStyle.Fill, .Name = "txtText"}
        Me.Controls.Add(Me.txtText)
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nápověda"
    End Sub

    Public Sub Nacist()
        Dim cm As New SqlClient.SqlCommand("SELECT Titulek, Text FROM HELP_Info WHERE ID=@ID", NETCore.Database.Connection)
        cm.Parameters.AddWithValue("@ID", CInt(Val(Me.Tag & "")))
        Dim rd As SqlClient.SqlDataReader = cm.ExecuteReader
        If rd.Read Then
            Me.Text = "Nápověda - " & rd("Titulek").ToString
            Me.txtText.Text = rd("Text").ToString
        Else
            Me.txtText.Text = "Nápověda č. " & CInt(Val(Me.Tag & "")) & " není k dispozici."
        End If
        NETCore.Database.Close(rd, cm)
    End Sub
End Class
