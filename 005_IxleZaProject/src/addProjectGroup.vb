' Edits one PROJECT_Groups row, chosen by the ID passed to the constructor, in a dialog showing
' its name and colour. The constructor loads the row at once. Saving happens only while the form
' closes with an OK result, and a failed save cancels the close so the dialog stays open. The
' colour is stored as a signed ARGB integer. In new mode the row is treated as provisional and is
' deleted when the dialog closes any other way.
Imports Core
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class addProjectGroup
    Dim iID As Integer = -1
    Dim iLoaded As Boolean = False
    Dim iNewMode As Boolean = False
    ''' <summary>
    ''' Set by Ulozit and read by the FormClosing handler right after the save to decide whether the
    ''' form may close.
    ''' </summary>
    Dim iSaveOK As Boolean = False

    Public Sub New(ID As Integer, NewMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        iID = ID
        iNewMode = NewMode
        Nacist()
        iLoaded = True

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Nacist()
        Dim mCommand As New SqlCommand()
        Dim mDataReader As SqlDataReader

        Try
            mCommand.CommandText = ("SELECT * FROM PROJECT_Groups WHERE ID=" & iID)
            mCommand.Connection = NETCore.Database.Connection
            mDataReader = mCommand.ExecuteReader()

            If mDataReader.Read Then
                txtNazev.Text = Trim(mDataReader("GroupName") & "")
                ' Val turns an empty or null column into 0, so a missing colour becomes
                ' Color.FromArgb(0), which is fully transparent black.
                cboColor.Value = Color.FromArgb(CInt(Val(mDataReader("GroupColor") & "")))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(mDataReader, mCommand)
        End Try
    End Sub
    Private Sub Ulozit()
        Dim mCommand As New SqlCommand()

        Try
            mCommand.CommandText = ("UPDATE     PROJECT_Groups " & _
                                    "SET            GroupName=" & "@GroupName" & " ," & _
                                    "                    GroupColor=" & CType(cboColor.Value, Color).ToArgb & _
                                    " WHERE      ID=" & iID)
            mCommand.Parameters.AddWithValue("@GroupName", Trim(txtNazev.Text))

            mCommand.Connection = NETCore.Database.Connection
            mCommand.ExecuteNonQuery()
            iSaveOK = True

        Catch ex As Exception
            ' Errors are shown and the save is marked as failed, so the dialog stays open.
            iSaveOK = False
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(mCommand)
        End Try
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
        ' Setting DialogResult already closes a modal dialog, but a modeless form must be closed
        ' explicitly; either way FormClosing then performs the save.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddProjectGroup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If (DialogResult = DialogResult.OK) Then
            If ValidateForm() Then
                Ulozit()
                If Not iSaveOK Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Else
            ' Any close without OK lands here, including the window's close button.
            If iNewMode Then
                DeleteOnCancelNew()
            End If
        End If
    End Sub

    Private Function ValidateForm() As Boolean

        ValidateForm = True

    End Function

    Private Sub DeleteOnCancelNew()
        Dim mCommand As New SqlCommand()

        Try
            mCommand.CommandText = ("DELETE     PROJECT_Groups WHERE      ID=" & iID)
            mCommand.Connection = NETCore.Database.Connection
            mCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(mCommand)
        End Try
    End Sub
End Class
