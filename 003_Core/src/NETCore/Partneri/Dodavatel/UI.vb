' Fills a combo with goods-supplier contacts in name order, optionally after a placeholder, then
' selects the item matching SelectedID or else the first item.
Namespace NETCore.Partneri.Dodavatel
Public Class UI
    Public Shared Sub GetList_Dodavatele(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedID As Integer, ByVal ViewShortcut As Boolean, ByVal NotSelectedValue As Boolean)
        cbo.Items.Clear()
        ' Value -1 lets a SelectedID of -1 select this placeholder.
        If NotSelectedValue Then cbo.Items.Add(-1, "<není vybrán dodavatel>")

        Dim Sql As New SqlClient.SqlCommand("SELECT v_KONTAKTY_Nazev.ID,v_KONTAKTY_Nazev.Nazev , v_KONTAKTY_Nazev.Dodavatel_Zkratka FROM v_KONTAKTY_Nazev with (nolock) JOIN SYSTEM_Kontakty with (nolock) ON  SYSTEM_Kontakty.ID=v_KONTAKTY_Nazev.ID WHERE SYSTEM_Kontakty.JeDodavatel_Zbozi=1 ORDER BY v_KONTAKTY_Nazev.Nazev", Database.Connection)
        Dim rd As SqlClient.SqlDataReader = Nothing
        Try
            rd = Sql.ExecuteReader
            While rd.Read
                ' With ViewShortcut, the text is the shortcut, " - ", then the name.
                cbo.Items.Add(rd("ID"), IIf(ViewShortcut, rd("Dodavatel_Zkratka") & " - ", "") & rd("Nazev"))
            End While
        Finally
            ' Runs even when reading fails, closing the reader and command.
            Database.Close(rd, Sql)
        End Try
        For i As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(i).DataValue = SelectedID Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' Reached only if no item matched SelectedID; an empty list gets no selection set.
        If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
    End Sub
End Class
End Namespace
