' Shows one row of PROJECT_Items in a pane and lets the user open it for editing. The public
' LoadForm stores the item and recurrence IDs and shows or hides Panel1. It then calls the private
' LoadForm, which reads the row, fills the labels and records whether the item belongs to a
' project. The open button uses that flag to pick an edit dialog and reloads the pane after OK.
Imports Core

Public Class ctlProjectTaskPane
    ''' <summary>
    ''' A value of -1 means no item is selected, and LoadForm then hides Panel1.
    ''' </summary>
    Private iIDItem As Integer = -1
    Private iIDProject As Integer = -1
    Private iIDRecurrenceItem As Integer = -1
    ''' <summary>
    ''' Starts True, so before any row is read the button opens AddProjectItem.
    ''' </summary>
    Private iIsProjectTask As Boolean = True

    Public Sub LoadForm(ByVal IDItem As Integer, ByVal IDRecurrenceItem As Integer)
        iIDItem = IDItem
        iIDRecurrenceItem = IDRecurrenceItem
        If iIDItem = -1 Then
            Me.Panel1.Visible = False
            Me.imgTask.Image = My.Resources.menu_napoveda
        Else
            Me.Panel1.Visible = True
        End If
        LoadForm()
    End Sub

    Private Sub LoadForm()

        Dim cmdSQL As New SqlClient.SqlCommand
        Dim rdr As SqlClient.SqlDataReader
        Try
            ' When no row matches, Read returns False and the labels and fields keep their
            ' previous values.
            cmdSQL.CommandText = "SELECT * FROM PROJECT_Items WHERE ID=" & iIDItem
            cmdSQL.Connection = NETCore.Database.Connection
            rdr = cmdSQL.ExecuteReader
            If rdr.Read Then
                ' Appending "" turns a DBNull into "", which Val reads as 0, so a null IDProject
                ' is treated as a non-project item.
                If Val(rdr("IDProject") & "") > 0 Then
                    iIDProject = Val(rdr("IDProject") & "")
                    Me.lblProjectName.Text = ProjectCore.GetProjectName(Val(rdr("IDProject") & ""))
                    iIsProjectTask = True
                    imgTask.Image = My.Resources.Task_48

                Else
                    iIDProject = -1
                    Me.lblProjectName.Text = "neprojektová položka"
                    imgTask.Image = My.Resources.Database_48
                    iIsProjectTask = False
                End If
                Me.lblTaskName.Text = rdr("TaskName") & ""
                Me.lblProjectDesc.Text = Trim(rdr("Description") & "")
                ' Shows "ANO" only for a value of 1; null and every other value show "NE".
                Me.lblThirdParty.Text = IIf(Val(rdr("DependentOnThirdParty") & "") = 1, "ANO", "NE")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Runs after both a successful read and a caught exception.
            NETCore.Database.Close(rdr, cmdSQL)
        End Try

    End Sub

    Private Sub btnOpenTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenTask.Click
        If iIsProjectTask Then
            Using oDialog As New AddProjectItem(iIDItem, iIDProject, False)
                If oDialog.ShowDialog() = DialogResult.OK Then
                    LoadForm()
                End If
            End Using
        Else
            ' Free items get the recurrence ID where project items get the project ID.
            Using oDialog As New addFreeItem(iIDItem, iIDRecurrenceItem, False)
                If oDialog.ShowDialog() = DialogResult.OK Then
                    LoadForm()
                End If
            End Using
        End If
    End Sub
End Class
