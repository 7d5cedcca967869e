' Rebuilds a combo box of message recipients and keeps the previously selected user if that user
' is still listed. A gray italic -1 entry always comes first, and when the system is not online it
' is the only entry. Otherwise two queries run on one shared command. The first adds users present
' in _Sysevents_Users in normal style. The second adds non-archived users with ID above 0 and
' Je_Uzivatel 1 who have no such row, marked OFF-LINE in gray italic. Errors are reported but not
' rethrown, and the earlier selection is restored afterwards.
Imports Core.CoreProperties
Imports Core.Enums

Namespace Komunikator
Public Class UI

    ''' <summary>
    ''' Naplni combobox aktualne online usery pro odesílání zpráv
    ''' </summary>
    Public Shared Sub GetOnlineUserList(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor)

        Dim i As Integer
        Dim xDataReader As System.Data.SqlClient.SqlDataReader
        Dim cmd As System.Data.SqlClient.SqlCommand

        ' Holds the DataValue of the current selection so it can be restored after Clear; the
        ' default -1 matches the placeholder item.
        Dim pSelectID As Integer = -1

        If cbo.Items.Count > 0 And Not cbo.SelectedItem Is Nothing Then pSelectID = cbo.SelectedItem.DataValue

        cbo.Items.Clear()

        With cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:958#>"))
            .Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            .Appearance.ForeColor = Drawing.Color.Gray
        End With

        ' Index 0 is the placeholder here, because no other item has been added yet.
        If CoreState.State <> Enums.SystemState.SystemOnline Then
            'V režimu OFFLINE nelze dohledávat uživatele na jiných počítačích.
            cbo.SelectedIndex = 0
            Exit Sub
        End If

        cmd = New System.Data.SqlClient.SqlCommand

        ' Rows whose State is 3 stay in the list with a suffix added to the name, and they keep
        ' normal styling, unlike the second group.
        Try
            'Komu lze odepsat
            cmd.CommandText = "SELECT      ID_Uzivatel, " & _
                              "           '' as Ikona, " & _
                              "           Datum, " & _
                              "           Stanice, " & _
                              "           CASE WHEN State=" & 3 & " THEN v_UZIVATELE_Jmeno.Uzivatel + ' (není online)' " & _
                              "ELSE v_UZIVATELE_Jmeno.Uzivatel END as Uzivatel " & _
                              "FROM       _Sysevents_Users " & _
                              "           JOIN v_UZIVATELE_Jmeno ON _Sysevents_Users.ID_Uzivatel=v_UZIVATELE_Jmeno.ID " & _
                              "ORDER BY   v_UZIVATELE_Jmeno.Uzivatel"
            cmd.Connection = NETCore.Database.Connection
            xDataReader = cmd.ExecuteReader

            Do While xDataReader.Read
                Dim itm As Infragistics.Win.ValueListItem = cbo.Items.Add(xDataReader("ID_Uzivatel"), xDataReader("Uzivatel"))
            Loop

            ' The first reader has to be closed before the same command runs the second query on
            ' the connection.
            NETCore.Database.Close(xDataReader, cmd)

            'Komu nelze odepsat
            cmd.CommandText = "SELECT    v_UZIVATELE_Jmeno.ID as ID_Uzivatel, " & _
                              "           '' as Ikona, " & _
                              "           v_UZIVATELE_Jmeno.Uzivatel + ' (OFF-LINE)' as Uzivatel " & _
                              "FROM        v_UZIVATELE_Jmeno " & _
                              "            LEFT JOIN " & _
                              "            _Sysevents_Users " & _
                              "            ON _Sysevents_Users.ID_Uzivatel=v_UZIVATELE_Jmeno.ID " & _
                              "WHERE       _Sysevents_Users.ID_Uzivatel is null AND " & _
                              "            v_UZIVATELE_Jmeno.Je_Archivovan=0 AND " & _
                              "            v_UZIVATELE_Jmeno.ID>0 AND " & _
                              "            v_UZIVATELE_Jmeno.Je_Uzivatel=1 " & _
                              "ORDER BY    v_UZIVATELE_Jmeno.Uzivatel"

            cmd.Connection = NETCore.Database.Connection
            xDataReader = cmd.ExecuteReader

            Do While xDataReader.Read
                Dim itm As Infragistics.Win.ValueListItem = cbo.Items.Add(xDataReader("ID_Uzivatel"), xDataReader("Uzivatel"))
                itm.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                itm.Appearance.ForeColor = Drawing.Color.Gray
            Loop
        Catch ex As Exception
            ' Failures are only reported, as a private text event in the Events interface and in a
            ' message box otherwise; the list keeps whatever items were added before the error.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Closes the reader that was opened last, whether the loop finished or failed part
            ' way.
            NETCore.Database.Close(xDataReader, cmd)
        End Try

        ' Example: if user 42 was selected and appears in either query, that item is selected
        ' again; if user 42 is gone, index 0, the placeholder, is selected.
        For i = 0 To cbo.Items.Count - 1
            If cbo.Items(i).DataValue = pSelectID Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        cbo.SelectedIndex = 0
    End Sub

End Class
End Namespace
