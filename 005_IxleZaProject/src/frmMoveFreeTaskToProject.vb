''' <summary>
''' Reassigns one item, whose ID the constructor stores, to a project picked from the combo box. OK
''' only sets the dialog result, and the database update runs in the closing handler. That handler
''' checks that a project is selected, runs a parameterized UPDATE, and cancels the close if the
''' check or the update fails, so the dialog stays open for another try. Cancel closes without
''' touching the database.
''' </summary>
Public Class frmMoveFreeTaskToProject
    ''' <summary>
    ''' Stays -1 until the constructor stores the caller's item ID, which becomes the WHERE key of
    ''' the update.
    ''' </summary>
    Dim iIDItem As Integer = -1
    Public Sub New(ByVal IDItem As Integer)

        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        iIDItem = IDItem
        ProjectCore.GetListProjects(cboProjekt, -1)
        ' Přidejte libovolný kód inicializace po volání InitializeComponent().

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult already closes a modal dialog, so only a modeless one needs an
        ' explicit Close; either way FormClosing performs the save.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    Private Function ValidateForm() As Boolean
        ' A DataValue of -1 counts as no project chosen and stops the save before any SQL runs.
        If cboProjekt.SelectedItem.DataValue = -1 Then
            MsgBox("Není vybrán projekt.", MsgBoxStyle.Information)
            Return False
        End If

        Return True

    End Function

    Private Sub frmMoveFreeTaskToProject_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = True Then
                Dim oCmd As New SqlClient.SqlCommand()
                Try
                    oCmd.CommandText = "UPDATE PROJECT_Items SET IDProject=@IDProject WHERE ID=@ID"
                    oCmd.Parameters.AddWithValue("@IDProject", cboProjekt.SelectedItem.DataValue)
                    oCmd.Parameters.AddWithValue("@ID", iIDItem)
                    oCmd.Connection = Core.NETCore.Database.Connection
                    oCmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failed update is reported and keeps the dialog open.
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                    e.Cancel = True
                    Me.DialogResult = Windows.Forms.DialogResult.None
                Finally
                    ' Runs after both success and failure.
                    Core.NETCore.Database.Close(oCmd)
                End Try
            Else
                ' Clearing DialogResult as well as cancelling keeps the dialog from returning OK
                ' and lets the user choose again.
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        End If


    End Sub
End Class
