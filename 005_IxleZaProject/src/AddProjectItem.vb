' Edits one row of PROJECT_Items in a dialog. The constructor loads the row into the controls, and
' each field-change handler re-enables OK. Closing with OK validates, writes the row back, raises
' a task-change event and sends the task email. In new mode the row with iID must already exist,
' because SaveForm only updates it and cancelling deletes it. Flags for attachments and comments
' are written separately whenever the embedded file and comment controls report a count change,
' and iLoaded keeps handlers from reacting to the values LoadForm assigns.
Imports System.Data.SqlClient
Imports Core.NETCore

Public Class AddProjectItem
    ''' <summary>
    ''' Key of the edited PROJECT_Items row; every query in this form filters on it.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' Read from the row in LoadForm and passed to SendTaskInfoEmail; stays -1 if the row is not
    ''' found.
    ''' </summary>
    Dim iIDPartner As Integer = -1
    Dim iIDProject As Integer = -1
    ''' <summary>
    ''' When True, SaveForm also resets IDTemplateItem and sets IDUserCreated, and a non-OK close
    ''' deletes the row.
    ''' </summary>
    Dim iNewMode As Boolean = False
    ''' <summary>
    ''' Becomes True only at the end of the constructor, so events fired while controls are filled
    ''' do not enable OK, stamp dates with Now or save counts.
    ''' </summary>
    Dim iLoaded As Boolean = False
    ''' <summary>
    ''' Set by the comment control; lets a cancelled edit of an existing task still send the email.
    ''' </summary>
    Dim CommentAdded As Boolean = False
    ''' <summary>
    ''' Set by SaveForm's catch block and read by FormClosing to keep the dialog open.
    ''' </summary>
    Dim iSaveFailed As Boolean = False

    ''' <summary>
    ''' Constructor. Shows form in edit mode with data of task with spec. ID. in the iID argument.
    ''' </summary>
    ''' <param name="ID">Task ID to be shown</param>
    ''' <param name="IDProject">ID of parent project. Passes as parameter</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ID As Integer, ByVal IDProject As Integer, ByVal NewMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iIDProject = IDProject
        iNewMode = NewMode
        ' LoadForm and the file view setup run before iLoaded is set, so their value and
        ' count-change events are ignored.
        LoadForm()
        CtlFilesView1.InitFileView(IDProject, ID, ProjectUsers.IDUser, ProjectCore.ProjectWS)
        iLoaded = True

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' On a modal form, setting DialogResult already closes it; either way FormClosing does the
        ' saving.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' With OK, validation then save; a failure of either cancels the close. Any other result,
    ''' including None from btnFrom, deletes the row in new mode.
    ''' </summary>
    Private Sub addTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then

                SaveForm()

                ' A failed save keeps the dialog open, as a failed validation does.
                If iSaveFailed Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Raised only after a save that did not fail.
                ProjectCore.ProjectEventsHandler.Raise_OnTaskChange(iID)

            Else

                e.Cancel = True
                Exit Sub

            End If

        Else
            If iNewMode Then

                ProjectCore.ProjectTasks.Delete(iID)

            End If

        End If

        ' A comment that was added still triggers the email when the dialog is cancelled,
        ' unless the new row was deleted above.
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Or (CommentAdded And Not iNewMode) Then

            ' Runs after the save above, so the email reflects the stored values.
            ProjectCore.SendTaskInfoEmail(iID, Me, iIDPartner)

        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Fills the group list and project name, then copies the row's columns into the controls. If
    ''' no row matches, the controls keep their defaults, but the duration label and comments still
    ''' load.
    ''' </summary>
    Sub LoadForm()
        Dim cmd As New SqlCommand
        Dim odr As SqlDataReader

        ProjectCore.GetListTaskItemGroups(cboSkupina, "")

        lblProjectName.Text = ProjectCore.GetProjectName(iIDProject)

        Try

            'Načíst hlavní data
            cmd.CommandText = "SELECT * FROM PROJECT_Items WHERE ID=" & iID
            cmd.Connection = Database.Connection
            odr = cmd.ExecuteReader

            If odr.Read Then

                ' Appending "" turns a DBNull into an empty string, which Val reads as 0; the same
                ' pattern guards the other columns.
                iIDPartner = Val(odr("IDPartner") & "")
                txtNazev.Text = odr("TaskName") & ""

                ' The stored predecessor ID is preselected; an ID not found in the list falls back
                ' to the first entry.
                LoadPredecessors(Val(odr("IDPredecessor") & ""))

                nmHours.Value = Val(odr("Duration_Hours") & "")

                ' Shows "ANO" only when the column equals 1, otherwise "NE".
                lblDependOnThird.Text = IIf(Val(odr("DependentOnThirdParty") & "") = 1, "ANO", "NE")

                cboSkupina.Text = odr("TaskGroup") & ""

                chkStarted.Checked = IIf(Val(odr("TaskStarted") & "") = 1, True, False)
                ' These dates have no "" guard, so a NULL raises an exception handled below, and
                ' the fields after it stay unfilled.
                dtStarted.Value = odr("TaskStartedDate")

                chkFinished.Checked = IIf(Val(odr("TaskFinished") & "") = 1, True, False)
                dtFinished.Value = odr("TaskFinishedDate")

                txtPoznamky.Text = Trim(odr("Description") & "")

                ' Rows created from a template keep their name and group read-only.
                If Val(odr("IDTemplateItem") & "") > 0 Then
                    txtNazev.ReadOnly = True
                    cboSkupina.ReadOnly = True
                End If


                nmDaysToDeadLine.Value = Val(odr("Duration_Days") & "")

                tbPriority.Value = Val(odr("Priority") & "")

                ' Fills the resource combo and preselects the assigned user.
                ProjectCore.GetListResources(cboZdroje, Val(odr("IDUserAssigned") & ""))

                lblCreatedDate.Text = "Vytvořeno: " & odr("CreatedDate") & " (" & ProjectUsers.UserName(Val(odr("IDUserCreated") & "")) & ")"

                ' Any ChangedDate whose text contains "1900" is shown as having no change
                ' information.
                If Not Trim(odr("ChangedDate") & "").Contains("1900") Then
                    lblChangedDate.Text = "Změněno: " & odr("ChangedDate") & " (" & ProjectUsers.UserName(Val(odr("IDUserChanged") & "")) & ")"
                Else
                    lblChangedDate.Text = "Změněno: žádná informace"
                End If
            End If

            ' Called directly because the date handlers ignore events raised before iLoaded is
            ' set.
            ShowDuration()

            CtlTasksComment1.LoadForm(iIDProject, iID)

        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally

            ' Runs on every path, including after an exception.
            Database.Close(odr, cmd)

        End Try

    End Sub

    ''' <summary>
    ''' Saves all form fields to the database.
    ''' </summary>
    ''' <remarks></remarks>
    Sub SaveForm()
        ' One UPDATE rewrites all editable columns. The If/IIf fragments insert either an
        ' assignment with its trailing comma or a blank, so the column list stays valid in both
        ' modes. ChangedDate is taken from the server clock by GetDate().
        Dim cmd As New SqlCommand
        ' Reset first so that a failure from an earlier attempt does not keep the dialog open
        ' after a successful save.
        iSaveFailed = False

        Try

            cmd.CommandText = "UPDATE      PROJECT_Items SET " & _
                                        "            Duration_Days= " & nmDaysToDeadLine.Value & ", " & _
                                        "                   Duration_Hours=" & nmHours.Value & ", " & _
                                        "                   IDPredecessor=" & cboPredecessor.SelectedItem.DataValue & ", " & _
                                        "                  " & If(iNewMode, " IDTemplateItem=" & -1 & ", ", " ") & " " & _
                                        "                   TaskGroup= '" & Database.CorrectSQLString(cboSkupina.Text, 50) & "', " & _
                                        "                   TaskName='" & Database.CorrectSQLString(txtNazev.Text, 50) & "', " & _
                                        "                   Resources=@Resources, " & _
                                        "                   TaskStarted=" & IIf(chkStarted.Checked, 1, 0) & ", " & _
                                        "                   TaskStartedDate=" & Database.cSQLDat(dtStarted.Value) & ", " & _
                                        "                   TaskFinished=" & IIf(chkFinished.Checked, 1, 0) & ", " & _
                                        "                   TaskFinishedDate=" & Database.cSQLDat(dtFinished.Value) & ", " & _
                                        "                   Description='" & Database.CorrectSQLString(txtPoznamky.Text, 4000) & "', " & _
                                        "                   Priority=" & tbPriority.Value & ", " & _
                                        "                   " & IIf(iNewMode, "IDUserCreated=" & ProjectUsers.IDUser & ", ", " ") & " " & _
                                        "                   IDUserAssigned=" & cboZdroje.SelectedItem.DataValue & ", " & _
                                        "                   IDProject=" & iIDProject & ", " & _
                                        "                   IDUserChanged=" & ProjectUsers.IDUser & ", " & _
                                        "                   ChangedDate=GetDate() " & _
                                        "WHERE       ID=" & iID
            ' Resources stores the combo's display text, while IDUserAssigned stores its selected
            ' DataValue.
            cmd.Parameters.AddWithValue("@Resources", cboZdroje.Text)

            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()


        Catch ex As Exception

            ' A failure is shown and flagged, so the closing dialog stays open.
            iSaveFailed = True
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            Database.Close(cmd)

        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 for HasAttachement and HasComment from the current file list and comment grid
    ''' counts. It runs outside the OK path, so these flags persist even when the dialog is
    ''' cancelled.
    ''' </summary>
    Sub SaveFormOtherInfo()
        Dim cmd As New SqlCommand

        Try

            cmd.CommandText = "UPDATE      PROJECT_Items SET " & _
                                        "           HasAttachement= " & IIf(CtlFilesView1.lstFiles.Items.Count > 0, 1, 0) & ", " & _
                                        "                   HasComment=" & IIf(CtlTasksComment1.UltraGrid1.Rows.Count > 0, 1, 0) & " " & _
                                        "WHERE       ID=" & iID

            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()


        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            Database.Close(cmd)

        End Try
    End Sub

    ''' <summary>
    ''' Used for verboten input. Returns true if save is OK.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ValidateForm() As Boolean

        ' The name must be non-empty; a name of only spaces passes.
        If txtNazev.Text.Length = 0 Then

            MsgBox("Název je povinný", MsgBoxStyle.Exclamation)
            Return False

        End If

        Return True

    End Function

    Private Sub chkStarted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged

        If chkStarted.Checked Then
            ' Stamping Now only after load keeps the stored start date when the form opens.
            If iLoaded Then dtStarted.Value = Now
            dtStarted.Enabled = True

        Else
            dtStarted.Enabled = False

        End If

        If iLoaded Then OnChange()

    End Sub

    Private Sub chkFinished_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFinished.CheckedChanged

        If chkFinished.Checked Then
            If iLoaded Then dtFinished.Value = Now
            dtFinished.Enabled = True

            ' Finishing implies starting. Checking chkStarted here fires its handler, which stamps
            ' the start date with Now as well.
            If Not chkStarted.Checked Then
                If iLoaded Then chkStarted.Checked = True
            End If

        Else

            dtFinished.Enabled = False

        End If

        If iLoaded Then OnChange()

    End Sub


    Private Sub dtStarted_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStarted.ValueChanged
        ' Ignores changes made while LoadForm fills the controls.
        If Not iLoaded Then Exit Sub
        ShowDuration()
        If iLoaded Then OnChange()
    End Sub


    Private Sub dtCanceled_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not iLoaded Then Exit Sub
        ShowDuration()
    End Sub

    Private Sub dtFinished_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFinished.ValueChanged
        If Not iLoaded Then Exit Sub
        ShowDuration()
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' The three branches cover every combination, so a finished but not started task shows
    ''' "Nezahájeno".
    ''' </summary>
    Private Sub ShowDuration()
        If chkStarted.Checked And chkFinished.Checked Then
            ' DateDiff with Day counts calendar-date boundaries crossed, e.g. 3 March 23:00 to 4
            ' March 01:00 gives 1.
            lblDurationDays.Text = DateDiff(DateInterval.Day, CDate(dtStarted.Value), CDate(dtFinished.Value))

        ElseIf chkStarted.Checked And Not chkFinished.Checked Then
            lblDurationDays.Text = "Nedokončeno"

        ElseIf Not chkStarted.Checked Then
            lblDurationDays.Text = "Nezahájeno"

        End If
    End Sub

    ''' <summary>
    ''' Lists every item of the project, this task included, after a first entry with value -1. It
    ''' selects the entry whose DataValue equals SelectedID, or index 0 if none does.
    ''' </summary>
    Private Sub LoadPredecessors(ByVal SelectedID As Integer)
        Dim tSQL As String
        Dim odr As SqlDataReader
        Dim cmd As New SqlCommand()
        Dim iI As Integer = 0

        Try

            cboPredecessor.Items.Clear()

            cboPredecessor.Items.Add(-1, "<without predecessor>")

            tSQL = "SELECT TaskName, TaskIndex, ID FROM PROJECT_Items WHERE IDProject=" & iIDProject & " ORDER BY TaskIndex "

            cmd.CommandText = tSQL
            cmd.Connection = Database.Connection

            odr = cmd.ExecuteReader()
            While odr.Read()
                cboPredecessor.Items.Add(odr("ID"), odr("TaskName") & "")

            End While

            For iI = 0 To cboPredecessor.Items.Count - 1
                If cboPredecessor.Items.Item(iI).DataValue = SelectedID Then
                    cboPredecessor.SelectedIndex = iI
                    ' Leaving inside Try still runs the Finally block, so the reader is closed.
                    Exit Sub
                End If
            Next

            cboPredecessor.SelectedIndex = 0

        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally

            Database.Close(odr, cmd)

        End Try

    End Sub

    Private Sub tbPriority_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPriority.ValueChanged
        ' Shows the 0-based slider value as 1-based, e.g. 0 displays as 1.
        lblPriorityFlag.Text = (tbPriority.Value + 1)
        lblPriorityFlag.Appearance.ForeColor = GetPriorityColor(tbPriority.Value)
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Values 0 to 4 map to increasingly strong colours; any other value gets black.
    ''' </summary>
    Private Function GetPriorityColor(ByVal P As Integer) As System.Drawing.Color
        Select Case P
            Case 0
                Return Drawing.Color.DimGray
            Case 1
                Return Drawing.Color.SteelBlue
            Case 2
                Return Drawing.Color.Black
            Case 3
                Return Drawing.Color.Gold
            Case 4
                Return Drawing.Color.Crimson
            Case Else
                Return Drawing.Color.Black
        End Select

    End Function

    ''' <summary>
    ''' Only enables OK; nothing in this form disables it again.
    ''' </summary>
    Private Sub OnChange()
        btnOK.Enabled = True

    End Sub


    Private Sub nmDaysToDeadLine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmDaysToDeadLine.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub txtNazev_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNazev.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub cboPredecessor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPredecessor.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub cboSkupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSkupina.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub cboZdroje_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZdroje.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub txtPoznamky_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoznamky.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub nmHours_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmHours.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this does not check iLoaded.
    ''' </summary>
    Private Sub CtlTasksComment1_OnCommentAdded() Handles CtlTasksComment1.OnCommentAdded
        CommentAdded = True
        OnChange()
    End Sub

    ''' <summary>
    ''' Count changes after load update the flags in the database right away.
    ''' </summary>
    Private Sub CtlTasksComment1_OnCommentCountChanged(ByVal Count As Integer) Handles CtlTasksComment1.OnCommentCountChanged
        If Not iLoaded Then Exit Sub
        SaveFormOtherInfo()
    End Sub

    Private Sub CtlFilesView1_OnFileCountChange(ByVal Count As Integer) Handles CtlFilesView1.OnFileCountChange
        If Not iLoaded Then Exit Sub
        SaveFormOtherInfo()
    End Sub

    Private Sub CtlTasksComment1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlTasksComment1.Load

    End Sub


    ''' <summary>
    ''' After confirmation, the item is detached from its project by setting IDProject to -1,
    ''' committed at once.
    ''' </summary>
    Private Sub btnFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrom.Click

        If MsgBox("Opravdu vyjmout položku z projektu?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim cmd As New SqlCommand

        Try
            cmd.CommandText = "UPDATE PROJECT_Items SET IDProject=-1 WHERE ID=" & iID
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try

        ' None takes the non-OK branch of FormClosing: nothing is saved, a new-mode row is
        ' deleted, and the email is sent only when a comment was added to an existing task.
        Me.DialogResult = Windows.Forms.DialogResult.None
        Me.Close()

    End Sub
End Class
