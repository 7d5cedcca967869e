' Edits one row of PROJECT_Templates_Items in a dialog. The constructor loads the row by ID and
' fills the group, predecessor and resource lists. Saving happens in the FormClosing handler, not
' in the OK button, so a failed validation or save cancels the close and keeps the dialog open.
' The row must already exist, because saving only updates it. When the dialog was opened for a new
' item and closes any way other than OK, that row is deleted.
Imports System.Data.SqlClient

Imports Core.NETCore
Imports Core.NETCore.Database
Imports Core.NETCore.Log
Imports Core.NETCore.UserInterface


Public Class addTemplateItem
    Implements IEditForm

    ''' <summary>
    ''' When True, any close other than OK removes the row with DeleteOnCancelNew.
    ''' </summary>
    Dim NewItem As Boolean = False

    ''' <summary>
    ''' Key of the edited row, used by the load, update and delete queries.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' Written back on save, and limits the predecessor list to tasks of this template.
    ''' </summary>
    Dim iIDTemplate As Integer = -1
    ''' <summary>
    ''' Set only by SaveForm's Catch and read by FormClosing to cancel the close.
    ''' </summary>
    Dim bSaveFailed As Boolean = False

#Region "Form Initializing"

    Public Sub New(ByVal NewItem As Boolean, ByVal ID As Integer, ByVal IDTemplate As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.NewItem = NewItem
        iID = ID
        iIDTemplate = IDTemplate

        ' Runs after the fields are assigned, because its queries use iID and iIDTemplate.
        LoadForm()

    End Sub

#End Region
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult already closes a modal dialog, so Close is only needed when the
        ' form is shown non-modally; both paths end in FormClosing, where the save runs.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every close path, so closing with the title-bar button counts as not OK and deletes
    ''' a new item.
    ''' </summary>
    Private Sub addTemplate_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            If Me.ValidateForm Then
                ' Reset so that a failure from an earlier OK attempt doesn't block this attempt.
                bSaveFailed = False
                Me.SaveForm()
                If bSaveFailed Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        ElseIf NewItem Then
            DeleteOnCancelNew()
        End If
    End Sub


    Public Sub DeleteOnCancelNew() Implements IEditForm.DeleteOnCancelNew

        Dim scmd As New SqlCommand("DELETE PROJECT_Templates_Items WHERE ID=" & iID & " ", Database.Connection)

        scmd.ExecuteNonQuery()
        Database.Close(scmd)

    End Sub

    Public Sub LoadForm() Implements IEditForm.LoadForm

        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader

        Try

            ' Load Taskgroups List
            ProjectCore.GetListTaskItemGroups(Me.cboSkupina, "")

            ' Load default database values
            cmd.CommandText = "SELECT * FROM PROJECT_Templates_Items WHERE ID=" & iID

            cmd.Connection = Database.Connection

            dr = cmd.ExecuteReader

            If dr.Read Then

                ' Appending "" turns a DBNull into an empty string, and Val("") is 0, so null
                ' columns load as 0.
                Me.nmTaskIndex.Value() = Val(dr("TaskIndex") & "")
                Me.txtNazev.Text = dr("TaskName") & ""
                Me.nmDays.Value = Val(dr("Duration_Days") & "")
                Me.nmHours.Value = Val(dr("Duration_Hours") & "")
                Me.chkDependentOnThird.Checked = IIf(Val(dr("DependentOnThirdParty") & "") = 1, True, False)

                ' Called after nmTaskIndex is set, because the predecessor query filters on that
                ' value.
                LoadPredecessors(CInt(Val(dr("IDPredecessor") & "")))

                Me.cboSkupina.Text = dr("TaskGroup") & ""

                ' Load Resources
                ProjectCore.GetListResources(Me.cboZdroje, CInt(Val(dr("IDUserAssigned") & "")))

            End If

        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            ' Runs even when the read throws, so the reader and command are closed on every path.
            Database.Close(dr, cmd)
        End Try


    End Sub

    Private Sub LoadPredecessors(ByVal SelectedID As Integer)
        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand

        Try

            Me.cboPredecessor.Items.Clear()
            ' The -1 entry stands for no predecessor and is saved as IDPredecessor -1.
            Me.cboPredecessor.Items.Add(-1, "<without predecessor>")

            ' Add Predecessors

            cmd.CommandText = "SELECT TaskName, TaskIndex, ID FROM PROJECT_Templates_Items WHERE TaskIndex<" & nmTaskIndex.Value & " AND IDTemplate=" & iIDTemplate
            cmd.Connection = Database.Connection
            dr = cmd.ExecuteReader

            ' The rows are the tasks of the same template with a lower TaskIndex; for index 5,
            ' only tasks with index 1 to 4 are offered.
            While dr.Read

                Me.cboPredecessor.Items.Add(dr("ID"), dr("TaskName") & "")

            End While

            ' If the stored predecessor is not among the earlier tasks, for example after the task
            ' index changed, no match is found and the selection falls back to index 0.
            For i As Integer = 0 To Me.cboPredecessor.Items.Count - 1
                If Me.cboPredecessor.Items(i).DataValue = SelectedID Then
                    Me.cboPredecessor.SelectedIndex = i
                    ' Leaving the Try block early still runs Finally, so the reader is closed.
                    Exit Sub
                End If
            Next

            Me.cboPredecessor.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(dr, cmd)
        End Try

    End Sub

    Public Sub SaveForm() Implements IEditForm.SaveForm

        Dim cmd As New SqlCommand

        Try

            ' Numeric values are concatenated into the text, while the three text fields go
            ' through parameters.
            cmd.CommandText = "UPDATE      PROJECT_Templates_Items " & _
                              "SET            IDTemplate=" & iIDTemplate & ", " & _
                              "                   TaskName=@TaskName, " & _
                              "                   Duration_Days= " & Me.nmDays.Value & ", " & _
                              "                   Duration_Hours=" & Me.nmHours.Value & ", " & _
                              "                   DependentOnThirdParty=" & IIf(Me.chkDependentOnThird.Checked, 1, 0) & ", " & _
                              "                   IDPredecessor=" & Me.cboPredecessor.SelectedItem.DataValue & ", " & _
                              "                   TaskGroup=@TaskGroup, " & _
                              "                   Resources=@Resources, " & _
                              "                   IDUserAssigned=" & Me.cboZdroje.SelectedItem.DataValue & " " & _
                              "WHERE      ID=" & iID

            cmd.Parameters.AddWithValue("@TaskName", txtNazev.Text)
            cmd.Parameters.AddWithValue("@TaskGroup", Me.cboSkupina.Text)
            cmd.Parameters.AddWithValue("@Resources", Me.cboZdroje.Text)

            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The flag makes FormClosing keep the dialog open so the user can correct the input
            ' and retry.
            bSaveFailed = True
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try

    End Sub


    Public Function ValidateForm() As Boolean Implements IEditForm.ValidateForm
        ' This always passes; any check added here will block the close on OK whenever it fails.
        Return True
    End Function

    Private Sub cboSkupina_EditorButtonClick(sender As System.Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles cboSkupina.EditorButtonClick
        ' After the groups editor closes, the list is reloaded so groups edited there appear, and
        ' the combo's current text is passed to the reload.
        If e.Button.Key = "Get" Then
            ' Open Taskgroups editor form
            Dim frmGroups As New frmProjectItemGroups
            frmGroups.ShowDialog()

            ' Reload settings list
            ProjectCore.GetListTaskItemGroups(cboSkupina, cboSkupina.Text)
        End If
    End Sub

    Private Sub cboSkupina_ValueChanged(sender As System.Object, e As System.EventArgs) Handles cboSkupina.ValueChanged
    End Sub



End Class
