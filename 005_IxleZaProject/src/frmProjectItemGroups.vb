' Lists project item groups in a grid and lets the user add, edit, delete or refresh them from a
' toolbar. Each change ends by calling LoadForm. LoadForm requeries PROJECT_ItemsGroups ordered by
' GroupName, rebinds the grid and reselects the row whose ID was selected before. Add and Edit
' pass an ID to the addProjectItemGroup dialog and reload only when it returns OK. Delete runs a
' parameterized DELETE directly on Database.Connection.
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Core.NETCore

Public Class frmProjectItemGroups

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"
                    ' Add gets a new ID before the dialog opens and passes it with True, while
                    ' Edit passes the selected row's ID with False.
                    Dim id As Integer = Database.NewID("PROJECT_ItemsGroups")
                    Dim frm As New addProjectItemGroup(id, True)
                    If frm.ShowDialog = DialogResult.OK Then
                        LoadForm()
                    End If

                Case "Edit"
                    ' Edit and Delete use the first selected row, and the outer Catch reports any
                    ' exception raised while reading it.
                    Dim frm As New addProjectItemGroup(UltraGrid1.Selected.Rows(0).Cells("ID").Value, False)
                    If frm.ShowDialog = DialogResult.OK Then
                        LoadForm()
                    End If

                Case "Delete"
                    Dim cmd As New SqlCommand("DELETE PROJECT_ItemsGroups WHERE ID=@ID ", Database.Connection)
                    Try
                        cmd.Parameters.AddWithValue("@ID", UltraGrid1.Selected.Rows(0).Cells("ID").Value)
                        cmd.ExecuteNonQuery()
                    Finally
                        Database.Close(cmd)
                    End Try
                    ' The reload comes after the inner Finally, so it is skipped when the delete
                    ' throws.
                    LoadForm()

                Case "Refresh"
                    LoadForm()

            End Select
        Catch ex As Exception
            MsgBox("Chyba v: " & MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        End Try
    End Sub

    Sub LoadForm()

        Dim cmd As SqlDataAdapter

        Dim ds As New DataSet

        Try
            ' -1 stands for no single selection, so with zero or several rows selected, no row
            ' matches after the rebind unless one has ID -1.
            Dim selID As Integer = -1
            If UltraGrid1.Selected.Rows.Count = 1 Then
                selID = UltraGrid1.Selected.Rows(0).Cells("ID").Value
            End If

            cmd = New SqlDataAdapter("SELECT             PROJECT_ItemsGroups.ID ,                           PROJECT_ItemsGroups.GroupName ,                           PROJECT_ItemsGroups.GroupColor " & _
                                      " FROM                 PROJECT_ItemsGroups " & _
                                      " order by              GroupName ", Database.Connection)

            cmd.Fill(ds)

            UltraGrid1.DataSource = ds

            ' select previously selected row
            For Each row As UltraGridRow In UltraGrid1.Rows
                If row.Cells("ID").Value = selID Then
                    row.Selected = True
                    row.Activate()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try

    End Sub

    Sub SetButtonLayout()

    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        ' set cell click behavior
        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        ' Column 0 is ID, the query's first column, so hiding it leaves GroupName and GroupColor
        ' visible.
        With e.Layout.Bands(0)
            ' Set Column properties
            .Columns(0).Hidden = True
        End With

    End Sub

    Private Sub frmProjectItemGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub
End Class
