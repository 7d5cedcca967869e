Imports System.Data.SqlClient
Imports Core.NETCore

''' <summary>
''' Edits one PROJECT_Templates row (name, description) and, through ctlTemplateItems, its steps. The row
''' exists before the dialog opens (ctlTemplates takes the ID from NewID); a new template left without OK
''' is deleted with its steps, as ctlTemplates' Delete does.
''' </summary>
Public Class addTemplate
    Dim iID As Integer = -1
    Dim iNewMode As Boolean = False

    Public Sub New(ByVal NewMode As Boolean, ByVal ID As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        iID = ID
        iNewMode = NewMode
        Nacist()
        CtlTemplateItems1.LoadForm(iID)

    End Sub

    Private Sub Nacist()
        Dim mCommand As New SqlCommand()
        Dim mDataReader As SqlDataReader

        Try
            mCommand.CommandText = "SELECT Name, Description FROM PROJECT_Templates WHERE ID=@ID"
            mCommand.Parameters.AddWithValue("@ID", iID)
            mCommand.Connection = Database.Connection
            mDataReader = mCommand.ExecuteReader()
            If mDataReader.Read Then
                txtNazev.Text = Trim(mDataReader("Name") & "")
                txtPopis.Text = Trim(mDataReader("Description") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(mDataReader, mCommand)
        End Try
    End Sub

    Private Sub Ulozit()
        Dim mCommand As New SqlCommand()

        Try
            mCommand.CommandText = "UPDATE PROJECT_Templates SET Name=@Name, Description=@Description WHERE ID=@ID"
            mCommand.Parameters.AddWithValue("@Name", Trim(txtNazev.Text))
            mCommand.Parameters.AddWithValue("@Description", Trim(txtPopis.Text))
            mCommand.Parameters.AddWithValue("@ID", iID)
            mCommand.Connection = Database.Connection
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            DialogResult = DialogResult.None
        Finally
            Database.Close(mCommand)
        End Try
    End Sub

    Private Function ValidateForm() As Boolean
        If Trim(txtNazev.Text).Length = 0 Then
            MsgBox("Zadejte název šablony.", MsgBoxStyle.Information)
            txtNazev.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Removes the template created for this dialog and the steps added to it meanwhile.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim mCommand As New SqlCommand()

        Try
            mCommand.CommandText = "DELETE PROJECT_Templates WHERE ID=@ID DELETE PROJECT_Templates_Items WHERE IDTemplate=@ID"
            mCommand.Parameters.AddWithValue("@ID", iID)
            mCommand.Connection = Database.Connection
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(mCommand)
        End Try
    End Sub

    ''' <summary>
    ''' Checked here, before DialogResult is set: Mono closes a modal dialog as soon as DialogResult is
    ''' set, and a close cancelled in FormClosing would leave it as Cancel (new rows deleted).
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Not ValidateForm() Then Exit Sub
        DialogResult = DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub addTemplate_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
                If DialogResult <> DialogResult.OK Then e.Cancel = True
            Else
                ' Keeps the dialog open for the name to be filled in.
                e.Cancel = True
            End If
        Else
            If iNewMode Then
                DeleteOnCancelNew()
            End If
        End If
    End Sub

End Class
