' Reads project lookup data from SQL tables through the shared Connection to fill Infragistics
' combo editors, reads single fields of PROJECT_Items by ID, and opens the editor forms for tasks,
' events and partners. Each query method follows the same steps: build the command text, attach
' Connection, execute, show any exception in a message box, and pass the command (and reader,
' where one is used) to Close in Finally so that step runs on success and on failure. Add methods
' get a new ID from NewID before building a form in insert mode, while Edit methods pass an
' existing ID with the flag False. GetTaskRelatedUsers combines GetTaskCreatedUser and
' GetTaskAssignedUser, and SendTaskInfoEmail passes its result to a confirmation dialog.
Imports System.Data.SqlClient
Imports Core.NETCore.Database
Imports Core.NETCore.Common

Imports System.ServiceModel


Public Class ProjectCore

    ''' <summary>
    ''' Metoda vrací název projektu z databáze
    ''' </summary>
    ''' <param name="ID">ID projektu</param>
    Public Shared Function GetProjectName(ByVal ID As Integer) As String
        ' ExecuteScalar gives Nothing when no project row matches. Concatenating "" turns Nothing
        ' or DBNull into an empty string before Trim, so a missing project or a NULL name both
        ' return "".
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT Name " & _
                               " FROM PROJECT WHERE ID=" & ID
            cmd.Connection = Connection
            Return Trim(cmd.ExecuteScalar & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' An error also returns "", so callers get the same value for a failed query as for a
            ' missing project.
            Return ""
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Metoda naplní UCB existujícími projekty
    ''' </summary>
    ''' <param name="cbox">Instance UltraComboBoxu</param>
    ''' <param name="Selected">ID aktuálně vybraného elementu</param>
    Public Shared Sub GetListProjects(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        ' Fills the editor with a "not set" item followed by every project sorted by name, then
        ' selects the item whose value equals Selected. If no item matches, index 0 is selected.
        ' For example, Selected=7 with no project 7 runs the loop to the end and falls back to the
        ' placeholder.
        Dim cmd As New SqlCommand
        Dim dt As SqlDataReader
        Try
            cbox.Items.Clear()
            ' The placeholder is always at index 0 with value -1, which is what the fallback
            ' selection at the end relies on.
            cbox.Items.Add(-1, "<není nastaveno>")
            cmd.CommandText = "SELECT ID,Name FROM PROJECT  Order by name"
            cmd.Connection = Connection
            dt = cmd.ExecuteReader
            While dt.Read
                ' Name & "" shows a NULL name as empty text instead of failing on DBNull.
                cbox.Items.Add(dt("ID"), dt("Name") & "")
            End While
            ' Only positive IDs are searched, so 0 or a negative Selected goes straight to the
            ' placeholder.
            If Selected > 0 Then
                Dim i As Integer
                For i = 0 To cbox.Items.Count - 1
                    If cbox.Items.Item(i).DataValue = Selected Then
                        cbox.SelectedIndex = i
                        ' Exit Sub leaves from inside Try, but Finally still runs, so Close is
                        ' reached on this path too.
                        Exit Sub
                    End If
                Next
            End If
            cbox.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(dt, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Metoda napní UCB typy projektových úloh
    ''' </summary>
    ''' <param name="cbox">Instance UltraCombobox</param>
    ''' <param name="Selected">ID aktuálně vybraného elementu</param>
    Public Shared Sub GetListTaskTypes(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        ' Builds a fixed list from TaskItemTypes values with Czech captions and does not touch the
        ' database. The test is Selected >= 0 rather than > 0 because Requirement is 0. For
        ' example, Selected=0 selects index 1 ("Nová funkcionalita"), Selected=-1 skips the loop
        ' and selects the placeholder, and Selected=20 matches nothing and also ends on index 0.
        cbox.Items.Clear()
        cbox.Items.Add(-1, "<není nastaveno>")
        cbox.Items.Add(TaskItemTypes.Requirement, "Nová funkcionalita")
        cbox.Items.Add(TaskItemTypes.ErrorReport, "Reportování chyby")
        cbox.Items.Add(TaskItemTypes.Idea, "Námět na novou funkcionalitu")
        cbox.Items.Add(TaskItemTypes.Service, "Servisní práce")
        cbox.Items.Add(TaskItemTypes.Other, "Jiný typ (interní úloha)")
        If Selected >= 0 Then
            Dim i As Integer
            For i = 0 To cbox.Items.Count - 1
                If cbox.Items.Item(i).DataValue = Selected Then
                    cbox.SelectedIndex = i
                    Exit Sub
                End If
            Next
        End If
        cbox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Metoda naplní UCB existujícími uživateli
    ''' </summary>
    ''' <param name="cbox">Instance UltraComboBoxu</param>
    ''' <param name="Selected">ID aktuálně vybraného elementu</param>
    Public Shared Sub GetListResources(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        ' Same flow as GetListProjects, but it reads PROJECT_Resources: a placeholder -1 first,
        ' rows sorted by name, and a positive Selected matched against DataValue with index 0 as
        ' the fallback.
        Dim cmd As New SqlCommand
        Dim dt As SqlDataReader
        Try
            cbox.Items.Clear()
            cbox.Items.Add(-1, "<není nastaveno>")
            cmd.CommandText = "SELECT ID,Name FROM PROJECT_Resources  Order by name"
            cmd.Connection = Connection
            dt = cmd.ExecuteReader
            While dt.Read
                cbox.Items.Add(dt("ID"), dt("Name") & "")
            End While
            If Selected > 0 Then
                Dim i As Integer
                For i = 0 To cbox.Items.Count - 1
                    If cbox.Items.Item(i).DataValue = Selected Then
                        cbox.SelectedIndex = i
                        Exit Sub
                    End If
                Next
            End If
            cbox.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(dt, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the ID-based lists, this list has no placeholder, and each item uses GroupName as
    ''' both value and caption. The selection is applied by setting Text, and only when Selected is
    ''' non-empty. Selected must not be Nothing, because its Length is read.
    ''' </summary>
    Public Shared Sub GetListTaskGroups(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As String)
        ' tato metoda vybírá hodnoty z číselníku - ne z existujících instancí
        Dim cmd As New SqlCommand
        Dim dt As SqlDataReader
        Try
            cbox.Items.Clear()
            cmd.CommandText = "SELECT GroupName FROM PROJECT_ItemsGroups order by GroupName "
            cmd.Connection = Connection
            dt = cmd.ExecuteReader
            While dt.Read
                cbox.Items.Add(dt("GroupName"), dt("GroupName") & "")
            End While
            If Selected.Length > 0 Then
                cbox.Text = Selected
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(dt, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' UNION merges the task group names used by items, by template items and by the group table,
    ''' and it drops duplicates, so each name appears once. The result column takes its name from
    ''' the first SELECT, which is why the reader asks for "TaskGroup" even for rows that come from
    ''' GroupName. There is no ORDER BY, so the query does not fix the order of the items.
    ''' </summary>
    Public Shared Sub GetListTaskItemGroups(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As String)
        Dim cmd As New SqlCommand
        Dim dt As SqlDataReader
        Try
            cbox.Items.Clear()
            cmd.CommandText = "SELECT TaskGroup FROM PROJECT_Items  GROUP BY TaskGroup " & _
                              "UNION SELECT TaskGroup FROM PROJECT_Templates_Items  GROUP BY TaskGroup " & _
                              "UNION SELECT GroupName FROM PROJECT_ItemsGroups "
            cmd.Connection = Connection
            dt = cmd.ExecuteReader
            While dt.Read
                cbox.Items.Add(dt("TaskGroup"), dt("TaskGroup") & "")
            End While
            If Selected.Length > 0 Then
                cbox.Text = Selected
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(dt, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' isnull maps a NULL IDTemplateItem to -1, and only -1 counts as "not from template". A
    ''' missing row gives Val("") = 0, which is not -1, so it returns True. After an error the
    ''' function ends without Return and yields the Boolean default, False.
    ''' </summary>
    Public Shared Function IsItemFromTemplate(ByVal ID As Integer) As Boolean
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT isnull(IDTemplateItem ,-1) " & _
                               " FROM PROJECT_Items WHERE ID=" & ID
            cmd.Connection = Connection
            Return IIf(Val(cmd.ExecuteScalar & "") <> -1, True, False)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Returns -1 when the item has no project. Returns 0 when no row matches (Val of "") or after
    ''' an error (Integer default). Edit relies on this by treating only values above 0 as a project
    ''' link.
    ''' </summary>
    Public Shared Function GetItemIDProject(ByVal ID As Integer) As Integer
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT isnull(IDProject ,-1) " & _
                               " FROM PROJECT_Items WHERE ID=" & ID
            cmd.Connection = Connection
            Return Val(cmd.ExecuteScalar & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Same mapping as GetItemIDProject: -1 for a NULL assignee, and 0 for a missing row or an
    ''' error.
    ''' </summary>
    Public Shared Function GetTaskAssignedUser(ByVal IDTask As Integer) As Integer
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT isnull(IDUserAssigned ,-1) " & _
                               " FROM PROJECT_Items WHERE ID=" & IDTask
            cmd.Connection = Connection
            Return Val(cmd.ExecuteScalar & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Same mapping for the creator: -1 for NULL, and 0 for a missing row or an error.
    ''' </summary>
    Public Shared Function GetTaskCreatedUser(ByVal IDTask As Integer) As Integer
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT isnull(IDUserCreated ,-1) " & _
                               " FROM PROJECT_Items WHERE ID=" & IDTask
            cmd.Connection = Connection
            Return Val(cmd.ExecuteScalar & "")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Collects user IDs into a VB Collection keyed by the ID text, so Contains removes duplicates:
    ''' first the creator, then the assignee, then every IDResource allowed for the assignee. For
    ''' example, creator 3, assignee 3 and allow rows 5 and 3 give the keys "3" and "5". The first
    ''' two entries are stored as Integers and the queried ones as strings. An unassigned task adds
    ''' -1 and queries with -1.
    ''' </summary>
    Public Shared Function GetTaskRelatedUsers(ByVal IDTask As Integer) As Microsoft.VisualBasic.Collection
        Dim vRes As New Collection
        Dim cmd As New SqlCommand
        Dim UserCreated As Integer = GetTaskCreatedUser(IDTask)
        Dim UserAssigned As Integer = GetTaskAssignedUser(IDTask)
        ' Collection keys are strings, so the Integer ID is converted to its text both for
        ' Contains and for Add.
        If Not vRes.Contains(UserCreated) Then
            vRes.Add(UserCreated, UserCreated)
        End If
        If Not vRes.Contains(UserAssigned) Then
            vRes.Add(UserAssigned, UserAssigned)
        End If
        Try
            cmd.CommandText = "SELECT IDResource FROM PROJECT_Resources_Allow WHERE IDResourceAllowed=" & UserAssigned
            cmd.Connection = Connection
            Dim dt As SqlDataReader = cmd.ExecuteReader
            While dt.Read
                If Not vRes.Contains(dt("IDResource").ToString) Then
                    vRes.Add(dt("IDResource").ToString, dt("IDResource").ToString)
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Close(cmd)
        End Try
        Return vRes
    End Function

    ''' <summary>
    ''' Builds the related-user collection for the task and hands it, with the task and partner IDs,
    ''' to frmConfirmEmailInfo, shown modally over Owner.
    ''' </summary>
    Public Shared Sub SendTaskInfoEmail(ByVal IDTask As Integer, ByVal Owner As System.Windows.Forms.IWin32Window, ByVal IDPartner As Integer)
        Dim SelUsers As Collection = GetTaskRelatedUsers(IDTask)
        Dim obj As New frmConfirmEmailInfo(IDTask, SelUsers, IDPartner)
        If obj.ShowDialog(Owner) <> DialogResult.OK Then Exit Sub

    End Sub

#Region "Classes"
    ''' <summary>
    ''' Třída obsluhující projektové úlohy 
    ''' </summary>
    Public Class ProjectTasks

        ''' <summary>
        ''' Gets a new PROJECT_Items ID from NewID and opens addFreeItem with recurrence -1 and
        ''' insert flag True. Modal uses ShowDialog, which blocks until the form closes; otherwise
        ''' Show returns at once.
        ''' </summary>
        Public Shared Sub Add(ByVal Owner As System.Windows.Forms.IWin32Window, Optional ByVal Modal As Boolean = True)
            Dim ID As Integer = NewID("PROJECT_Items")
            Dim obj As New addFreeItem(ID, -1, True)
            If Not Modal Then
                obj.Show(Owner)
            Else
                obj.ShowDialog(Owner)
            End If
        End Sub

        Public Shared Sub Edit(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal ID As Integer, ByVal IDRecurrenceItem As Integer, Optional ByVal Modal As Boolean = True)
            ' GetItemIDProject returns -1 for an item without a project and 0 for a missing row or
            ' an error, so all of these open the free item form. IDRecurrenceItem is used only by
            ' that branch.
            Dim idProj As Integer = GetItemIDProject(ID)
            If idProj > 0 Then
                ' existije vazba na projekt - zobra formular pro editaci projektu
                Dim obj As New AddProjectItem(ID, idProj, False)
                If Not Modal Then
                    obj.Show(Owner)
                Else
                    obj.ShowDialog(Owner)
                End If
            Else
                ' neexistuje vazba na projekt - zobrazuj formular free item
                Dim obj As New addFreeItem(ID, IDRecurrenceItem, False)
                If Not Modal Then
                    obj.Show(Owner)
                Else
                    obj.ShowDialog(Owner)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Refuses template-bound items, then deletes the item and its recurrence rows. Returns
        ''' True on success and False on a query error. The template refusal exits without a value,
        ''' which yields False.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            If ProjectCore.IsItemFromTemplate(ID) Then
                MsgBox("Položku nelze odstranit protože je vázaná na šablonu projektu.", MsgBoxStyle.Information)
                Exit Function
            End If
            Dim cmd As New SqlCommand
            Try
                ' Both DELETE statements run in one batch on one ExecuteNonQuery: the item row by
                ' ID, and every recurrence row pointing to it through IDProjectItem.
                cmd.CommandText = "DELETE PROJECT_Items WHERE ID=" & ID & " DELETE PROJECT_Items_Recurrence" & _
                    " WHERE IDProjectItem=" & ID & " "
                cmd.Connection = Connection
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Return False
            Finally
                Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' Hides the item from events by clearing ViewInEvents and EventDate. Returns True on
        ''' success; after an error there is no Return, so it yields False.
        ''' </summary>
        Public Shared Function HideInEvents(ByVal ID As Integer) As Boolean
            Dim cmd As New SqlCommand
            Try
                cmd.CommandText = "UPDATE PROJECT_Items SET ViewInEvents=0 , EventDate = NULL " & _
                                   " WHERE ID=" & ID
                cmd.Connection = Connection
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                Close(cmd)
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Obsluha projektových událostí
    ''' </summary>
    Public Class ProjectEvents

        ''' <summary>
        ''' Gets a new PROJECT_Events ID and opens frmAddEvent in insert mode with Datum as its
        ''' date. Edit passes no date.
        ''' </summary>
        Public Shared Sub Add(ByVal Owner As System.Windows.Forms.Form, ByVal Datum As Date, ByVal IDProject As Integer, Optional ByVal Modal As Boolean = True)
            Dim ID As Integer = NewID("PROJECT_Events")
            Dim obj As New frmAddEvent(ID, IDProject, True, Datum)
            If Not Modal Then
                obj.Show(Owner)
            Else
                obj.ShowDialog(Owner)
            End If
        End Sub

        ''' <summary>
        ''' Opens frmAddEvent for an existing event with the flag False, modal or not as requested.
        ''' </summary>
        Public Shared Sub Edit(ByVal Owner As System.Windows.Forms.Form, ByVal ID As Integer, ByVal IDProject As Integer, Optional ByVal Modal As Boolean = True)
            Dim obj As New frmAddEvent(ID, IDProject, False)
            If Not Modal Then
                obj.Show(Owner)
            Else
                obj.ShowDialog(Owner)
            End If
        End Sub

        ''' <summary>
        ''' Deletes one event row by ID. Returns True on success and False after a shown error.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Dim cmd As New SqlCommand
            Try
                cmd.CommandText = "DELETE PROJECT_Events WHERE ID=" & ID
                cmd.Connection = Connection
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Return False
            Finally
                Close(cmd)
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Obsluha projektových partnerů
    ''' </summary>
    Public Class ProjectPartners

#Region "Methods"

#Region "ADD/EDIT/DELETE"

        ''' <summary>
        ''' Gets a new PROJECT_Partners ID from NewID and opens frmAddPartner in insert mode. Edit
        ''' passes the existing ID with False.
        ''' </summary>
        Public Shared Sub Add(ByVal Owner As System.Windows.Forms.IWin32Window, Optional ByVal Modal As Boolean = True)
            Dim ID As Integer = NewID("PROJECT_Partners")
            Dim obj As New frmAddPartner(ID, True)
            If Not Modal Then
                obj.Show(Owner)
            Else
                obj.ShowDialog(Owner)
            End If
        End Sub

        Public Shared Sub Edit(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal ID As Integer, Optional ByVal Modal As Boolean = True)
            Dim obj As New frmAddPartner(ID, False)
            If Not Modal Then
                obj.Show(Owner)
            Else
                obj.ShowDialog(Owner)
            End If
        End Sub

        ''' <summary>
        ''' Deletes one partner row by ID. Returns True on success and False after a shown error.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Dim cmd As New SqlCommand
            Try
                cmd.CommandText = "DELETE PROJECT_Partners WHERE ID=" & ID & " "
                cmd.Connection = Connection
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Return False
            Finally
                Close(cmd)
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Country items use string keys with "N_A" as the placeholder. IDs are trimmed so the text
        ''' comparison with Selected can match IDs that come back with padding. In VB, Nothing
        ''' equals "", so a Nothing Selected is treated like an empty one and selects index 0.
        ''' </summary>
        Public Shared Sub GetListCountries(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As String)
            Dim cmd As New SqlCommand
            Dim dt As SqlDataReader
            Try
                cbox.Items.Clear()
                cbox.Items.Add("N_A", "<není nastaveno>")
                cmd.CommandText = "SELECT ID,CountryName as Name FROM GLOBAL_Countries  Order by CountryName"
                cmd.Connection = Connection
                dt = cmd.ExecuteReader
                While dt.Read
                    cbox.Items.Add(Trim(dt("ID")), dt("Name") & "")
                End While
                If Selected <> "" Then
                    Dim i As Integer
                    For i = 0 To cbox.Items.Count - 1
                        If cbox.Items.Item(i).DataValue = Selected Then
                            cbox.SelectedIndex = i
                            Exit Sub
                        End If
                    Next
                End If
                cbox.SelectedIndex = 0
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                Close(dt, cmd)
            End Try
        End Sub

#End Region

    End Class
#End Region

    ''' <summary>
    ''' Returns whatever ProjectCoreModule.ProjectWS holds, so callers reach it through ProjectCore.
    ''' </summary>
    Public Shared ReadOnly Property ProjectWS() As pws.ProjectWSClient
        Get
            Return ProjectCoreModule.ProjectWS
        End Get
    End Property

    ''' <summary>
    ''' Returns whatever ProjectCoreModule.ProjectEvents holds.
    ''' </summary>
    Public Shared ReadOnly Property ProjectEventsHandler() As ProjectEventHandlerClass
        Get
            Return ProjectCoreModule.ProjectEvents
        End Get
    End Property


    ''' <summary>
    ''' Typy projektových úloh (Položek)
    ''' </summary>
    Enum TaskItemTypes
        ''' <summary>
        ''' _NA is -1, the same value as the placeholder item in GetListTaskTypes.
        ''' </summary>
        _NA = -1
        Requirement = 0
        ErrorReport = 5
        Idea = 10
        Service = 15
        Other = 55
    End Enum


End Class
