''' <summary>
''' Edits one PROJECT_Resources row, chosen by the ID given to the constructor, together with the
''' set of other resources it is allowed to see, which is stored in PROJECT_Resources_Allow. The
''' constructor fills the text boxes, checkboxes and the checked user list from the database.
''' Closing with OK writes all of it back. Closing any other way in new mode deletes the row and its
''' allow entries. A failed save cancels the close, signalled through iSaveFailed, which Ulozit
''' resets on each call. Every command runs on the shared Core.NETCore.Database connection and is
''' released through its Close method.
''' </summary>
Public Class addProjectUserInternal
    Private iID As Integer = -1
    Private iIDPartner As Integer = -1
    Private iLoaded As Boolean = False
    Private iNewMode As Boolean = False
    ''' <summary>
    ''' Set by Ulozit when the UPDATE or the email setting throws; FormClosing reads it right after
    ''' calling Ulozit to decide whether to keep the form open.
    ''' </summary>
    Private iSaveFailed As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDPartner As Integer, ByVal NewMode As Boolean)
        ' This call is required by the designer.
        InitializeComponent()

        ' The fields are assigned before Nacist runs because every query it issues, directly and
        ' through LoadUsers, filters on iID.
        iID = ID
        iIDPartner = IDPartner
        iNewMode = NewMode

        Nacist()
        iLoaded = True
    End Sub

    Private Sub Nacist()
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Try
            cmd.CommandText = "SELECT * FROM PROJECT_Resources WHERE ID=" & iID
            cmd.Connection = Core.NETCore.Database.Connection

            dr = cmd.ExecuteReader

            ' If no row matches iID, the fields keep their designer defaults, but the user list
            ' and the email setting are still loaded below.
            If dr.Read Then
                Me.txtNazev.Text = Trim(dr.Item("Name") & "")
                Me.txtInfo.Text = Trim(dr.Item("Info") & "")
                Me.txtLogin.Text = Trim(dr.Item("Login") & "")
                Me.txtPwd.Text = Trim(dr.Item("Password") & "")
                Me.txtEmail.Text = Trim(dr.Item("Email") & "")
                Me.txtPhone.Text = Trim(dr.Item("Phone") & "")

                ' Appending "" turns DBNull into an empty string, which Val reads as 0, so a NULL
                ' flag shows unchecked. Only an exact 1 checks the box; for example, a stored 2
                ' stays unchecked.
                Me.chkProjects.Checked = IIf(Val(dr.Item("Allow_Projects") & "") = 1, True, False)
                Me.chkTaskManagemet.Checked = IIf(Val(dr.Item("Allow_TaskManager") & "") = 1, True, False)
                Me.chkCharts.Checked = IIf(Val(dr.Item("Allow_Charts") & "") = 1, True, False)
                Me.chkSetting.Checked = IIf(Val(dr.Item("Allow_Setting") & "") = 1, True, False)
                Me.chkUsers.Checked = IIf(Val(dr.Item("Allow_Users") & "") = 1, True, False)
            End If

            LoadUsers()
            Me.chkSendInfoEmail.Checked = ProjectSetting.User.Email.SendInfoEmail(iID)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(dr, cmd)
        End Try
    End Sub


    Private Sub Ulozit()
        Dim cmd As New SqlClient.SqlCommand
        ' Cleared first so that a failure from an earlier OK attempt does not cancel a later close
        ' that succeeds.
        iSaveFailed = False

        Try
            ' IDPartner and the Allow_ flags are concatenated into the text as numbers. Each
            ' checkbox maps to 1 or 0, which is the same encoding Nacist reads back.
            cmd.CommandText = "UPDATE     PROJECT_Resources " & _
                              "SET            Name=@Name, " & _
                                          "   Info=@Info, " & _
                                          "   Login=@Login, " & _
                                          "   Password=@Password, " & _
                                          "   Email=@Email, " & _
                                          "   Phone=@Phone, " & _
                                          "					IDPartner=" & iIDPartner & ", " & _
                                          "   Allow_Projects=" & IIf(chkProjects.Checked, 1, 0) & ", " & _
                                          "                   Allow_TaskManager=" & IIf(chkTaskManagemet.Checked, 1, 0) & ", " & _
                                          "                   Allow_Charts=" & IIf(chkCharts.Checked, 1, 0) & ", " & _
                                          "                   Allow_Setting=" & IIf(chkSetting.Checked, 1, 0) & ", " & _
                                          "                   Allow_Users=" & IIf(chkUsers.Checked, 1, 0) & " " & _
                                "WHERE      ID=" & iID
            cmd.Parameters.AddWithValue("@Name", Trim(Me.txtNazev.Text))
            cmd.Parameters.AddWithValue("@Info", Trim(Me.txtInfo.Text))
            cmd.Parameters.AddWithValue("@Login", Trim(Me.txtLogin.Text))
            cmd.Parameters.AddWithValue("@Password", Trim(Me.txtPwd.Text))
            cmd.Parameters.AddWithValue("@Email", Trim(Me.txtEmail.Text))
            cmd.Parameters.AddWithValue("@Phone", Trim(Me.txtPhone.Text))
            cmd.Connection = Core.NETCore.Database.Connection
            cmd.ExecuteNonQuery()

            ' This line and the next run only after the UPDATE succeeds. SaveUsers catches its own
            ' exceptions, so a failure inside it does not set iSaveFailed.
            SaveUsers()
            ProjectSetting.User.Email.SendInfoEmail(iID) = chkSendInfoEmail.Checked
        Catch ex As Exception
            iSaveFailed = True
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' On a modal form, setting DialogResult alone closes it, so Close is only called when the
        ' form is shown modelessly. Both paths reach FormClosing, where the save happens.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddProjectGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The steps run in order: validate, save, then let the close proceed only if the save did
        ' not fail. Setting e.Cancel keeps the form open with the user's edits intact.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
                If iSaveFailed Then
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        Else
            ' Any close other than OK removes the record created for new mode, including the
            ' window's own close button.
            If iNewMode Then
                DeleteOnCancelNew()
            End If
        End If
    End Sub

    Private Function ValidateForm() As Boolean
        Return True
    End Function


    Private Sub DeleteOnCancelNew()
        Dim cmd As New SqlClient.SqlCommand

        Try
            ' Both statements run in one batch. The first removes the resource row. The second
            ' removes the allow entries this resource owns as IDResource; rows naming it as
            ' IDResourceAllowed are left untouched.
            cmd.CommandText = "DELETE PROJECT_Resources WHERE ID=" & iID & " " & _
                              "DELETE PROJECT_Resources_Allow WHERE IDResource=" & iID

            cmd.Connection = Core.NETCore.Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub LoadUsers()
        lstUsers.Items.Clear()
        lstUsers.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        lstUsers.ViewSettingsDetails.ImageSize = System.Drawing.Size.Empty

        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Try
            ' The LEFT JOIN matches only this resource's allow rows, so Allowed is 1 for each
            ' resource already granted and 0 otherwise. The resource itself and any row whose
            ' IDPartner is not NULL or -1 are excluded. For example, with iID 5 and an allow row
            ' (5, 8), resource 8 is listed checked and 5 is not listed.
            cmd.CommandText = "SELECT			 PROJECT_Resources.ID, " & _
                                                           "PROJECT_Resources.Name, " & _
                                                           "										CASE WHEN isnull(PROJECT_Resources_Allow.IDResource,0) = 0 THEN 0 ELSE 1 END as Allowed " & _
                                "FROM				PROJECT_Resources " & _
                                "                        LEFT JOIN " & _
                                "										(SELECT * FROM PROJECT_Resources_Allow WHERE IDResource=" & iID & ") PROJECT_Resources_Allow ON PROJECT_Resources.ID=PROJECT_Resources_Allow.IDResourceAllowed " & _
                                "WHERE          PROJECT_Resources.ID !=" & iID & _
                                " 										AND isnull(PROJECT_Resources.IDPartner,-1) = -1" & _
                                "ORDER BY       PROJECT_Resources.Name "

            cmd.Connection = Core.NETCore.Database.Connection
            dr = cmd.ExecuteReader

            While dr.Read
                ' The item key holds the resource ID as text; SaveUsers converts it back to a
                ' number with Val.
                Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(CStr(dr.Item("ID")))
                Me.lstUsers.Items.Add(Item)
                Item.Value = dr.Item("Name") & ""

                If Val(dr.Item("Allowed") & "") = 1 Then
                    Item.CheckState = CheckState.Checked
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(dr, cmd)
        End Try
    End Sub

    Private Sub SaveUsers()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Core.NETCore.Database.Connection

        Try
            ' The saved set replaces the old one: all allow rows for this resource are deleted,
            ' then one row is inserted per checked item. If an insert throws, the loop stops and
            ' the rows already inserted stay.
            cmd.CommandText = "DELETE PROJECT_Resources_Allow WHERE IDResource=" & iID
            cmd.ExecuteNonQuery()

            For Each item As Infragistics.Win.UltraWinListView.UltraListViewItem In lstUsers.CheckedItems
                ' INSERT ... SELECT with literal values adds exactly one row for each checked
                ' item.
                cmd.CommandText = "INSERT INTO PROJECT_Resources_Allow (IDResource, IDResourceAllowed) " & _
                                  "SELECT " & iID & ", " & Val(item.Key)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub
End Class
