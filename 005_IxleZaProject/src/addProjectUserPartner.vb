Imports System.Data.SqlClient

''' <summary>
''' Dialog for editing one partner user's row in PROJECT_Resources: the constructor loads it, and
''' saving or discarding happens in FormClosing depending on DialogResult.
''' </summary>
Public Class addProjectUserPartner
    ''' <summary>
    ''' Key of the PROJECT_Resources row that is loaded, updated or deleted; -1 until the
    ''' constructor assigns it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDPartner As Integer = -1
    Dim iLoaded As Boolean = False
    ''' <summary>
    ''' When True, closing without OK deletes the row identified by iID together with its
    ''' PROJECT_Resources_Allow rows.
    ''' </summary>
    Dim iNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDPartner As Integer, ByVal NewMode As Boolean)
        InitializeComponent()

        iID = ID
        iIDPartner = IDPartner
        iNewMode = NewMode

        ' Loading runs after InitializeComponent so the text boxes and check boxes already exist.
        Nacist()
        iLoaded = True
    End Sub

    ''' <summary>Načíst informace o uživateli</summary>
    Private Sub Nacist()
        Dim A As New SqlCommand
        Dim R As SqlDataReader

        Try
            A.CommandText = "SELECT * FROM PROJECT_Resources WHERE ID=" & iID
            A.Connection = Core.NETCore.Database.Connection

            R = A.ExecuteReader()
            ' If no row matches iID, the text boxes keep their designer values, but the info-email
            ' check box is still set below.
            If R.Read Then
                ' Appending "" turns a DBNull column into an empty string before Trim, so null
                ' values show as blank fields.
                Me.txtNazev.Text = Trim(R("Name") & "")
                Me.txtInfo.Text = Trim(R("Info") & "")
                Me.txtLogin.Text = Trim(R("Login") & "")
                Me.txtPwd.Text = Trim(R("Password") & "")
                Me.txtEmail.Text = Trim(R("Email") & "")
                Me.txtPhone.Text = Trim(R("Phone") & "")
                ' Checked only when the value is numerically 1; for example 0 or null (Val("")
                ' gives 0) leaves it unchecked.
                Me.chkPlaceneUpravy.Checked = IIf(Val(R("Allow_Confirm") & "") = 1, True, False)
            End If

            Me.chkSendInfoEmail.Checked = ProjectSetting.User.Email.SendInfoEmail(iID)

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(R, A)
        End Try
    End Sub

    ''' <summary>Uložit informace o uživateli</summary>
    Private Sub Ulozit()
        Dim A As New SqlCommand

        Try
            ' Text fields are sent as parameters, while IDPartner and the Allow_ flags are built
            ' into the SQL text, so every save also resets Allow_Projects, Allow_TaskManager,
            ' Allow_Charts, Allow_Setting and Allow_Users to 0.
            A.CommandText = "UPDATE     PROJECT_Resources " & _
                            "SET            Name=@Name , " & _
                            "                   Info=@Info, " & _
                            "                   Login=@Login, " & _
                            "                   Password=@Password, " & _
                            "                   Email=@Email, " & _
                            "                   Phone=@Phone, " & _
                            "					IDPartner=" & iIDPartner & ", " & _
                            "                   Allow_Confirm=" & IIf(Me.chkPlaceneUpravy.Checked, 1, 0) & ", " & _
                            "                   Allow_Projects=" & 0 & ", " & _
                            "                   Allow_TaskManager=" & 0 & ", " & _
                            "                   Allow_Charts=" & 0 & ", " & _
                            "                   Allow_Setting=" & 0 & ", " & _
                            "                   Allow_Users=" & 0 & " " & _
                            "WHERE      ID=" & iID
            A.Parameters.AddWithValue("@Name", Trim(Me.txtNazev.Text))
            A.Parameters.AddWithValue("@Info", Trim(Me.txtInfo.Text))
            A.Parameters.AddWithValue("@Login", Trim(Me.txtLogin.Text))
            A.Parameters.AddWithValue("@Password", Trim(Me.txtPwd.Text))
            A.Parameters.AddWithValue("@Email", Trim(Me.txtEmail.Text))
            A.Parameters.AddWithValue("@Phone", Trim(Me.txtPhone.Text))

            A.Connection = Core.NETCore.Database.Connection
            A.ExecuteNonQuery()

            ' Runs only if the UPDATE succeeded, because any exception jumps straight to Catch.
            ProjectSetting.User.Email.SendInfoEmail(iID) = chkSendInfoEmail.Checked
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' FormClosing reads this None value as the failure signal and cancels the close,
            ' keeping the user's input on screen.
            Me.DialogResult = Windows.Forms.DialogResult.None
        Finally
            Core.NETCore.Database.Close(A)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving happens in FormClosing, not here; a modal dialog closes when DialogResult is set,
        ' and a modeless one needs the explicit Close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddProjectGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any other close, whether Cancel or the window's close box, skips saving entirely.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
                ' Ulozit sets DialogResult to None on failure, so the form stays open.
                If Me.DialogResult <> Windows.Forms.DialogResult.OK Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Else
            If iNewMode Then DeleteOnCancelNew()
        End If
    End Sub

    Private Function ValidateForm() As Boolean
        ' Returns True for every input, so an OK close always goes on to Ulozit.
        Return True
    End Function

    Private Sub DeleteOnCancelNew()
        Dim A As New SqlCommand

        Try
            ' Two DELETE statements go in one batch: first the resource row, then its
            ' PROJECT_Resources_Allow rows matched by IDResource.
            A.CommandText = "DELETE     PROJECT_Resources " & _
            "WHERE      ID=" & iID & " " & _
            "DELETE     PROJECT_Resources_Allow " & _
            "WHERE      IDResource=" & iID
            A.Connection = Core.NETCore.Database.Connection
            A.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only reported here, and the form still finishes closing.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(A)
        End Try
    End Sub

End Class
