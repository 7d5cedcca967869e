''' <summary>
''' Lets the user choose who receives an information email about one task, and then sends that
''' email. The constructor first reads any recipient list saved for the task. If one exists, it
''' drives the initial check marks and the restore button is enabled; otherwise the caller's Users
''' collection is used. LoadForm fills the list from the resources table, and pressing OK goes
''' through FormClosing. FormClosing rejects an empty selection, can save the checked users as the
''' task's list, then builds the message from the task row and its comments and mails it to each
''' checked user. All user collections are keyed by the user ID as a string, which matches the list
''' item keys.
''' </summary>
Public Class frmConfirmEmailInfo
    ''' <summary>
    ''' The collection passed by the caller, kept so btnOrigRecipients can restore it after a saved
    ''' list has been used.
    ''' </summary>
    Private iOrigUsers As Collection
    ''' <summary>
    ''' The collection LoadForm consults for initial check marks, either the saved list or
    ''' iOrigUsers; it is tested with Contains on the ID string, so its keys must be ID strings.
    ''' </summary>
    Private iPreSelectedUsers As Collection
    ''' <summary>
    ''' Created at declaration because the constructor calls LoadRecipients, which adds to it,
    ''' before anything else could create it.
    ''' </summary>
    Private iSavedSelectedUsers As Collection = New Collection
    Private iIDTask As Integer = -1
    Private iIDPartner As Integer = -1


    Public Sub New(ByVal IDTask As Integer, ByVal Users As Collection, ByVal IDPartner As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iIDTask = IDTask
        Me.iIDPartner = IDPartner
        ' iIDTask must already be set here, because LoadRecipients filters the saved recipients by
        ' it.
        iOrigUsers = Users
        LoadRecipients()
        ' iPreSelectedUsers has to be chosen before LoadForm runs, since LoadForm reads it for
        ' every row.
        If iSavedSelectedUsers.Count > 0 Then
            iPreSelectedUsers = iSavedSelectedUsers
            Me.btnOrigRecipients.Enabled = True
        Else
            iPreSelectedUsers = Users
            Me.btnOrigRecipients.Enabled = False
        End If
        LoadForm()
    End Sub

    Private Sub LoadForm()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            ' Items and groups are cleared so that reloading from btnOrigRecipients does not
            ' duplicate rows or groups.
            Me.lstUsers.Items.Clear()
            Me.lstUsers.Groups.Clear()
            Me.lstUsers.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
            ' The check states set below happen inside this update, and
            ' lstUsers_ItemCheckStateChanged ignores changes while the list is updating, so
            ' loading does not enable the restore button; EndUpdate sits in Finally so the list is
            ' released even on error.
            Me.lstUsers.BeginUpdate()

            Me.lstUsers.Groups.Add("Partner", "Pověřené osoby partnera")
            Me.lstUsers.Groups.Add("My", "Spolupracovníci")


            ' Returns resources with no partner (IDPartner null or -1) plus those belonging to
            ' iIDPartner, sorted by Info and then Name; with iIDPartner left at -1 only the
            ' unassigned resources appear.
            cmd.CommandText = "SELECT             PROJECT_Resources.ID ,                           " & _
            "PROJECT_Resources.Name ,                           " & _
            "PROJECT_Resources.Info,                           " & _
            "PROJECT_Resources.Email, 							" & _
            "PROJECT_Resources.IDPartner" & _
            " FROM                 PROJECT_Resources  WHERE				" & _
            "isnull(IDPartner,-1)= -1 OR isnull(IDPartner,-1)=@IDPartner" & _
            " order by              Info, Name "
            cmd.Parameters.AddWithValue("@IDPartner", iIDPartner)
            cmd.Connection = Core.NETCore.Database.Connection
            dr = cmd.ExecuteReader
            While dr.Read
                Dim FldInfo As String
                ' The item key is the resource ID as text; SendTaskInfoEmail and SaveRecipients
                ' convert it back to an integer.
                Dim item As New Infragistics.Win.UltraWinListView.UltraListViewItem(CStr(dr("ID")))
                item.Value = dr("Name")
                Me.lstUsers.Items.Add(item)
                ' Concatenating with an empty string turns a DBNull email into an empty string
                ' instead of failing.
                item.SubItems("email").Value = dr("Email") & ""

                FldInfo = Trim(dr("Info") & "")
                If FldInfo = "" Then
                    FldInfo = "<nezařazeno>"
                End If

                ' A null IDPartner becomes "" and Val("") is 0, so only a positive partner ID puts
                ' the row in the partner group; for example IDPartner 7 goes to "Partner" and null
                ' goes to "My".
                If Val(dr("IDPartner") & "") > 0 Then
                    item.Group = Me.lstUsers.Groups("Partner")
                Else
                    item.Group = Me.lstUsers.Groups("My")
                End If

                ' Preselected users and partner users are checked only when SendInfoEmail returns
                ' True for their ID, and every other row starts unchecked; a preselected colleague
                ' for whom SendInfoEmail is False therefore stays unchecked.
                If iPreSelectedUsers.Contains(CStr(dr("ID"))) Then
                    If ProjectSetting.User.Email.SendInfoEmail(CInt(dr("ID"))) = True Then
                        item.CheckState = CheckState.Checked
                    Else
                        item.CheckState = CheckState.Unchecked
                    End If

                ElseIf Val(dr("IDPartner") & "") > 0 Then
                    If ProjectSetting.User.Email.SendInfoEmail(CInt(dr("ID"))) = True Then
                        item.CheckState = CheckState.Checked
                    Else
                        item.CheckState = CheckState.Unchecked
                    End If
                Else
                    item.CheckState = CheckState.Unchecked
                End If

            End While

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(dr, cmd)
            Me.lstUsers.EndUpdate()
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' For a modal dialog, setting DialogResult already closes the form, so Close is called
        ' only when shown modelessly; both routes reach FormClosing.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A Cancel result makes FormClosing skip both saving and sending.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmConfirmEmailInfo_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK close saves or sends; closing by any other means leaves the database and
        ' recipients untouched.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.lstUsers.CheckedItems.Count = 0 Then
                MsgBox("Není vybrán žádný uživatel.", MsgBoxStyle.Exclamation)
                ' Cancelling the close keeps the dialog open so the user can check at least one
                ' recipient.
                e.Cancel = True
            Else
                If Me.chkSaveSetting.Checked = True Then
                    ' The list is saved before sending starts, and SaveRecipients handles its own
                    ' errors, so a save failure does not stop the emails.
                    SaveRecipients()
                End If
                ' Sending runs synchronously inside the closing event, so the form stays open
                ' until every email has been attempted.
                Me.SendTaskInfoEmail()

            End If
        End If
    End Sub

    Private Sub btnFilterUsers_CheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterBrands_CheckAll.Click
        Dim itm As Infragistics.Win.UltraWinListView.UltraListViewItem
        ' These changes happen outside an update, so each one raises ItemCheckStateChanged and
        ' enables the restore button.
        For Each itm In Me.lstUsers.Items
            itm.CheckState = CheckState.Checked
        Next
    End Sub

    Private Sub btnFilterUsers_UnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterBrands_UnCheckAll.Click
        Dim itm As Infragistics.Win.UltraWinListView.UltraListViewItem
        For Each itm In Me.lstUsers.Items
            itm.CheckState = CheckState.Unchecked
        Next
    End Sub

    Private Sub SendTaskInfoEmail()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Dim strHeader As String
            Dim strBody As String
            strHeader = ""
            strBody = ""

            ' If no task row matches, the subject and task part of the body stay empty, but the
            ' comments are still appended and the mail is still sent.
            cmd.CommandText = "SELECT *  FROM PROJECT_Items WHERE ID=@IDTask"
            cmd.Parameters.AddWithValue("@IDTask", iIDTask)
            cmd.Connection = Core.NETCore.Database.Connection
            dr = cmd.ExecuteReader

            If dr.Read Then
                Dim TaskInfo As String
                Dim ProjectName As String
                TaskInfo = ""
                ProjectName = ""
                ' Task state is derived from the two flags: both 0 gives blank, started only gives
                ' "Zahájeno", and both 1 gives "Dokončeno"; any other combination, such as
                ' finished without started, also leaves it blank.
                If Val(dr("TaskStarted") & "") = 0 And Val(dr("TaskFinished") & "") = 0 Then
                    TaskInfo = ""
                ElseIf Val(dr("TaskStarted") & "") = 1 And Val(dr("TaskFinished") & "") = 0 Then
                    TaskInfo = "Zahájeno"
                ElseIf Val(dr("TaskStarted") & "") = 1 And Val(dr("TaskFinished") & "") = 1 Then
                    TaskInfo = "Dokončeno"
                End If


                ' The partner name is the fallback label; it is replaced by the project name only
                ' when IDProject is positive.
                ProjectName = Trim(dr("PartnerName") & "")

                If Val(dr("IDProject") & "") > 0 Then
                    ProjectName = ProjectCore.GetProjectName(CInt(Val(dr("IDProject") & "")))
                End If

                ' The subject is three pipe-separated parts, for example
                ' "Name|TaskName|Stav:Zahájeno".
                strHeader = ProjectName & "|" & dr("TaskName") & "|Stav:" & TaskInfo


                strBody = strBody & "ID položky: " & vbTab & vbTab & dr("ID") & vbTab & "Priorita: " & Val(dr("Priority") & "") & Chr(10) & Chr(13)
                strBody = strBody & "Projekt/partner: " & vbTab & ProjectName & Chr(10) & Chr(13)
                Dim lTaskType As ProjectCore.TaskItemTypes
                ' IDType is cast to the enum and matched case by case; a null IDType becomes 0,
                ' and any value matching none of the listed members falls to the last branch.
                lTaskType = CType(CInt(Val(dr("IDType") & "")), ProjectCore.TaskItemTypes)
                If lTaskType = ProjectCore.TaskItemTypes.Requirement Then
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "Nová funkcionalita" & Chr(10) & Chr(13)
                ElseIf lTaskType = ProjectCore.TaskItemTypes.Service Then
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "Servisní práce" & Chr(10) & Chr(13)
                ElseIf lTaskType = ProjectCore.TaskItemTypes.ErrorReport Then
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "Reportování chyby" & Chr(10) & Chr(13)
                ElseIf lTaskType = ProjectCore.TaskItemTypes.Idea Then
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "Námět na novou funkcionalitu" & Chr(10) & Chr(13)
                ElseIf lTaskType = ProjectCore.TaskItemTypes.Other Then
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "Jiný typ (interní úloha)" & Chr(10) & Chr(13)
                Else
                    strBody = strBody & "Typ úlohy: " & vbTab & vbTab & "(není stanoveno)" & Chr(10) & Chr(13)
                End If

                strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)

                strBody = strBody & "Položka: " & vbTab & dr("TaskName") & Chr(10) & Chr(13)
                strBody = strBody & "Skupina: " & vbTab & dr("TaskGroup") & Chr(10) & Chr(13)
                strBody = strBody & "Vytvořil: " & vbTab & ProjectUsers.UserName(CInt(dr("IDUserCreated"))) & "(" & dr("CreatedDate") & ")" & Chr(10) & Chr(13)
                strBody = strBody & "Přiděleno: " & vbTab & ProjectUsers.UserName(CInt(dr("IDUserAssigned"))) & Chr(10) & Chr(13)
                strBody = strBody & "Zahájeno: " & vbTab & IIf(Val(dr("TaskStarted") & "") = 1, "ANO - " & dr("TaskStartedDate"), "NE") & Chr(10) & Chr(13)
                strBody = strBody & "Dokončeno: " & vbTab & IIf(Val(dr("TaskFinished") & "") = 1, "ANO - " & dr("TaskFinishedDate"), "NE") & Chr(10) & Chr(13)
                strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)

                ' The charge block appears only when IsCharged is exactly 1, and the amount passes
                ' through cSysnum before formatting.
                If Val(dr("IsCharged") & "") = 1 Then
                    strBody = strBody & "POZOR: Zpoplatněná úloha" & Chr(10) & Chr(13)
                    strBody = strBody & "Hodiny: " & vbTab & dr("PlanedHours") & Chr(10) & Chr(13)
                    strBody = strBody & "Částka: " & vbTab & Format(Core.NETCore.Database.cSysnum(dr("ChargeTotal") & ""), "# ### ##0.00") & " Kč" & Chr(10) & Chr(13)
                    ' An unconfirmed charge adds an explanatory paragraph, while a confirmed one
                    ' adds just a single line.
                    If Val(dr("ChargeConfirmed") & "") = 0 Then
                        strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)
                        strBody = strBody & "INFORMACE: Tato zpoplatněná úloha Vámi ještě nebyla odsouhlašena. Na úloze nelze pracovat pokud není odsouhlašena z Vaší strany. V případě, že nesouhlasíte s cenou za úlohu, neváhejte nás kontaktovat a pokusíme se společně najít jiné řešení. "
                        strBody = strBody & "Další možností je změnit typ úlohy na 'Námět na novou funkcionalitu' který je VŽDY BEZPLATNÝ ale není možné u ní garantovat termín zpracování. "
                        strBody = strBody & "Systém zpoplatňování některých požadavků používáme, abychom Vám, našim váženým klientům byli schopni poskytovat dlouhodobě ty nejlepší služby." & Chr(10) & Chr(13)
                    Else
                        strBody = strBody & "Odsouhlašeno: " & vbTab & "ANO" & Chr(10) & Chr(13)
                    End If
                    strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)
                End If
                strBody = strBody & "Další popis:" & Chr(10) & Chr(13)
                strBody = strBody & dr("Description") & Chr(10) & Chr(13)
                strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)
                strBody = strBody & "Komentáře:" & Chr(10) & Chr(13)

            End If
            ' The same command object is reused for the comments query, so its reader is closed
            ' here; its parameters are cleared below, because adding @IDTask a second time would
            ' otherwise duplicate the name.
            Core.NETCore.Database.Close(dr, cmd)

            Dim Comment As String
            Comment = ""
            ' Comments are listed newest first.
            cmd.CommandText = "SELECT *  FROM PROJECT_Items_Comment WHERE IDTaskItem=@IDTask ORDER BY Datum Desc "
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@IDTask", iIDTask)
            cmd.Connection = Core.NETCore.Database.Connection
            dr = cmd.ExecuteReader

            While dr.Read
                ' Each comment becomes a header line with its date, time and author, then its
                ' text, then a blank line.
                Comment = Comment & Format(dr("Datum"), "dd.MM.yyyy HH:mm") & " " & ProjectUsers.UserName(CInt(dr("IDUser"))) & Chr(10) & Chr(13)
                Comment = Comment & dr("Comment") & Chr(10) & Chr(13)
                Comment = Comment & Chr(10) & Chr(13)
            End While

            strBody = strBody & Comment


            strBody = strBody & "-----------------------------------------------------------------------------" & Chr(10) & Chr(13)
            Core.NETCore.Database.Close(dr, cmd)
            strBody = strBody & Chr(10) & Chr(13)
            strBody = strBody & Chr(10) & Chr(13)
            ' The footer carries the running application's version number.
            strBody = strBody & "-------- Ixleza.Project " & My.Application.Info.Version.ToString & " --------" & Chr(10) & Chr(13)

            Dim i As Integer
            Dim EmailAddress As String
            Dim IDUser As Integer
            Me.pgSend.Value = 0
            ' The bar counts recipients, and each step is shown before that user's mail is sent;
            ' DoEvents lets it repaint inside the loop.
            Me.pgSend.Maximum = Me.lstUsers.CheckedItems.Count
            Me.pgSend.Visible = True
            For i = 0 To Me.lstUsers.CheckedItems.Count - 1
                Me.pgSend.Value = i + 1
                Application.DoEvents()
                ' The address is looked up through ProjectUsers.UserEmail from the item key, not
                ' taken from the email column shown in the list.
                IDUser = CInt(Me.lstUsers.CheckedItems(i).Key)
                EmailAddress = ProjectUsers.UserEmail(IDUser)
                ' Every recipient gets the same subject and body, and because the Catch is outside
                ' the loop, an exception for one user ends the loop for all the remaining ones.
                ProjectCore.ProjectWS.SendMail(EmailAddress, strHeader, strBody, False)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(dr, cmd)
        End Try
    End Sub

    Private Sub SaveRecipients()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

        Try
            Dim i As Integer
            Dim IDUser As Integer
            cmd.Connection = Core.NETCore.Database.Connection
            ' Existing rows for this task with IDProject -1 are deleted first, so the saved list
            ' replaces the old one rather than adding to it.
            cmd.CommandText = "DELETE PROJECT_Items_Recipient WHERE IDProjectItem=@IDTask AND IDProject=" & Val(-1)
            cmd.Parameters.AddWithValue("@IDTask", iIDTask)
            cmd.ExecuteNonQuery()
            ' @IDUser is added once and only its value changes per item, while @IDTask stays from
            ' the delete above.
            cmd.Parameters.AddWithValue("@IDUser", 0)
            For i = 0 To Me.lstUsers.CheckedItems.Count - 1
                IDUser = CInt(Val(Me.lstUsers.CheckedItems(i).Key))
                cmd.Parameters("@IDUser").Value = IDUser
                ' The new ID is the table's current maximum plus one, or 1 when the table is
                ' empty; for example, a maximum of 41 gives 42.
                cmd.CommandText = "INSERT INTO PROJECT_Items_Recipient (ID, IDProject, IDProjectItem,IDUser) " & _
                "SELECT isnull((SELECT Max(ID) FROM PROJECT_Items_Recipient),0) +1, " & Val(-1) & ", @IDTask,@IDUser"
                cmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub ResetRecipients()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

        Try
            cmd.Connection = Core.NETCore.Database.Connection
            ' Removes the saved list for this task, so the next time the dialog opens for it, the
            ' caller's Users collection is used.
            cmd.CommandText = "DELETE PROJECT_Items_Recipient WHERE IDProjectItem=@IDTask AND IDProject=" & Val(-1)
            cmd.Parameters.AddWithValue("@IDTask", iIDTask)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub LoadRecipients()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try

            cmd.Connection = Core.NETCore.Database.Connection
            cmd.CommandText = "SELECT IDUser FROM PROJECT_Items_Recipient WHERE IDProjectItem=@IDTask AND IDProject=" & Val(-1)
            cmd.Parameters.AddWithValue("@IDTask", iIDTask)
            dr = cmd.ExecuteReader

            While dr.Read
                ' Collection.Add throws on a duplicate key, so any IDUser already present is
                ' skipped; the ID string is the key and the raw field is the stored value.
                If iSavedSelectedUsers.Contains(dr("IDUser").ToString) = False Then
                    iSavedSelectedUsers.Add(dr("IDUser"), CStr(dr("IDUser")))
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(dr, cmd)
        End Try
    End Sub

    Private Sub btnOrigRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrigRecipients.Click
        ' The saved list is deleted immediately, whether or not the dialog is later confirmed, and
        ' the list is then rebuilt from the caller's collection.
        ResetRecipients()
        iPreSelectedUsers = iOrigUsers
        LoadForm()
    End Sub

    Private Sub lstUsers_ItemActivated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs) Handles lstUsers.ItemActivated

    End Sub

    Private Sub lstUsers_ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangedEventArgs) Handles lstUsers.ItemCheckStateChanged
        ' Changes made by LoadForm while the list is updating are ignored, so only a user's own
        ' check or uncheck enables the restore button.
        If Me.lstUsers.IsUpdating Then
            Exit Sub
        End If
        Me.btnOrigRecipients.Enabled = True
    End Sub
End Class
