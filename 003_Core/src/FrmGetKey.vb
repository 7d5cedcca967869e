''' <summary>
''' Asks the user for a key and returns it through Tag. On OK with blank or whitespace-only text, a
''' message is shown and closing is cancelled, so the dialog stays open. Any other result leaves Tag
''' as an empty string.
''' </summary>
Public Class FrmGetKey
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub FrmGetKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any exception from setting focus is swallowed so loading continues.
            TxtKlic.Focus()
        Catch
        End Try
    End Sub
    Private Sub FrmGetKey_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            TxtKlic.Focus()
        Catch
        End Try
    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' For a modal dialog, setting DialogResult already closes the form, so Close is called
        ' only when it is not modal.
        If Not Me.Modal Then Me.Close()
    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub FrmGetKey_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If Trim(TxtKlic.Text) <> "" Then
                    Me.Tag = TxtKlic.Text
                Else
                    MsgBox("Nezadali jste klíč.", MsgBoxStyle.Information, Nothing)
                    Me.Tag = ""
                    ' Resetting DialogResult together with e.Cancel keeps a modal dialog open for
                    ' another try.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                Me.Tag = ""
        End Select
    End Sub
End Class
