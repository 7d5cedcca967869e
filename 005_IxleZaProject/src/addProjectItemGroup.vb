' Edits one row of PROJECT_ItemsGroups, chosen by the ID passed to the constructor. The
' constructor loads the row's name and colour into the controls. Closing with OK writes them back
' from the FormClosing handler. In new mode, any other close deletes the row. A failed save sets
' DialogResult back to None, and the closing handler reads that to keep the form open.
Imports Core.NETCore.Database

Public Class addProjectItemGroup
    Private iID As Integer = -1
    Private iLoaded As Boolean = False
    ''' <summary>
    ''' When true, the row at iID belongs to this dialog and is removed if the dialog closes without
    ''' OK.
    ''' </summary>
    Private iNewMode As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal NewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iNewMode = NewMode
        ' Loading runs before iLoaded is set, so iLoaded becomes true only after the controls are
        ' filled.
        Nacist()

        iLoaded = True
    End Sub
    
    Private Sub Nacist()
        Dim proCmd As New SqlClient.SqlCommand
        Dim proRead As SqlClient.SqlDataReader = Nothing

        Try

            proCmd.CommandText = "SELECT * FROM PROJECT_ItemsGroups WHERE ID=" & iID
            proCmd.Connection = Core.NETCore.Database.Connection
            proRead = proCmd.ExecuteReader()
            If proRead.Read Then
                Me.txtNazev.Text = Trim(proRead("GroupName") & "")
                ' The colour is stored as the integer from Color.ToArgb, which Ulozit writes, so
                ' FromArgb rebuilds the same colour.
                Me.cboColor.Value = Color.FromArgb(CInt(Val(proRead("GroupColor") & "")))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' The reader and command are released whether the query succeeded or threw.
            Core.NETCore.Database.Close(proRead, proCmd)
        End Try
    End Sub

    Private Sub Ulozit()
        Dim proCmd As New SqlClient.SqlCommand

        Try
            proCmd.CommandText = "UPDATE     PROJECT_ItemsGroups " & _
                                 "SET            GroupName=@GroupName ," & _
                                 "                    GroupColor=" & CType(Me.cboColor.Value, Color).ToArgb() & _
                                 " WHERE      ID=" & iID
            proCmd.Parameters.AddWithValue("@GroupName", Trim(Me.txtNazev.Text))
            proCmd.Connection = Core.NETCore.Database.Connection
            proCmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' Resetting to None makes the closing handler cancel the close, so the user can try
            ' again.
            Me.DialogResult = Windows.Forms.DialogResult.None
        Finally
            Core.NETCore.Database.Close(proCmd)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' A modal dialog closes once DialogResult is set; a modeless one needs Close, and both
        ' paths raise FormClosing, where the save happens.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddProjectGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
                If Me.DialogResult <> Windows.Forms.DialogResult.OK Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Else
            ' Cancel and the window's close button both reach this branch, so a new group is
            ' discarded unless OK succeeds.
            If iNewMode Then DeleteOnCancelNew()
        End If
    End Sub
    Private Function ValidateForm() As Boolean
        Return True
    End Function
    Private Sub DeleteOnCancelNew()
        Dim proCmd As New SqlClient.SqlCommand

        Try
            proCmd.CommandText = "DELETE     PROJECT_ItemsGroups " & _
                                   "WHERE      ID=" & iID

            proCmd.Connection = Core.NETCore.Database.Connection
            proCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(proCmd)
        End Try
    End Sub

End Class
