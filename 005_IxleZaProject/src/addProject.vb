' Edits an existing PROJECT row identified by the ID passed to the constructor, and on
' confirmation fills its task list from a chosen template. The constructor loads the row's name,
' group and description plus the template list. Closing with OK runs validation, then SaveForm,
' which updates the row and copies every item of the selected template into PROJECT_Items. Any
' other close deletes the project row and its items, so the row must already exist before the form
' opens and is discarded unless the user confirms.
Imports Core.NETCore
Imports System.Data.SqlClient

Public Class addProject
    Implements Core.NETCore.UserInterface.IEditForm

#Region "Constructor"

    ''' <summary>
    ''' Project ID for every query on this form; -1 until the constructor stores the caller's value.
    ''' </summary>
    Dim iID As Integer = -1

    Public Sub New(ByVal ID As Integer)
        InitializeComponent()
        iID = ID
        ' Must run after InitializeComponent, because LoadForm fills controls that it creates.
        LoadForm()
    End Sub

#End Region

#Region "Ovládání okna"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult already closes a modal form, so Close is only needed when the form
        ' is shown modelessly. The save itself happens in FormClosing.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Central close handler for the OK button, the Cancel button and the window frame. Only an OK
    ''' result saves; a failed validation sets e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub addTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = True Then
                Me.SaveForm()
            Else
                e.Cancel = True
            End If
        Else
            ' Any result other than OK, including closing from the window frame, removes the
            ' project and its items.
            DeleteOnCancelNew()
        End If
    End Sub

    Public Sub DeleteOnCancelNew() Implements Core.NETCore.UserInterface.IEditForm.DeleteOnCancelNew
        ' Both DELETE statements run in one batch, clearing the project row and every
        ' PROJECT_Items row that references it.
        Dim cmd As New SqlCommand("DELETE PROJECT WHERE ID=" & Me.iID & " DELETE PROJECT_Items WHERE IDProject=" & Me.iID & " ", Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub


#End Region

#Region "Načteni a uložení formu"

    Public Sub LoadForm() Implements Core.NETCore.UserInterface.IEditForm.LoadForm
        Dim cmd As New SqlCommand()
        ProjectCore.GetListTaskGroups(Me.cboSkupina, "")
        Dim dr As SqlDataReader
        Try
            cmd.CommandText = "SELECT * FROM PROJECT WHERE ID=" & Me.iID
            cmd.Connection = Database.Connection
            dr = cmd.ExecuteReader
            If dr.Read Then
                ' Appending "" turns a DBNull column into an empty string instead of failing the
                ' assignment.
                txtNazev.Text = dr("Name") & ""
                Me.cboSkupina.Text = dr("GroupName") & ""
                Me.txtPopis.Text = dr("Description") & ""
            End If

            ' Passing -1 selects the "<select template>" entry, so the combo always starts on the
            ' placeholder rather than on a real template.
            LoadTemplates(-1)

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(dr, cmd)
        End Try
    End Sub

    Private Sub LoadTemplates(ByVal SelectedID As Integer)
        Dim cmd As New SqlCommand()
        Dim dr As SqlDataReader
        Try
            cboTemplate.Items.Clear()
            ' The placeholder carries DataValue -1, which SaveForm writes as IDTemplate when no
            ' real template is chosen.
            cboTemplate.Items.Add(-1, "<select template>")

            cmd.CommandText = "SELECT Name, ID FROM PROJECT_Templates order by name "
            cmd.Connection = Database.Connection
            dr = cmd.ExecuteReader
            While dr.Read
                cboTemplate.Items.Add(dr("ID"), dr("Name") & "")
            End While
            For i As Integer = 0 To Me.cboTemplate.Items.Count - 1
                ' Selects the first entry whose DataValue equals SelectedID. For example, with
                ' SelectedID 5 and template ID 5 at index 3, index 3 is selected. Exit Sub still
                ' runs the Finally block, so the reader is closed.
                If Me.cboTemplate.Items(i).DataValue = SelectedID Then
                    Me.cboTemplate.SelectedIndex = i
                    Exit Sub
                End If
            Next
            ' Fallback when no entry matches: select the placeholder at index 0.
            Me.cboTemplate.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(dr, cmd)
        End Try
    End Sub

    Public Sub SaveForm() Implements Core.NETCore.UserInterface.IEditForm.SaveForm
        Dim cmd As New SqlCommand()
        Try

            cmd.CommandText = "UPDATE      PROJECT " & _
                              "SET            Name=@Name, " & _
                              "                   GroupName=@GroupName, " & _
                              "                   Description=@Description, " & _
                              "                   IDTemplate=" & Me.cboTemplate.SelectedItem.DataValue & ", " & _
                              "                   DateStart=GetDate() " & _
                              "WHERE      ID=" & Me.iID
            cmd.Parameters.AddWithValue("@Name", Me.txtNazev.Text)
            cmd.Parameters.AddWithValue("@GroupName", Me.cboSkupina.Text)
            cmd.Parameters.AddWithValue("@Description", Me.txtPopis.Text)
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()

            ' Items are generated only after the UPDATE succeeds. Any exception here or from the
            ' UPDATE is shown in a message box, and the form still closes.
            GenerateProjectItems()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try
    End Sub

    Public Function ValidateForm() As Boolean Implements Core.NETCore.UserInterface.IEditForm.ValidateForm
        Return True
    End Function

    Private Sub GenerateProjectItems()
        Dim cmd As New SqlCommand(), dr As SqlDataReader
        Try
            ' Rows are read in TaskIndex order so that a predecessor with a lower TaskIndex is
            ' inserted first, which lets InsertProjectItem find it. With the placeholder selected,
            ' the filter is IDTemplate=-1.
            cmd.CommandText = "SELECT * FROM PROJECT_Templates_Items WHERE IDTemplate=" & Me.cboTemplate.SelectedItem.DataValue & " ORDER BY TaskIndex "
            cmd.Connection = Database.Connection
            dr = cmd.ExecuteReader
            While dr.Read
                ' An exception from InsertProjectItem is rethrown, so it ends this loop, and the
                ' remaining template items are not inserted.
                InsertProjectItem(Me.iID, CInt(dr("ID")))
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(dr, cmd)
        End Try
    End Sub

#End Region

#Region "Procedury vytvoření nových úkolů"

    Private Sub InsertProjectItem(ByVal IDProject As Integer, ByVal IDTemplateItem As Integer)
        Dim cmd1 As New SqlCommand
        Try
            cmd1.CommandText = "INSERT INTO  PROJECT_Items  " &
                                "(                        " &
                                "                           ID             ,                        " &
                                "                        IDProject         ,                        " &
                                "                        IDTemplateItem    ,                        " &
                                "                        IDPredecessor     ,                        " &
                                "                        TaskIndex		    ,                        " &
                                "                        TaskName          ,                        " &
                                "                        TaskGroup         ,                        " &
                                "                        Duration_Days     ,                        " &
                                "                        Duration_Hours    ,	" &
                                "                        DependentOnThirdParty	,                        " &
                                "                        IDThirdParty	,                        " &
                                "                        Resources	,	" &
                                "                         IDUserCreated    ,                        " &
                                "                        IDUserAssigned                        " &
                                "                        ) " &
                                "SELECT          isnull((SELECT Max(ID)  FROM PROJECT_Items),0) + 1  , " &
                                "                       " & IDProject & " , " &
                                "                       " & IDTemplateItem & " , " &
                                "                        isnull((SELECT ID FROM PROJECT_Items WHERE IDProject=" & IDProject & " AND IDTemplateItem=(SELECT IDPredecessor FROM PROJECT_Templates_Items WHERE ID=" & IDTemplateItem & ")),-1)  , " &
                                "                        TaskIndex		, " &
                                "                        TaskName        , " &
                                "                        TaskGroup       , " &
                                "                        Duration_Days   , " &
                                "                        Duration_Hours  , " &
                                "	                        DependentOnThirdParty	, " &
                                "	                        IDThirdParty	, " &
                                "	                        Resources	, " &
                                "	                        " & ProjectUsers.IDUser & "," &
                                "                        IDUserAssigned" &
                                " FROM             PROJECT_Templates_Items  " &
                                "WHERE           PROJECT_Templates_Items.ID=" & IDTemplateItem
            cmd1.Connection = Database.Connection
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            Database.Close(cmd1)
        End Try
    End Sub

#End Region

End Class
