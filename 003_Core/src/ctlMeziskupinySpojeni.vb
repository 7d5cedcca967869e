' A user control that lists every row of SKLAD_Produkty_CIS_Meziskupiny in lstItems and ticks
' those linked, through SKLAD_Produkty_Meziskupiny, to either the current group ID or the current
' partner ID. Callers pick the owner with NacistPartner or NacistSkupina, which load the list and
' set isInitialized. The "Setting" toolbar tool opens frmMeziskupiny modally and reloads
' afterwards. Save replaces the owner's links with the checked items. Whenever iIDSkupina is above
' zero, both loading and saving use the group and ignore the partner ID.
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate

Public Class ctlMeziskupinySpojeni
    ''' <summary>
    ''' -1 means no group; any value of zero or below sends Nacist and Save down the partner branch.
    ''' </summary>
    Private iIDSkupina As Integer = -1
    Private IIDPartner As Integer = -1
    Public isInitialized As Boolean = False

    Public Sub NacistPartner(ByVal ID As Integer)
        IIDPartner = ID
        Nacist()
        ' Set even when Nacist failed, because Nacist reports errors instead of throwing them.
        isInitialized = True
    End Sub
    Public Sub NacistSkupina(ByVal ID As Integer)
        iIDSkupina = ID
        Nacist()
        isInitialized = True
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Setting"
                Dim sestava As New frmMeziskupiny
                sestava.ShowDialog()
                sestava.Dispose()

                ' Reloading shows any changes made in the dialog, but it also discards unsaved
                ' ticks, because Nacist clears the items and rereads the checks from the database.
                Nacist()
        End Select
    End Sub

    Private Sub Nacist()
        Dim cmd As New SqlClient.SqlCommand
        Dim oRead As SqlClient.SqlDataReader
        Try
            ' Check boxes carry the link state that Save later reads back through CheckedItems.
            lstItems.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
            lstItems.ViewSettingsDetails.ImageSize = Nothing
            lstItems.Items.Clear()

            lstItems.BeginUpdate()
            If iIDSkupina > 0 Then
                ' The LEFT JOIN keeps every catalog row, and the subquery limits the joined links
                ' to this owner. For example, with catalog IDs 3 and 5 and one link row for
                ' meziskupina 5 in group 7, ID 3 gets MaSpojeni 0 and ID 5 gets 1.
                cmd.CommandText = "SELECT     SKLAD_Produkty_CIS_Meziskupiny.ID, " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Nazev, " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Popis , " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Rabat," & _
                                                " CASE WHEN isnull(SKLAD_Produkty_Meziskupiny.ID,0) > 0 THEN 1 ELSE 0 END as MaSpojeni" & _
                                                " FROM       SKLAD_Produkty_CIS_Meziskupiny " & _
                                                                 " LEFT JOIN  " & _
                                                                   " (SELECT  ID, ID_Meziskupina, ID_Skupina,ID_Partner FROM SKLAD_Produkty_Meziskupiny WHERE ID_Skupina=" & iIDSkupina & ") SKLAD_Produkty_Meziskupiny " & _
                                                                   "   ON SKLAD_Produkty_CIS_Meziskupiny.ID=SKLAD_Produkty_Meziskupiny.ID_Meziskupina " & _
                                                " ORDER BY SKLAD_Produkty_CIS_Meziskupiny.Nazev "
            Else
                ' Same query as the group branch, with the link subquery filtered on ID_Partner.
                cmd.CommandText = "SELECT     SKLAD_Produkty_CIS_Meziskupiny.ID, " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Nazev, " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Popis , " & _
                                                 " SKLAD_Produkty_CIS_Meziskupiny.Rabat," & _
                                                " CASE WHEN isnull(SKLAD_Produkty_Meziskupiny.ID,0) > 0 THEN 1 ELSE 0 END as MaSpojeni" & _
                                                " FROM       SKLAD_Produkty_CIS_Meziskupiny " & _
                                                                 " LEFT JOIN  " & _
                                                                   " (SELECT  ID, ID_Meziskupina, ID_Skupina,ID_Partner FROM SKLAD_Produkty_Meziskupiny WHERE ID_Partner=" & IIDPartner & ") SKLAD_Produkty_Meziskupiny " & _
                                                                   "   ON SKLAD_Produkty_CIS_Meziskupiny.ID=SKLAD_Produkty_Meziskupiny.ID_Meziskupina " & _
                                                " ORDER BY SKLAD_Produkty_CIS_Meziskupiny.Nazev "
            End If

            cmd.Connection = Database.Connection
            oRead = cmd.ExecuteReader
            While oRead.Read = True
                ' The item key is the catalog ID as text, and Save turns it back into a number
                ' with Val.
                Dim item As New Infragistics.Win.UltraWinListView.UltraListViewItem(CStr(oRead("ID")))
                lstItems.Items.Add(item)
                item.Value = Trim(CStr(oRead("Nazev")))
                item.SubItems!Popis.Value = Trim(CStr(oRead("Popis")))
                ' The value is shown with two decimals and at least one integer digit, so 0.5
                ' displays as 0.50.
                item.SubItems!Rabat.Value = Format(cSysnum(CStr(oRead("Rabat"))), "#0.00")
                ' Appending "" turns a null into an empty string, and Val of that is 0, so the
                ' item is left unchecked.
                If Val(oRead("MaSpojeni") & "") = 1 Then
                    item.CheckState = CheckState.Checked
                Else
                    item.CheckState = CheckState.Unchecked
                End If

            End While
        Catch ex As Exception
            ' The Events interface logs the error as an event; any other interface shows a modal
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs after both success and failure, so the reader and command are closed and the
            ' list is redrawn.
            Database.Close(oRead, cmd)
            lstItems.EndUpdate()
        End Try
    End Sub
    Public Sub Save()

        Dim cmd As New SqlClient.SqlCommand
        Try
            If iIDSkupina > 0 Then
                ' The command starts with a delete of all the group's links and gets one INSERT
                ' per checked item, so a single ExecuteNonQuery sends the whole batch. For group 7
                ' with keys "3" and "5", that gives a DELETE followed by INSERTs of (3, 7, -1) and
                ' (5, 7, -1). With nothing checked, only the delete runs.
                cmd.CommandText = "DELETE    SKLAD_Produkty_Meziskupiny WHERE ID_Skupina=" & iIDSkupina & " "
                For Each vItem As Infragistics.Win.UltraWinListView.UltraListViewItem In lstItems.CheckedItems
                    cmd.CommandText += _
                        "  INSERT INTO SKLAD_Produkty_Meziskupiny (ID_Meziskupina, ID_Skupina, ID_Partner) " & _
                        " SELECT " & Val(vItem.Key) & ", " & iIDSkupina & ", -1 "

                Next
            Else
                ' Mirrors the group branch, storing -1 in ID_Skupina and the partner ID in
                ' ID_Partner.
                cmd.CommandText = "DELETE    SKLAD_Produkty_Meziskupiny WHERE ID_Partner=" & IIDPartner & " "
                For Each vItem As Infragistics.Win.UltraWinListView.UltraListViewItem In lstItems.CheckedItems
                    cmd.CommandText += _
                        "  INSERT INTO SKLAD_Produkty_Meziskupiny (ID_Meziskupina, ID_Skupina, ID_Partner) " & _
                        " SELECT " & Val(vItem.Key) & ", -1, " & IIDPartner & " "

                Next
            End If
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are reported but not rethrown, so the caller of Save cannot tell that the
            ' save failed.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Only the command needs closing here, because no reader was opened.
            Database.Close(cmd)
        End Try

    End Sub
End Class
