' A dialog edits the text of one PROJECT_Items_Comment row, chosen by the ID passed to the
' constructor, which loads the current text into the box at once. The real work happens when the
' form closes. OK writes the text, task, project and current user back and stamps the linked task
' row as changed. Any other close in add-new mode deletes the row with that ID.
Imports Core
Imports Core.NETCore
Imports System.Data.SqlClient

Public Class AddTaskComment

    ''' <summary>
    ''' The -1 defaults are always overwritten by the constructor before any query runs.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDTaskItem As Integer = -1
    Private iIDProject As Integer = -1
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' SaveForm sets this flag when saving fails, and FormClosing reads it. FormClosing clears it
    ''' before each save attempt.
    ''' </summary>
    Private bSaveFailed As Boolean = False


    Public Sub New(ByVal ID As Integer, _
                   ByVal IDProject As Integer, _
                   ByVal IDTaskItem As Integer, _
                   ByVal AddNewMode As Boolean)

        InitializeComponent()
        iID = ID
        iIDProject = IDProject
        iIDTaskItem = IDTaskItem
        ' Me is required because the parameter has the same name as the field.
        Me.AddNewMode = AddNewMode
        ' The fields must be set first, since LoadForm queries by iID and checks iIDTaskItem.
        LoadForm()

    End Sub

    Private Sub LoadForm()
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader

        Try
            cmd.CommandText = "SELECT * FROM  PROJECT_Items_Comment  WHERE ID=" & iID
            cmd.Connection = Database.Connection
            rd = cmd.ExecuteReader

            ' If no row matches, the text box stays empty, and pressing OK then only shows the
            ' empty-text warning.
            If rd.Read Then
                txtPoznamky.Text = rd.Item("Comment") & ""
                ' Editing from the project's list (no task given) keeps the comment on its own task.
                If Not AddNewMode AndAlso iIDTaskItem <= 0 AndAlso Not IsDBNull(rd.Item("IDTaskItem")) Then iIDTaskItem = rd.Item("IDTaskItem")
            End If


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(rd, cmd)
        End Try

    End Sub

    Private Sub SaveForm()
        Dim cmd As New SqlCommand

        Try

            Try
                ' Two statements go out in one ExecuteNonQuery, and only the comment text is a
                ' parameter. For example, with iID=5 and iIDTaskItem=12, comment 5 is rewritten
                ' and then task 12 gets the user and GetDate().
                cmd.CommandText = "UPDATE PROJECT_Items_Comment SET IDTaskItem=" & iIDTaskItem & _
                                ", IDProject=" & iIDProject & ", IDUser=" & ProjectUsers.IDUser & _
                                ", Comment = @Comment WHERE ID=" & iID & " "
                cmd.CommandText &= "UPDATE      PROJECT_Items  " & _
                                   "SET  IDUserChanged=" & ProjectUsers.IDUser & ",   ChangedDate=GetDate() " & _
                                   " WHERE       ID=" & iIDTaskItem & " "
                cmd.Parameters.AddWithValue("@Comment", txtPoznamky.Text)

                cmd.Connection = Database.Connection
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' FormClosing reads this flag to cancel the close, so the typed text is kept for
                ' another try.
                bSaveFailed = True
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            End Try

        Finally
            Database.Close(cmd)
        End Try

    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal dialog closes once DialogResult is set, so only a modeless form needs an
        ' explicit Close.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing with OK saves the comment, or keeps the dialog open when the text is empty or saving fails; any
    ''' other result deletes the record in add-new mode.
    ''' </summary>
    Private Sub AddTaskComment_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Only a zero-length text is rejected, so whitespace alone is still saved.
            If txtPoznamky.Text.Length > 0 Then
                bSaveFailed = False
                SaveForm()
                If bSaveFailed Then e.Cancel = True
            Else
                MsgBox("Není zadán text", MsgBoxStyle.Exclamation)
                e.Cancel = True
            End If

        Else
            ' Any result other than OK lands here, including closing from the title bar.
            If AddNewMode = True Then
                DeleteOnCancelNew()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Errors are only shown in a message box and do not stop the form from closing.
    ''' </summary>
    Private Sub DeleteOnCancelNew()

        Dim cmd As New SqlCommand

        Try
            cmd.CommandText = "DELETE PROJECT_Items_Comment WHERE ID=" & iID
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try

    End Sub

End Class
