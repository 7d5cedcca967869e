''' <summary>
''' Shows project templates from PROJECT_Templates as root nodes of an Infragistics tree, each with
''' its projects from PROJECT as child nodes. LoadForm resets the tree, reads the templates and
''' calls LoadProjects once per template row with that template's node. LoadProjects builds a column
''' set keyed by the template ID, with project name and description columns plus one column per
''' distinct task. It then adds the project nodes bound to that set. A Refresh toolbar click reruns
''' LoadForm, and both methods use the shared connection from Core.NETCore.Database.
''' </summary>
Public Class ctlProjectsTree

    Public Sub LoadForm()
        Dim sqlCom As New SqlClient.SqlCommand
        UltraTree1.ViewStyle = Infragistics.Win.UltraWinTree.ViewStyle.Office2007
        UltraTree1.ColumnSettings.LabelStyle = Infragistics.Win.UltraWinTree.NodeLayoutLabelStyle.SingleLine
        ' Clearing nodes and column sets lets a Refresh rebuild from scratch, without leaving
        ' per-template column sets from the previous load.
        UltraTree1.Nodes.Clear()
        UltraTree1.ColumnSettings.ColumnSets.Clear()

        Dim sqlRead As SqlClient.SqlDataReader

        Try

            sqlCom.CommandText = "SELECT ID, Name ,Description FROM PROJECT_Templates "
            sqlCom.Connection = Core.NETCore.Database.Connection
            sqlRead = sqlCom.ExecuteReader()

            Dim UltraTreeColumnSet1 As New Infragistics.Win.UltraWinTree.UltraTreeColumnSet
            UltraTreeColumnSet1.Columns.Add("ID")
            UltraTreeColumnSet1.Columns.Add("Name")
            UltraTreeColumnSet1.Columns.Add("Description")
            UltraTree1.ColumnSettings.RootColumnSet = UltraTreeColumnSet1

            While sqlRead.Read()
                ' Each template node's key is its ID and its text is its name.
                Dim tnode As New Infragistics.Win.UltraWinTree.UltraTreeNode(sqlRead("ID"), sqlRead("Name"))
                UltraTree1.Nodes.Add(tnode)
                tnode.Cells("Name").Value = sqlRead("Name")
                tnode.Cells("Description").Value = sqlRead("Description")
                LoadProjects(sqlRead("ID"), tnode)
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' Runs whether or not the query or tree building failed.
            Core.NETCore.Database.Close(sqlRead, sqlCom)
        End Try
    End Sub


    Private Sub LoadProjects(ByVal IDTemplate As Integer, ByVal ParentNode As Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim sqlCom As New SqlClient.SqlCommand
        Dim sqlRead As SqlClient.SqlDataReader
        sqlCom.Connection = Core.NETCore.Database.Connection

        Try

            ' Grouping gives one row per distinct task ID and name pair among the items of this
            ' template's projects.
            sqlCom.CommandText = "SELECT PROJECT_Items.IDTemplateItem, PROJECT_Items.TaskName FROM PROJECT_Items " _
                                & "JOIN PROJECT ON PROJECT_Items.IDProject=PROJECT.ID " _
                                & "WHERE PROJECT.IDTemplate=" & IDTemplate & " " _
                                & "GROUP BY PROJECT_Items.IDTemplateItem, PROJECT_Items.TaskName "
            sqlRead = sqlCom.ExecuteReader()

            Dim UltraTreeColumnSet2 As New Infragistics.Win.UltraWinTree.UltraTreeColumnSet
            UltraTreeColumnSet2.LabelStyle = Infragistics.Win.UltraWinTree.NodeLayoutLabelStyle.SingleLine
            ' The key lets the project nodes below find this set once it is in the tree's
            ' collection.
            UltraTreeColumnSet2.Key = "ColSet_" & IDTemplate
            UltraTreeColumnSet2.Columns.Add("ProjectName")
            UltraTreeColumnSet2.Columns.Add("ProjectDesc")
            While sqlRead.Read
                ' Task column keys are "Task_" plus the item ID, so item 7 gives "Task_7", and the
                ' header shows the task name.
                UltraTreeColumnSet2.Columns.Add("Task_" & sqlRead("IDTemplateItem"))
                UltraTreeColumnSet2.Columns("Task_" & sqlRead("IDTemplateItem").ToString).Text = "X"
                UltraTreeColumnSet2.Columns("Task_" & sqlRead("IDTemplateItem").ToString).Text = sqlRead("TaskName")
            End While

            ' The reader is closed so sqlCom can run the project query next.
            sqlRead.Close()
            UltraTree1.ColumnSettings.ColumnSets.Add(UltraTreeColumnSet2)

            sqlCom.CommandText = "SELECT ID, Name,Description FROM PROJECT WHERE IDTemplate=" & IDTemplate & " "
            sqlRead = sqlCom.ExecuteReader()

            While sqlRead.Read()
                ' The "Project_" prefix keeps project keys apart from the bare-ID keys of template
                ' nodes.
                Dim tnode As New Infragistics.Win.UltraWinTree.UltraTreeNode("Project_" & sqlRead("ID").ToString)
                ParentNode.Nodes.Add(tnode)
                ' Binding to the template's set gives the node the project columns plus every task
                ' column, and only the name and description are filled.
                tnode.Override.ColumnSet = UltraTree1.ColumnSettings.ColumnSets("ColSet_" & IDTemplate)
                tnode.Cells("ProjectName").Value = sqlRead("Name")
                tnode.Cells("ProjectDesc").Value = sqlRead("Description")
            End While

            sqlRead.Close()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Core.NETCore.Database.Close(sqlRead, sqlCom)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Edit"

            Case "Refresh"
                LoadForm()
        End Select
    End Sub
End Class
