' Edits one PROJECT row chosen by the ID passed to the constructor. Construction loads that row
' into the controls. OK sets DialogResult and closes, which runs the FormClosing handler; that
' handler validates and calls SaveForm. If SaveForm fails it resets DialogResult to None, and the
' handler then cancels the close so the user can retry. The iID field keys the project queries,
' and each method releases its command, and its reader if it has one, through
' NETCore.Database.Close in a Finally block.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports Core

Public Class editProject
    ''' <summary>
    ''' Holds -1 only until the constructor stores the real ID, before any query runs.
    ''' </summary>
    Dim iID As Integer = -1

    Public Sub New(ByVal ID As Integer)
        InitializeComponent()
        iID = ID
        ' Must follow InitializeComponent, because LoadForm writes into the controls, and must
        ' follow the iID assignment so the right row is read.
        LoadForm()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes by itself once DialogResult is set, so Close is called only for a
        ' modeless form.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' The closing handler saves only on OK, so Cancel closes without writing anything.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bound to Me.FormClosing despite its name; it runs for every close, but acts only when
    ''' DialogResult is OK.
    ''' </summary>
    Private Sub addTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = True Then
                SaveForm()
                ' SaveForm sets DialogResult to None when it fails, so this check keeps the form
                ' open after a failed save.
                If Me.DialogResult <> Windows.Forms.DialogResult.OK Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Public Sub DeleteOnCancelNew()
        ' Sends two DELETE statements in one batch: the project row and its PROJECT_Items rows.
        Dim cmd As New SqlCommand("DELETE PROJECT WHERE ID=" & iID & " DELETE PROJECT_Items WHERE IDProject=" & iID & " ", NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub

    Public Sub LoadForm()
        Dim cmd As New SqlCommand
        Dim reader As SqlDataReader

        Try
            cmd.CommandText = "SELECT * FROM PROJECT WHERE ID=" & iID
            cmd.Connection = NETCore.Database.Connection

            reader = cmd.ExecuteReader()

            ' With no matching row the controls keep their designer defaults.
            If reader.Read Then
                ' Appending "" turns a DBNull value into an empty string before it is assigned.
                txtNazev.Text = (reader.Item("Name") & "")
                cboSkupina.Text = (reader.Item("GroupName") & "")
                txtPopis.Text = (reader.Item("Description") & "")
                lblTemplateName.Text = GetTemplateName(reader.Item("IDTemplate"))
                dtStart.Value = (reader.Item("DateStart"))
                dtFinished.Value = (reader.Item("DateFinished"))
                ' Val of an empty string is 0, so a NULL IsInternal leaves the box unchecked; only
                ' the value 1 checks it.
                chkInterni.Checked = IIf(Val(reader.Item("IsInternal") & "") = 1, True, False)
                ' Passes the stored IDPartner, or 0 when it is NULL, to GetListPartners together
                ' with the combo to fill.
                Partners.GetListPartners(cboPartner, Val(reader.Item("IDPartner") & ""), "")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(reader, cmd)
        End Try
    End Sub

    Private Function GetTemplateName(ByVal ID As Integer) As String
        Dim cmd As New SqlCommand

        Try
            ' ExecuteScalar returns the first column of the first row, so only Name is used. With
            ' no row it returns Nothing, which & "" turns into "".
            cmd.CommandText = "SELECT Name, ID FROM PROJECT_Templates WHERE ID=" & ID
            cmd.Connection = NETCore.Database.Connection

            GetTemplateName = Trim(cmd.ExecuteScalar() & "")

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Function

    Public Sub SaveForm()
        Dim cmd As New SqlCommand

        Try
            ' The text fields go in as parameters. The dates are formatted by cSQLDat, the
            ' checkbox becomes 1 or 0, and the partner comes from the selected item's DataValue.
            cmd.CommandText = "UPDATE      PROJECT " & _
                       "SET            Name=@Name, " & _
                       "                   GroupName=@GroupName, " & _
                       "                   DateStart=" & NETCore.Database.cSQLDat(dtStart.Value) & " , " & _
                       "                   Description=@Description , " & _
                       "                   DateFinished=" & NETCore.Database.cSQLDat(dtFinished.Value) & ", " & _
                       "                   IsInternal=" & IIf(chkInterni.Checked = True, 1, 0) & ", " & _
                       "                   IDPartner=" & cboPartner.SelectedItem.DataValue & " " & _
                       "WHERE      ID=" & iID
            cmd.Parameters.AddWithValue("@Name", txtNazev.Text)
            cmd.Parameters.AddWithValue("@GroupName", cboSkupina.Text)
            cmd.Parameters.AddWithValue("@Description", txtPopis.Text)
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' A DialogResult of None tells the FormClosing handler that the save failed.
            Me.DialogResult = Windows.Forms.DialogResult.None
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    Function ValidateForm() As Boolean
        ' Always returns True, so closing with OK always goes on to SaveForm.
        ValidateForm = True
    End Function

    Private Sub LoadUsers()
        lstUsers.Items.Clear()
        lstUsers.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        lstUsers.ViewSettingsDetails.ImageSize = Size.Empty

        Dim cmd As New SqlCommand
        Dim reader As SqlDataReader

        Try
            ' Lists every resource except the one whose ID equals iID. Allowed is 1 when an allow
            ' row with IDResource = iID points at the resource. For example, with iID 3 and an
            ' allow row (3, 7), resource 7 comes back with Allowed = 1.
            cmd.CommandText = "SELECT         PROJECT_Resources.ID, " & _
                       "                       PROJECT_Resources.Name, " & _
                       "                   CASE WHEN isnull(PROJECT_Resources_Allow.IDResource,0) = 0 THEN 0 ELSE 1 END as Allowed " & _
                       "FROM           PROJECT_Resources " & _
                       "                       LEFT JOIN " & _
                       "                   (SELECT * FROM PROJECT_Resources_Allow WHERE IDResource=" & iID & ") PROJECT_Resources_Allow ON PROJECT_Resources.ID=PROJECT_Resources_Allow.IDResourceAllowed " & _
                       "WHERE          PROJECT_Resources.ID !=" & iID & " " & _
                       "ORDER BY       PROJECT_Resources.Name "
            cmd.Connection = NETCore.Database.Connection
            reader = cmd.ExecuteReader()

            Dim li As Infragistics.Win.UltraWinListView.UltraListViewItem
            Do While reader.Read
                ' The item key is the resource ID as text, which SaveUsers reads back with
                ' Val(li.Key).
                li = New Infragistics.Win.UltraWinListView.UltraListViewItem(CStr(reader.Item("ID")))
                lstUsers.Items.Add(li)
                li.Value = (reader.Item("Name") & "")
                If Val(reader.Item("Allowed") & "") = 1 Then
                    li.CheckState = CheckState.Checked
                End If
            Loop
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(reader, cmd)
        End Try
    End Sub

    Private Sub SaveUsers()
        Dim cmd As New SqlCommand
        cmd.Connection = NETCore.Database.Connection

        Try
            ' Deletes all allow rows for iID and then inserts one per checked item. With iID 3 and
            ' a checked item keyed "7", the insert writes (3, 7).
            cmd.CommandText = "DELETE PROJECT_Resources_Allow WHERE IDResource=" & iID
            cmd.ExecuteNonQuery()

            For Each li As Infragistics.Win.UltraWinListView.UltraListViewItem In lstUsers.CheckedItems
                cmd.CommandText = "INSERT INTO PROJECT_Resources_Allow (IDResource, IDResourceAllowed) SELECT " & iID & ", " & Val(li.Key)
                cmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub cboPartner_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles cboPartner.EditorButtonClick
        ' Only the button keyed "Get" is handled; other keys do nothing.
        Select Case e.Button.Key
            Case "Get"
                Dim ID As Integer
                Dim form As frmPartners

                ' Keeps the current selection's ID, or 0 when nothing is selected, so the list can
                ' be reloaded with that partner after the dialog closes.
                If cboPartner.SelectedItem IsNot Nothing Then ID = cboPartner.SelectedItem.DataValue
                form = New frmPartners
                form.ShowDialog()
                Partners.GetListPartners(cboPartner, ID, "")
        End Select
    End Sub
End Class
