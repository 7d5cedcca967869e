' Dialog that edits a reason text and hands it back through Tag. Nacist fills the box before
' showing, and after an OK close the caller reads Tag.
Imports System.ComponentModel

Public Class FrmArchivaceDuvod
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Nacist(ByVal Duvod As String)
        txtDuvod.Text = Duvod
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmArchivaceDuvod_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' Tag is written only for OK, so a cancelled close leaves any earlier Tag value unchanged.
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                Me.Tag = txtDuvod.Text
        End Select
    End Sub
End Class
