Imports System.Data.SqlClient
Imports Core.NETCore

''' <summary>
''' Edits one PROJECT_Events row of the calendar (frmEvents): dates, group, name, description, partner,
''' priority, time use and the assigned user. The row exists before the dialog opens
''' (ProjectCore.ProjectEvents.Add takes the ID from NewID); a new event left without OK is deleted. OK
''' saves and raises OnEventChange, which makes the open calendars reload.
''' </summary>
Public Class frmAddEvent
    ''' <summary>
    ''' ID of the PROJECT_Events row that LoadForm reads and SaveForm updates; it is also the ID
    ''' passed to OnEventChange and, for a new event, to ProjectEvents.Delete.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' Written into the row's IDProject on every save, so saving an existing event also sets it to
    ''' this project.
    ''' </summary>
    Dim iIDProject As Integer = -1
    ''' <summary>
    ''' When True, LoadForm ignores the stored row and starts from Datum, and any close without OK
    ''' deletes the row.
    ''' </summary>
    Dim iNewMode As Boolean = False

    ''' <param name="Datum">Start of a new event (the day chosen in the calendar); the event lasts an hour.</param>
    Public Sub New(ByVal ID As Integer, ByVal IDProject As Integer, ByVal NewMode As Boolean, Optional ByVal Datum As Date = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        iID = ID
        iIDProject = IDProject
        iNewMode = NewMode
        ' An omitted Date parameter is Nothing, which is DateTime.MinValue, so a missing day falls
        ' back to the current moment.
        If Datum = Nothing Then Datum = Now
        LoadForm(Datum)

    End Sub

    Private Sub LoadForm(ByVal Datum As Date)
        ' Priority 0 to 4 is shown as 1 to 5, as in the task dialogs.
        cboPriorita.Items.Clear()
        For i As Integer = 0 To 4
            cboPriorita.Items.Add(i, CStr(i + 1))
        Next
        ' Time use codes 0 to 3 are kept as DataValue; a loaded value outside this range is
        ' clamped.
        cboVyuziti.Items.Clear()
        cboVyuziti.Items.Add(0, "Volno")
        cboVyuziti.Items.Add(1, "Předběžně")
        cboVyuziti.Items.Add(2, "Obsazeno")
        cboVyuziti.Items.Add(3, "Mimo kancelář")
        ProjectCore.GetListTaskGroups(cboSkupina, "")

        Dim mCommand As New SqlCommand()
        Dim mDataReader As SqlDataReader
        ' Defaults for a new event or an empty row: the signed-in user, priority 0 (shown as 1)
        ' and time use 2 (Obsazeno).
        Dim IDUser As Integer = ProjectUsers.IDUser
        Dim Priorita As Integer = 0
        Dim Vyuziti As Integer = 2
        Try
            mCommand.CommandText = "SELECT * FROM PROJECT_Events WHERE ID=@ID"
            mCommand.Parameters.AddWithValue("@ID", iID)
            mCommand.Connection = Database.Connection
            mDataReader = mCommand.ExecuteReader()
            ' A row is always read for a new event too, but its stored values are ignored. An
            ' edited event whose row is missing also starts from Datum.
            If mDataReader.Read AndAlso Not iNewMode Then
                ' A missing start falls back to Datum, and a missing finish to start plus one
                ' hour. For example, a start of 9:00 gives a finish of 10:00.
                dtStart.Value = IIf(IsDBNull(mDataReader("DateStart")), Datum, mDataReader("DateStart"))
                dtFinish.Value = IIf(IsDBNull(mDataReader("DateFinish")), CDate(dtStart.Value).AddHours(1), mDataReader("DateFinish"))
                txtNazev.Text = Trim(mDataReader("EventName") & "")
                txtPopis.Text = Trim(mDataReader("EventDesc") & "")
                txtPartner.Text = Trim(mDataReader("PartnerName") & "")
                cboSkupina.Text = Trim(mDataReader("GroupName") & "")
                ' Val of DBNull or empty text gives 0, so an unset priority shows as 1.
                Priorita = CInt(Val(mDataReader("Priority") & ""))
                Vyuziti = CInt(Val(mDataReader("TimeUsingType") & ""))
                ' Only a positive stored user replaces the signed-in default.
                If Val(mDataReader("IDUserAssigned") & "") > 0 Then IDUser = CInt(Val(mDataReader("IDUserAssigned") & ""))
            Else
                dtStart.Value = Datum
                dtFinish.Value = Datum.AddHours(1)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(mDataReader, mCommand)
        End Try
        ' Items were added in value order, so the index equals the code. A stored priority of 7
        ' becomes index 4 (shown as 5), and -1 becomes index 0.
        cboPriorita.SelectedIndex = Math.Max(0, Math.Min(4, Priorita))
        cboVyuziti.SelectedIndex = Math.Max(0, Math.Min(3, Vyuziti))
        ProjectCore.GetListResources(cboZdroje, IDUser)
    End Sub

    Private Sub SaveForm()
        Dim mCommand As New SqlCommand()
        Try
            mCommand.CommandText = "UPDATE PROJECT_Events SET DateStart=@DateStart, DateFinish=@DateFinish, GroupName=@GroupName, " & _
                                   "EventName=@EventName, EventDesc=@EventDesc, PartnerName=@PartnerName, Priority=@Priority, " & _
                                   "TimeUsingType=@TimeUsingType, IDUserAssigned=@IDUserAssigned, IDProject=@IDProject WHERE ID=@ID"
            ' FormClosing calls SaveForm only after ValidateForm, so both dates are set here.
            mCommand.Parameters.AddWithValue("@DateStart", CDate(dtStart.Value))
            mCommand.Parameters.AddWithValue("@DateFinish", CDate(dtFinish.Value))
            mCommand.Parameters.AddWithValue("@GroupName", Trim(cboSkupina.Text))
            mCommand.Parameters.AddWithValue("@EventName", Trim(txtNazev.Text))
            mCommand.Parameters.AddWithValue("@EventDesc", Trim(txtPopis.Text))
            mCommand.Parameters.AddWithValue("@PartnerName", Trim(txtPartner.Text))
            ' The codes added in LoadForm are saved, not the shown text: priority 0 to 4 and time
            ' use 0 to 3.
            mCommand.Parameters.AddWithValue("@Priority", CInt(cboPriorita.SelectedItem.DataValue))
            mCommand.Parameters.AddWithValue("@TimeUsingType", CInt(cboVyuziti.SelectedItem.DataValue))
            mCommand.Parameters.AddWithValue("@IDUserAssigned", CInt(cboZdroje.SelectedItem.DataValue))
            mCommand.Parameters.AddWithValue("@IDProject", iIDProject)
            mCommand.Parameters.AddWithValue("@ID", iID)
            mCommand.Connection = Database.Connection
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' Resetting to None tells FormClosing that the save failed, so the close is cancelled
            ' and the entered data stays in the dialog.
            DialogResult = DialogResult.None
        Finally
            Database.Close(mCommand)
        End Try
    End Sub

    Private Function ValidateForm() As Boolean
        If Trim(txtNazev.Text).Length = 0 Then
            MsgBox("Zadejte název události.", MsgBoxStyle.Information)
            txtNazev.Focus()
            Return False
        End If
        ' The date boxes can be empty, and then their Value is Nothing.
        If dtStart.Value Is Nothing OrElse dtFinish.Value Is Nothing Then
            MsgBox("Zadejte začátek a konec události.", MsgBoxStyle.Information)
            Return False
        End If
        ' A finish equal to the start passes; only a finish earlier than the start is refused.
        If CDate(dtFinish.Value) < CDate(dtStart.Value) Then
            MsgBox("Konec události nemůže být dříve než její začátek.", MsgBoxStyle.Information)
            dtFinish.Focus()
            Return False
        End If
        ' An event without a user would show in nobody's calendar.
        If cboZdroje.SelectedItem Is Nothing OrElse Val(cboZdroje.SelectedItem.DataValue & "") <= 0 Then
            MsgBox("Vyberte uživatele, kterému je událost přiřazena.", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checked here, before DialogResult is set: Mono closes a modal dialog as soon as DialogResult is
    ''' set, and a close cancelled in FormClosing would leave it as Cancel (new rows deleted).
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Not ValidateForm() Then Exit Sub
        DialogResult = DialogResult.OK
        ' A dialog shown modelessly does not close when DialogResult is set, so it is closed
        ' explicitly; FormClosing then saves.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub frmAddEvent_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saving and deleting both happen only here. Closing by OK, by Cancel or by the window's
        ' close box all pass through this handler.
        If DialogResult = DialogResult.OK Then
            ' Validated again before saving, so an invalid form is never written even when
            ' DialogResult is OK.
            If ValidateForm() Then
                SaveForm()
                ' SaveForm sets DialogResult to None on a database error. The close is then
                ' cancelled and no change is announced.
                If DialogResult <> DialogResult.OK Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' Raised only after a successful update, so the open calendars reload the saved
                ' data.
                ProjectCore.ProjectEventsHandler.Raise_OnEventChange(iID)
            Else
                e.Cancel = True
            End If
        Else
            If iNewMode Then
                ' A new event closed by anything but OK loses its pre-created row; an edited event
                ' is left unchanged.
                ProjectCore.ProjectEvents.Delete(iID)
            End If
        End If
    End Sub

End Class
