' Edits one PROJECT_Items row, chosen by the ID given to the constructor, and optionally one
' PROJECT_Items_Recurrence row whose started and finished state replaces the item's own. The
' constructor fills the controls through LoadForm and only then sets iLoaded, so the many change
' handlers enable OK and recompute duration or price only for edits made after loading.
' FormClosing does the work of the buttons: an OK close validates and saves with SaveForm, while
' any other close in new mode deletes the row at ID. Changes in the comment and file counts write
' the HasComment and HasAttachement flags at once, whatever the dialog's result.
Imports Core.NETCore

Public Class addFreeItem

    ''' <summary>
    ''' False while the constructor runs LoadForm, so the values being loaded do not count as edits.
    ''' A later LoadForm from btnRecur_Click runs with this already True, so each checkbox handler
    ''' fires there, and the database value assigned right after each checkbox overwrites the Now
    ''' default the handler wrote.
    ''' </summary>
    Private iLoaded As Boolean = False
    ''' <summary>
    ''' Key of the PROJECT_Items row. Every query here uses it, and it is also passed to the file,
    ''' comment and move controls.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Above zero when a recurrence row is being edited, otherwise -1. btnRecur_Click can change it
    ''' after the dialog has opened.
    ''' </summary>
    Private iIDRecurrency As Integer = -1
    ''' <summary>
    ''' While True, any close that is not OK deletes the row at iID. It is cleared once the item has
    ''' been saved for recurrence or moved to a project, so that row survives a cancel.
    ''' </summary>
    Private iNewMode As Boolean = False
    ''' <summary>
    ''' Set by the comment control's event. FormClosing then sends the task mail even when the
    ''' dialog is cancelled.
    ''' </summary>
    Private CommentAdded As Boolean = False
    ''' <summary>
    ''' Set only in SaveForm's Catch and read by FormClosing right after the save.
    ''' </summary>
    Private iSaveFailed As Boolean = False

    ''' <summary>
    ''' The order matters. LoadForm runs before iLoaded is set, so loaded values leave OK untouched.
    ''' The new-mode defaults are set after it, so they replace whatever was loaded, and their
    ''' ValueChanged handlers do enable OK.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal IDRecurrency As Integer, ByVal NewMode As Boolean)
        InitializeComponent()

        iID = ID
        iIDRecurrency = IDRecurrency
        iNewMode = NewMode

        LoadForm()

        CtlFilesView1.InitFileView(-1, ID, ProjectUsers.IDUser, ProjectCore.ProjectWS)

        iLoaded = True

        If iNewMode Then
            dtBeginTask.Value = Now
            nmDaysToDeadLine.Value = 1
        End If

    End Sub

    ''' <summary>
    ''' On a modal form, setting DialogResult already closes it (standard WinForms behaviour). The
    ''' explicit Close covers the modeless case. Either way the save happens in FormClosing, not
    ''' here.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Decides the outcome of every close. OK means validate, save and notify. Anything else,
    ''' including the window's close box and btnToProject, deletes a new item's row.
    ''' </summary>
    Private Sub addTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' A failed check cancels the close and the dialog stays open. SaveForm reports its own
            ' errors in a message box, and a failed save keeps the dialog open too.
            If ValidateForm() Then
                SaveForm()
                If iSaveFailed Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' Other listeners hear about the change only after the save went through.
                ProjectCore.ProjectEventsHandler.Raise_OnTaskChange(iID)
            Else
                e.Cancel = True
                Exit Sub
            End If
        Else
            ' In new mode the row already exists while the dialog is open, which is why a cancel
            ' has to delete it.
            If iNewMode Then
                ProjectCore.ProjectTasks.Delete(iID)
            End If
        End If

        ' A comment added while the dialog was open sends the mail even when the dialog is cancelled, unless
        ' the new row was deleted above. The call reads cboPartner.SelectedItem, so a partner must
        ' be selected.
        If Me.DialogResult = DialogResult.OK Or (CommentAdded = True And Not iNewMode) Then
            ' The partner's DataValue is converted with CInt before being passed to the mail
            ' routine.
            ProjectCore.SendTaskInfoEmail(iID, Me, CInt(cboPartner.SelectedItem.DataValue))
        End If
    End Sub

    ''' <summary>
    ''' Reads the item row with SELECT * and copies each column into its control. If the row is
    ''' missing, the controls keep their current values. Then it lets the recurrence row override
    ''' the started and finished fields, loads comments, and refreshes the duration label and
    ''' enabled states. Any exception is shown in a message box, and the form stays open with
    ''' whatever was filled so far.
    ''' </summary>
    Public Sub LoadForm()

        ' DoEvents lets the wait cursor repaint before the queries block the UI thread.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim Cmd As New SqlClient.SqlCommand()
        Dim Read As SqlClient.SqlDataReader

        'Skupiny
        ProjectCore.GetListTaskItemGroups(cboSkupina, "")

        Try
            Cmd.CommandText = "SELECT * FROM PROJECT_Items WHERE ID=" & iID
            Cmd.Connection = Database.Connection
            Read = Cmd.ExecuteReader

            If Read.Read Then
                ' Concatenating with "" turns a DBNull into an empty string. Val(... & "")
                ' elsewhere uses the same trick, so null numeric columns become 0.
                txtNazev.Text = Read("TaskName") & ""

                'Vychozi misto +
                If Read("PlanedDate_Start") IsNot System.DBNull.Value Then

                    dtBeginTask.Value = Read("PlanedDate_Start")
                    ' Whole calendar days between planned start and finish. For example, a start
                    ' on the 3rd and a finish on the 5th give 2. SaveForm rebuilds the finish date
                    ' as start plus this value, so the two stay consistent.
                    nmDaysToDeadLine.Value = DateDiff(DateInterval.Day, Read("PlanedDate_Start"), Read("PlanedDate_Finish"))
                    ' Planned hours are loaded only when a start date exists. Otherwise the
                    ' control keeps its default.
                    nmPlanedHours.Value = Val(Read("PlanedHours") & "")
                End If


                'Typ
                ProjectCore.GetListTaskTypes(cboTyp, Val(Read("IDType") & ""))

                'Zavislost na treti strane
                chkDependOnThird.Checked = IIf(Val(Read("DependentOnThirdParty") & "") = 1, True, False)

                ' The group list was filled at the start of LoadForm, so this text can match one
                ' of its entries.
                cboSkupina.Text = Read("TaskGroup") & ""

                'Spusteno/nespusteno
                chkStarted.Checked = IIf(Val(Read("TaskStarted") & "") = 1, True, False)
                ' Must follow the checkbox line. Checking chkStarted after load sets the date to
                ' Now, and this assignment restores the stored date.
                dtStarted.Value = Read("TaskStartedDate")

                'Dokonceno/nedokonceno
                chkFinished.Checked = IIf(Val(Read("TaskFinished") & "") = 1, True, False)
                dtFinished.Value = Read("TaskFinishedDate")

                txtPoznamky.Text = Trim(Read("Description") & "")

                cboPartner.Text = Trim(Read("PartnerName") & "")

                ' The partner list is refilled with the stored ID and name, after the combo's text
                ' has been set from the row.
                Partners.GetListPartners(cboPartner, Val(Read("IDPartner") & ""), Trim(Read("PartnerName") & ""))

                'Zdroj
                If iNewMode = False Then
                    ProjectCore.GetListResources(cboZdroje, Val(Read("IDUserAssigned") & ""))
                Else
                    ProjectCore.GetListResources(cboZdroje, ProjectUsers.IDUser)
                End If

                tbPriority.Value = Val(Read("Priority") & "")

                ' Shows the creation date together with the name of the creating user.
                lblCreatedDate.Text = "Vytvořeno: " & Read("CreatedDate") & " (" & ProjectUsers.UserName(Val(Read("IDUserCreated") & "")) & ")"

                ' A ChangedDate whose text contains "1900" gets the fixed no-information label
                ' instead of a date and user.
                If (Trim(Read("ChangedDate") & "")).Contains("1900") = False Then
                    lblChangedDate.Text = "Změněno: " & Read("ChangedDate") & " (" & ProjectUsers.UserName(Val(Read("IDUserChanged") & "")) & ")"
                Else
                    lblChangedDate.Text = "Změněno: žádná informace"
                End If

                ' The event date is loaded only when ViewInEvents is 1. Otherwise the editor is
                ' cleared to Nothing.
                If Val(Read("ViewInEvents") & "") = 1 Then
                    chkViewInEvents.Checked = True
                    dtEventsShow.Value = Read("EventDate")
                Else
                    chkViewInEvents.Checked = False
                    dtEventsShow.Value = Nothing
                End If

                If Val(Read("IsCharged") & "") = 1 Then
                    chkPlaceno.Checked = True
                Else
                    chkPlaceno.Checked = False
                End If

                ' Charge amounts go through Database.cSysnum before being assigned to the numeric
                ' editors.
                nmHodinovaSazba.Value = Database.cSysnum(Read("ChargePerHour") & "")
                nmCena.Value = Database.cSysnum(Read("ChargeTotal") & "")
                chkOdsouhlaseno.Checked = IIf(Val(Read("ChargeConfirmed") & "") = 1, True, False)
                dtOdsouhlaseno.Value = Read("ChargeConfirmedDate")
                chkFakturovano.Checked = IIf(Val(Read("ChargeFinished") & "") = 1, True, False)
                dtFakturace.Value = Read("ChargeFinishedDate")

            End If

            ' The reader must be closed before Cmd runs another ExecuteReader on the same
            ' connection. SqlClient normally allows only one open reader per connection.
            Read.Close()

            ' A recurrence row replaces the started and finished flags and dates that were just
            ' read from the item row.
            If iIDRecurrency > 0 Then
                Cmd.CommandText = "SELECT * FROM PROJECT_Items_Recurrence WHERE ID=" & iIDRecurrency
                Cmd.Connection = Database.Connection
                Read = Cmd.ExecuteReader

                If Read.Read Then

                    'Spusteno/nespusteno
                    chkStarted.Checked = IIf(Val(Read("TaskStarted") & "") = 1, True, False)
                    dtStarted.Value = Read("TaskStartedDate")

                    'Dokonceno/nedokonceno
                    chkFinished.Checked = IIf(Val(Read("TaskFinished") & "") = 1, True, False)
                    dtFinished.Value = Read("TaskFinishedDate")

                End If

                ' Closed here as well, so the Finally block's Database.Close gets an
                ' already-closed reader on this path.
                Read.Close()

                lblRecurrenceInfo.Visible = True
                ' Example: recurrence rows 10, 11 and 12 with the current one 11 give "2 z 3".
                lblRecurrenceInfo.Text = "Platí pouze pro toto opakování (" & RecurrenceIndexOfCurrent() & " z " & RecurrenceCount() & ")"

            Else
                lblRecurrenceInfo.Visible = False
                lblRecurrenceInfo.Text = ""
            End If

            ' Comments load after the item fields, so comment events during loading still find
            ' iLoaded False.
            CtlTasksComment1.LoadForm(-1, iID)

            ShowDuration()

            ' Runs last so the enabled states follow the final checkbox values.
            SetButtonLayout()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Read, Cmd)
            Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' One UPDATE writes every field from the controls. IDPredecessor, IDTemplateItem and IDProject
    ''' are set to -1 on each save, and IDUserCreated is written only in new mode. A missing
    ''' SelectedItem on cboZdroje, cboPartner or cboTyp throws inside the Try, which marks the save
    ''' as failed.
    ''' </summary>
    Public Sub SaveForm()
        Dim Cmd As New SqlClient.SqlCommand()
        ' Reset first so that an earlier failure does not keep the dialog open after a good save.
        iSaveFailed = False

        Try
            ' The planned finish is the begin date plus nmDaysToDeadLine days. For example, a
            ' begin on the 10th with 3 days stores the 13th, and LoadForm turns that back into 3.
            ' nmPlanedHours fills both Duration_Hours and PlanedHours.
            Cmd.CommandText = "UPDATE      PROJECT_Items SET " & _
                   "             Duration_Days= " & nmDaysToDeadLine.Value & ", " & _
                   "                   Duration_Hours=" & nmPlanedHours.Value & ", " & _
                   "                   PlanedDate_Start=" & Database.cSQLDat(dtBeginTask.Value) & ", " & _
                   "                   PlanedDate_Finish=" & Database.cSQLDat(CDate(dtBeginTask.Value).AddDays(nmDaysToDeadLine.Value)) & ", " & _
                   "                   PlanedHours=" & nmPlanedHours.Value & ", " & _
                   "                   IDPredecessor=" & -1 & ", " & _
                   "                   IDTemplateItem=" & -1 & ", " & _
                   "                   DependentOnThirdParty=" & IIf(chkDependOnThird.Checked, 1, 0) & " , " & _
                   "                   TaskGroup= '" & Database.CorrectSQLString(cboSkupina.Text, 50) & "', " & _
                   "                   TaskName='" & Database.CorrectSQLString(txtNazev.Text, 50) & "', " & _
                   "                   Resources=@Resources, " & _
                   "                   TaskStarted=" & IIf(chkStarted.Checked, 1, 0) & ", " & _
                   "                   TaskStartedDate=" & Database.cSQLDat(dtStarted.Value) & ", " & _
                   "                   TaskFinished=" & IIf(chkFinished.Checked, 1, 0) & ", " & _
                   "                   TaskFinishedDate=" & Database.cSQLDat(dtFinished.Value) & ", " & _
                   "                   Description='" & Database.CorrectSQLString(txtPoznamky.Text, 4000) & "', " & _
                   "                   PartnerName='" & Database.CorrectSQLString(cboPartner.Text, 150) & "', " & _
                   "                   Priority=" & tbPriority.Value & ", " & _
                   "                   " & IIf(iNewMode, "IDUserCreated=" & ProjectUsers.IDUser & ", ", " ") & " " & _
                   "                   IDUserAssigned=" & cboZdroje.SelectedItem.DataValue & ", " & _
                   "                   IDProject=-1,  " & _
                   "                   IDUserChanged=" & ProjectUsers.IDUser & ", " & _
                   "                   IDPartner=" & cboPartner.SelectedItem.DataValue & ", " & _
                   "					IDType=" & cboTyp.SelectedItem.DataValue & ", " & _
                   "                   ChangedDate=GetDate() , " & _
                   "                   ViewInEvents=" & IIf(chkViewInEvents.Checked, 1, 0) & ", " & _
                   "                   EventDate=" & Database.cSQLDat(dtEventsShow.Value) & ", " & _
                   "                   IsCharged=" & IIf(chkPlaceno.Checked, 1, 0) & ", " & _
                   "                   ChargePerHour=" & Database.cSQLnum(nmHodinovaSazba.Value) & ", " & _
                   "                   ChargeTotal=" & Database.cSQLnum(nmCena.Value) & ", " & _
                   "                   ChargeConfirmed=" & IIf(chkOdsouhlaseno.Checked, 1, 0) & ", " & _
                   "                   ChargeConfirmedDate=" & Database.cSQLDat(dtOdsouhlaseno.Value) & ", " & _
                   "                   ChargeFinished=" & IIf(chkFakturovano.Checked, 1, 0) & ", " & _
                   "                   ChargeFinishedDate=" & Database.cSQLDat(dtFakturace.Value) & " " & _
                   "WHERE       ID=" & iID
            ' Resources holds the assignee combo's display text, sent as a parameter, while
            ' IDUserAssigned holds the same combo's DataValue.
            Cmd.Parameters.AddWithValue("@Resources", cboZdroje.Text)
            Cmd.Connection = Database.Connection
            Cmd.ExecuteNonQuery()

            ' The started and finished values are written to both the item row above and the
            ' recurrence row. The two UPDATEs run separately, so a failure in the second leaves
            ' the first one's changes in place.
            If iIDRecurrency > 0 Then
                Cmd.CommandText = "UPDATE      PROJECT_Items_Recurrence SET " & _
                                   "             TaskStarted=" & IIf(chkStarted.Checked, 1, 0) & ", " & _
                                   "                   TaskStartedDate=" & Database.cSQLDat(dtStarted.Value) & ", " & _
                                   "                   TaskFinished=" & IIf(chkFinished.Checked, 1, 0) & ", " & _
                                   "                   TaskFinishedDate=" & Database.cSQLDat(dtFinished.Value) & " " & _
                                   "WHERE       ID=" & iIDRecurrency
                Cmd.Connection = Database.Connection
                Cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' FormClosing reads this flag straight after SaveForm and cancels the close.
            iSaveFailed = True
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Stores only whether any attachments and any comments exist, taken from the two child
    ''' controls' current counts. A failure shows a message and nothing else.
    ''' </summary>
    Public Sub SaveFormOtherInfo()
        Dim Cmd As New SqlClient.SqlCommand()

        Try
            Cmd.CommandText = "UPDATE      PROJECT_Items SET " & _
                   "            HasAttachement= " & IIf(CtlFilesView1.lstFiles.Items.Count > 0, 1, 0) & ", " & _
                   "                   HasComment=" & IIf(CtlTasksComment1.UltraGrid1.Rows.Count > 0, 1, 0) & " " & _
                   "WHERE       ID=" & iID

            Cmd.Connection = Database.Connection
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Sub

    ''' <summary>
    ''' The only rule checked is a non-empty name. A name made of spaces passes.
    ''' </summary>
    Public Function ValidateForm() As Boolean
        If txtNazev.Text.Length = 0 Then
            MsgBox("Název je povinný", MsgBoxStyle.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checking resets the start date to Now, but only after loading. Unchecking just disables the
    ''' editor, and SaveForm still writes its value.
    ''' </summary>
    Private Sub chkStarted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged
        If chkStarted.Checked Then
            If iLoaded Then dtStarted.Value = Now
            dtStarted.Enabled = True
        Else
            dtStarted.Enabled = False
        End If
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Finishing implies starting. After load, checking finished also checks started, and that
    ''' handler sets the start date to Now as well.
    ''' </summary>
    Private Sub chkFinished_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFinished.CheckedChanged
        If chkFinished.Checked Then
            If iLoaded Then dtFinished.Value = Now
            dtFinished.Enabled = True
            If Not chkStarted.Checked Then
                If iLoaded Then chkStarted.Checked = True
            End If
        Else
            dtFinished.Enabled = False
        End If
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Skipped during loading, so ShowDuration runs once at the end of LoadForm instead.
    ''' </summary>
    Private Sub dtStarted_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStarted.ValueChanged
        If iLoaded = False Then Exit Sub

        ShowDuration()
        If iLoaded Then OnChange()
    End Sub

    Private Sub dtCanceled_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iLoaded = False Then Exit Sub

        ShowDuration()
    End Sub

    Private Sub dtFinished_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFinished.ValueChanged
        If iLoaded = False Then Exit Sub

        ShowDuration()
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Days from started to finished when both are checked. For example, started on the 1st and
    ''' finished on the 4th shows 3. Finished without started falls into the last branch, the
    ''' not-started text.
    ''' </summary>
    Private Sub ShowDuration()
        If chkStarted.Checked And chkFinished.Checked Then
            lblDurationDays.Text = DateDiff(DateInterval.Day, CDate(dtStarted.Value), CDate(dtFinished.Value))
        ElseIf chkStarted.Checked And chkFinished.Checked = False Then
            lblDurationDays.Text = "Nedokončeno"
        ElseIf chkStarted.Checked = False Then
            lblDurationDays.Text = "Nezahájeno"
        End If
    End Sub

    Private Sub chkRecurrency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' With a recurrence, the begin date is locked and the started and finished editors are tinted
    ''' (255,255,192), because they belong to the recurrence row. The price panel and the
    ''' confirmation and invoice date editors follow their checkboxes.
    ''' </summary>
    Private Sub SetButtonLayout()
        If iIDRecurrency > 0 Then
            dtBeginTask.Enabled = False
            dtStarted.Appearance.BackColor = Color.FromArgb(255, 255, 192)
            dtFinished.Appearance.BackColor = Color.FromArgb(255, 255, 192)
        Else
            dtBeginTask.Enabled = True
            dtStarted.Appearance.BackColor = Color.White
            dtFinished.Appearance.BackColor = Color.White
        End If

        If chkPlaceno.Checked Then
            pnCenoveNastaveni.Enabled = True
        Else
            pnCenoveNastaveni.Enabled = False
        End If
        dtOdsouhlaseno.Enabled = chkOdsouhlaseno.Checked
        dtFakturace.Enabled = chkFakturovano.Checked
    End Sub

    ''' <summary>
    ''' Recurrence rows refer to the item's ID, so a new item is saved first when the user agrees.
    ''' Declining leaves everything unchanged.
    ''' </summary>
    Private Sub btnRecur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecur.Click
        Dim frmRec As frmRecurrency

        If iNewMode = True Then
            If MsgBox("Položka není uložena. Pro nastavení opakování je potřeba položku nejdříve uložit. Uložit položku nyní?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveForm()
                iNewMode = False
            Else
                Exit Sub
            End If
        End If

        ' The recurrence dialog receives the item key and the current begin date.
        frmRec = New frmRecurrency(iID, CDate(dtBeginTask.Value))
        If frmRec.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' After the recurrence dialog, the lowest recurrence ID becomes the current one, or -1
            ' if none exist. LoadForm then reloads the form against it.
            If RecurrenceCreated() Then
                iIDRecurrency = RecurrenceFirstID()
            Else
                iIDRecurrency = -1
            End If

            LoadForm()

            ' The reload counts as an edit, so OK is enabled.
            If iLoaded Then OnChange()
        End If
    End Sub

    ''' <summary>
    ''' Min(ID) returns NULL when there are no rows. NULL becomes "" and then Val 0, which is mapped
    ''' to -1. On an exception the function returns its default of 0.
    ''' </summary>
    Private Function RecurrenceFirstID() As Integer
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Cmd.CommandText = "SELECT Min(ID) as ID FROM PROJECT_Items_Recurrence WHERE IDProjectItem=" & iID
            Cmd.Connection = Database.Connection
            RecurrenceFirstID = Val(Cmd.ExecuteScalar() & "")
            If RecurrenceFirstID = 0 Then RecurrenceFirstID = -1
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Function

    ''' <summary>
    ''' Returns its default False if the query throws.
    ''' </summary>
    Private Function RecurrenceCreated() As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=" & iID
            Cmd.Connection = Database.Connection
            RecurrenceCreated = IIf(Val(Cmd.ExecuteScalar() & "") > 0, True, False)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 when the item has no recurrence rows or when the query throws.
    ''' </summary>
    Private Function RecurrenceCount() As Integer
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Cmd.CommandText = "SELECT Count(ID) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=" & iID
            Cmd.Connection = Database.Connection
            RecurrenceCount = Val(Cmd.ExecuteScalar() & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Function

    ''' <summary>
    ''' The position depends only on ID order among the item's recurrence rows, not on any date.
    ''' </summary>
    Private Function RecurrenceIndexOfCurrent() As Integer
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Cmd.CommandText = "SELECT Count(ID) as ID FROM PROJECT_Items_Recurrence WHERE IDProjectItem=" & iID & " AND ID<" & iIDRecurrency
            Cmd.Connection = Database.Connection
            RecurrenceIndexOfCurrent = Val(Cmd.ExecuteScalar() & "") + 1
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(Cmd)
        End Try
    End Function

    ''' <summary>
    ''' The trackbar value is 0-based, and the label shows it plus one. For example, a value of 3
    ''' displays 4 in Gold.
    ''' </summary>
    Private Sub tbPriority_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPriority.ValueChanged
        lblPriorityFlag.Text = tbPriority.Value + 1
        lblPriorityFlag.Appearance.ForeColor = GetPriorityColor(tbPriority.Value)
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Values outside 0 to 4 fall back to Black, the same colour as 2.
    ''' </summary>
    Private Function GetPriorityColor(ByVal P As Integer) As Color
        Select Case P
            Case 0
                Return Color.DimGray
            Case 1
                Return Color.SteelBlue
            Case 2
                Return Color.Black
            Case 3
                Return Color.Gold
            Case 4
                Return Color.Crimson
            Case Else
                Return Color.Black
        End Select
    End Function

    Private Sub dtBeginTask_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBeginTask.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub txtNazev_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNazev.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub cboSkupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSkupina.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Only the button keyed "Get" does anything. The selected partner ID is saved before the
    ''' partner dialog opens and passed when the list is refilled afterwards.
    ''' </summary>
    Private Sub cboPartner_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles cboPartner.EditorButtonClick
        Dim Tag As String = e.Button.Key
        If Tag = "Get" Then
            Dim ID As Integer = cboPartner.SelectedItem.DataValue
            Dim frmPart As New frmPartners
            frmPart.ShowDialog()
            Partners.GetListPartners(cboPartner, ID, "")
        End If
    End Sub

    Private Sub cboPartner_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPartner.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub nmDaysToDeadLine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmDaysToDeadLine.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub chkDependOnThird_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDependOnThird.CheckedChanged
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' After load, a change in hours recomputes the price through PrepocetCeny.
    ''' </summary>
    Private Sub nmPlanedHours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPlanedHours.ValueChanged
        If iLoaded Then OnChange()

        If iLoaded = False Then Exit Sub

        PrepocetCeny()

    End Sub

    Private Sub cboZdroje_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZdroje.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub txtPoznamky_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoznamky.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub nmHours_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Every edit handler routes through here. This only enables OK; saving still happens in
    ''' FormClosing.
    ''' </summary>
    Private Sub OnChange()
        btnOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Also enables OK, and makes FormClosing send the mail even if the dialog is cancelled.
    ''' </summary>
    Private Sub CtlTasksComment1_OnCommentAdded() Handles CtlTasksComment1.OnCommentAdded
        CommentAdded = True
        OnChange()
    End Sub

    ''' <summary>
    ''' Written straight to the database even if the dialog is later cancelled. Skipped while
    ''' loading.
    ''' </summary>
    Private Sub CtlTasksComment1_OnCommentCountChanged(ByVal Count As Integer) Handles CtlTasksComment1.OnCommentCountChanged
        If iLoaded = False Then Exit Sub
        SaveFormOtherInfo()
    End Sub

    ''' <summary>
    ''' Same immediate write for attachment count changes.
    ''' </summary>
    Private Sub CtlFilesView1_OnFileCountChange(ByVal Count As Integer) Handles CtlFilesView1.OnFileCountChange
        If iLoaded = False Then Exit Sub
        SaveFormOtherInfo()
    End Sub

    ''' <summary>
    ''' Checking after load resets the event date to Now. Unchecking disables the editor but keeps
    ''' its value for SaveForm.
    ''' </summary>
    Private Sub chkViewInEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewInEvents.CheckedChanged
        If iLoaded Then OnChange()

        If chkViewInEvents.Checked Then
            dtEventsShow.Enabled = True
            If iLoaded Then
                dtEventsShow.Value = Now
            End If
        Else
            dtEventsShow.Enabled = False
        End If
    End Sub

    Private Sub dtEventsShow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEventsShow.ValueChanged
        If iLoaded Then OnChange()
    End Sub


    Private Sub CtlTasksComment1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlTasksComment1.Load

    End Sub

    Private Sub btnToProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToProject.Click
        ' Closing here does not set DialogResult, so FormClosing runs its non-OK branch. A new item
        ' now belongs to the project, so iNewMode is cleared and that branch keeps its row.
        Dim addMove As New frmMoveFreeTaskToProject(iID)
        If addMove.ShowDialog = Windows.Forms.DialogResult.OK Then
            iNewMode = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A rate change recomputes the total in the same way as an hours change.
    ''' </summary>
    Private Sub nmHodinovaSazba_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmHodinovaSazba.ValueChanged
        If iLoaded Then OnChange()

        If iLoaded = False Then Exit Sub

        PrepocetCeny()
    End Sub

    ''' <summary>
    ''' SetButtonLayout runs even during loading, so the price panel follows the loaded value.
    ''' </summary>
    Private Sub chkPlaceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPlaceno.CheckedChanged
        If iLoaded Then OnChange()
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Overwrites any total typed by hand. For example, 2.5 hours at a rate of 400 gives 1000. The
    ''' assignment raises nmCena_ValueChanged, which enables OK.
    ''' </summary>
    Private Sub PrepocetCeny()
        nmCena.Value = nmPlanedHours.Value * nmHodinovaSazba.Value
    End Sub

    Private Sub nmCena_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmCena.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    ''' <summary>
    ''' Toggles the confirmation date editor through SetButtonLayout.
    ''' </summary>
    Private Sub chkOdsouhlaseno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOdsouhlaseno.CheckedChanged
        If iLoaded Then OnChange()
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Toggles the invoice date editor through SetButtonLayout.
    ''' </summary>
    Private Sub chkFakturovano_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFakturovano.CheckedChanged
        If iLoaded Then OnChange()
        SetButtonLayout()
    End Sub


    Private Sub UltraDateTimeEditor1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtOdsouhlaseno.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub dtFakturace_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFakturace.ValueChanged
        If iLoaded Then OnChange()
    End Sub

    Private Sub cboTyp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTyp.ValueChanged
        If iLoaded Then OnChange()
    End Sub
End Class
