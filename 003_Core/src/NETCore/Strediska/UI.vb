' Fills an Infragistics combo with rows of PROVOZOVNY_CIS_Strediska and then selects one item. The
' short overload passes IDProvozovna -1 and adds no "not selected" entry, so it lists every row
' with ID above 0. The long overload can narrow the list to one ID_Provozovna and put a -1 entry
' first.
Namespace NETCore.Strediska
Public Class UI


#Region " nacteni strediska do comba "
    Public Shared Sub LoadList_Strediska(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedID As Integer)
        LoadList_Strediska(Cbo, -1, SelectedID, False, "")
    End Sub
    Public Shared Sub LoadList_Strediska(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDProvozovna As Integer, ByVal SelectedID As Integer, ByVal NotSelected As Boolean, ByVal NotSelectedText As String)
        Dim Cmd As New SqlClient.SqlCommand
        Dim DR As SqlClient.SqlDataReader = Nothing
        ' Items are appended to whatever the combo already holds; nothing is removed first.
        Try
            'add not selected 
            If NotSelected = True Then Cbo.Items.Add(-1, NotSelectedText)
            'add list
            Cmd.CommandText = "SELECT * FROM PROVOZOVNY_CIS_Strediska where ID > 0 " _
                              & IIf(IDProvozovna > 0, " AND ID_Provozovna=@IDProvozovna ", "") _
                              & "  order by Number "
            Cmd.Parameters.AddWithValue("@IDProvozovna", IDProvozovna)
            Cmd.Connection = Database.Connection
            DR = Cmd.ExecuteReader
            While DR.Read
                Dim NewItem As New Infragistics.Win.ValueListItem
                ' Concatenating with an empty string turns a NULL column into text, so a NULL ID
                ' becomes 0 through Val instead of raising an error. The item text reads "Number -
                ' Nazev", with each part trimmed.
                Cbo.Items.Add(Val(DR("ID") & ""), Trim(DR("Number") & "") & " - " & Trim(DR("Nazev") & ""))
            End While
            'add if none
            If Cbo.Items.Count = 0 Then Cbo.Items.Add(-1, "<není nastaveno>")
            'set selected
            For a As Integer = 0 To Cbo.Items.Count - 1
                ' The first item whose value equals SelectedID is selected and the Sub returns.
                ' With no match, the first item is taken: SelectedID 7 on a list holding only the
                ' -1 placeholder selects the placeholder.
                If Cbo.Items.Item(a).DataValue = SelectedID Then
                    Cbo.SelectedIndex = a
                    Exit Sub
                End If
            Next
            If Cbo.Items.Count > 0 Then Cbo.SelectedIndex = 0
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(DR, Cmd)
        End Try
    End Sub
#End Region 'nacteni strediska do comba

End Class
End Namespace
