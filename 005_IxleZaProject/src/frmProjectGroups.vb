' Lists project groups in a grid and handles adding, editing, deleting and refreshing them from
' toolbar buttons. Each action that changes data ends in LoadForm, which re-queries the table,
' rebinds the grid and reselects the row whose ID was selected before.
Imports Core.NETCore
Imports System.Data.SqlClient
Public Class frmProjectGroups
   
   Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
      ' Any exception from a tool action is shown in the message box below, with the method name.
      ' This includes reading Selected.Rows(0) when no row is selected.
      Try

         Select Case e.Tool.Key

            Case "Add"
               ' The new row's ID is taken before the dialog opens and passed with the flag True.
               ' Edit passes the selected row's ID with False.
               Dim pID As Integer = Database.NewID("PROJECT_Groups")

               Dim f As New addProjectGroup(pID, True)
               If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                  LoadForm()
               End If

            Case "Edit"
               Dim f As New addProjectGroup(UltraGrid1.Selected.Rows(0).Cells("ID").Value, False)
               If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                  LoadForm()
               End If

            Case "Delete"
               Dim cmd As SqlCommand
               cmd = New SqlCommand("DELETE PROJECT_Groups WHERE ID=@ID", Database.Connection)
               Try
                  cmd.Parameters.AddWithValue("@ID", UltraGrid1.Selected.Rows(0).Cells("ID").Value)
                  cmd.ExecuteNonQuery()
               Finally
                  Database.Close(cmd)
               End Try
               LoadForm()

            Case "Refresh"
               LoadForm()

         End Select
      Catch ex As Exception
         MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
      End Try
   End Sub

   Public Sub LoadForm()
      Dim da As SqlDataAdapter
      Dim ds As New DataSet
      Dim sel_id As Integer
      Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow

      Try

         ' -1 marks no selection. It stays when zero or several rows are selected, so the loop
         ' below reselects nothing unless a row has ID -1.
         sel_id = -1
         If UltraGrid1.Selected.Rows.Count = 1 Then
            sel_id = UltraGrid1.Selected.Rows(0).Cells("ID").Value
         End If

         da = New SqlClient.SqlDataAdapter("SELECT " & _
            "            PROJECT_Groups .ID , " & _
            "                          PROJECT_Groups .GroupName , " & _
            "                          PROJECT_Groups .GroupColor " & _
            " FROM                 PROJECT_Groups  order by              GroupName ", Core.NETCore.Database.Connection)

         da.Fill(ds)
         UltraGrid1.DataSource = ds
         ' If the row with ID 7 was selected, then after rebinding the row with ID 7 is selected
         ' and made active again.
         For Each row In UltraGrid1.Rows
            If row.Cells("ID").Value = sel_id Then
               row.Selected = True
               row.Activate()
            End If
         Next
      Catch ex As Exception
         MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
      Finally
         Database.Close(da)
      End Try


   End Sub

   Public Sub SetButtonLayout()
      

   End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
      e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
      e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
      With e.Layout.Bands(0)
         ' Column 0 is ID, the first column in LoadForm's query. It stays hidden but can still be
         ' read for Edit, Delete and reselection.
         .Columns(0).Hidden = True
      End With
   End Sub

   Private Sub frmProjectItemGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      LoadForm()
   End Sub

End Class
