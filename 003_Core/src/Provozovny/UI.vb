' Fills an Infragistics combo box with establishments from the PROVOZOVNY table, then selects the
' item whose ID matches the requested one. The query uses the shared database connection. The
' reader and command are closed in Finally, whether the load succeeds, exits early or fails.
Namespace Provozovny
Public Class UI
    Public Shared Sub SeznamProvozovnen(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectID As Integer)
        Dim SQLCmd As New SqlClient.SqlCommand

        Dim DbR As SqlClient.SqlDataReader
        Try

            ' Each row shows the number and name joined by " - ", and its ID is the item's
            ' DataValue. Rows are sorted by number, and they are added after any items the combo
            ' already holds.
            SQLCmd.CommandText = "SELECT " & _
                                 "    ID, " & _
                                 "           (Cislo + ' - ' + Nazev) as Provozovna " & _
                                 "FROM " & _
                                 "      PROVOZOVNY " & _
                                 "ORDER BY " & _
                                 "  Cislo "
            SQLCmd.Connection = Core.NETCore.Database.Connection
            DbR = SQLCmd.ExecuteReader
            Do While DbR.Read
                Dim Lst As New Infragistics.Win.ValueListItem
                Lst.DisplayText = Trim(DbR("Provozovna") & "")
                Lst.DataValue = DbR("ID")
                Cbo.Items.Add(Lst)
            Loop
            ' The -1 placeholder is added only when the combo held no items and the query returned
            ' no rows.
            If Cbo.Items.Count = 0 Then
                Cbo.Items.Add(-1, "<není nastaveno>")
            End If
            Dim X As Integer
            For X = 0 To Cbo.Items.Count - 1
                ' If SelectID is 5 and the third item carries ID 5, index 2 is selected and the
                ' sub exits. Finally still closes the reader.
                If Cbo.Items(X).DataValue = SelectID Then
                    Cbo.SelectedIndex = X
                    Exit Sub
                End If
            Next X
            ' When no item matches, the first item is selected.
            If Cbo.Items.Count > 0 Then
                Cbo.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Events-interface users get the error logged as a private event, others see a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Core.NETCore.Database.Close(DbR, SQLCmd)
        End Try
    End Sub
End Class
End Namespace
