' Works like the price-level helpers but on GLOBAL_PriceAreas, with one addition. Every list
' starts with an entry whose value is -1 and whose text comes from Translator under a fixed key,
' and CenovaOblast.Nazev answers -1 with that same text without querying. Callers can therefore
' treat -1 as a valid choice alongside the table's IDs. UI fills combos and collections and opens
' the frmListCenoveOblasti picker, while CenovaOblast looks up one area's name.
Namespace NETCore.CenoveOblasti
Public Class UI
    ''' <summary>
    ''' The -1 entry is added before the query, so it sits at index 0 and the default SelectedItem
    ''' of -1 selects it. IDs pass through Val, so DataValue holds a Double. The later comparison
    ''' with the Integer SelectedItem is numeric, so ID 3 stored as 3.0 still matches SelectedItem
    ''' 3.
    ''' </summary>
    Public Shared Sub GetList(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectedItem As Integer = -1)
        cBox.Items.Clear()
        Dim lvi As Infragistics.Win.ValueListItem
        lvi = New Infragistics.Win.ValueListItem
        lvi.DisplayText = Translator.LocalizedStringByKey("<LS:2563#>")
        lvi.DataValue = -1
        cBox.Items.Add(lvi)
        Dim cmd As New SqlClient.SqlCommand("SELECT * from GLOBAL_PriceAreas with (nolock) ORDER BY ID", Database.Connection)

        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader
        While reader.Read
            lvi = New Infragistics.Win.ValueListItem
            lvi.DisplayText = Microsoft.VisualBasic.Trim(reader("Nazev") & "")
            lvi.DataValue = Val(reader("ID") & "")
            cBox.Items.Add(lvi)
        End While
        Database.Close(reader, cmd)

        For i As Integer = 0 To cBox.Items.Count - 1
            If cBox.Items(i).DataValue = SelectedItem Then
                cBox.SelectedIndex = i
                Exit Sub
            End If
        Next


        If cBox.Items.Count > 0 Then cBox.SelectedIndex = 0 Else cBox.Enabled = False
    End Sub
    ''' <summary>
    ''' The key "-1" is taken by the leading entry, so an area row with ID -1 would make Add throw.
    ''' The remaining IDs follow in ascending order, each keyed by itself.
    ''' </summary>
    Public Shared Function GetAreaList() As Microsoft.VisualBasic.Collection
        Dim Seznam As New Microsoft.VisualBasic.Collection
        Seznam.Add(-1, CInt(-1), Nothing, Nothing)
        Dim cmd As New SqlClient.SqlCommand("SELECT ID from GLOBAL_PriceAreas with (nolock) ORDER BY ID", Database.Connection)
        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader
        While reader.Read
            Seznam.Add(reader("ID"), reader("ID"), Nothing, Nothing)
        End While
        Database.Close(reader, cmd)
        Return Seznam
    End Function
    ''' <summary>
    ''' Returns the ID chosen in the modal picker when the dialog ends with OK, and -1 for any other
    ''' result.
    ''' </summary>
    Public Shared Function List(ByVal SelectedID As Integer) As Integer
        Dim frm As New frmListCenoveOblasti(SelectedID)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Return frm.iIDSelected Else Return -1
    End Function

End Class

Public Class CenovaOblast
    Public Shared ReadOnly Property Nazev(ByVal ID As Integer) As String
        Get
            Try
                ' -1 is answered before any SQL runs, so the name matches the text GetList shows
                ' for the leading entry.
                If ID = -1 Then Return Translator.LocalizedStringByKey("<LS:2563#>")
                Dim cmd As New SqlClient.SqlCommand("SELECT Nazev from GLOBAL_PriceAreas with (nolock) where ID=" & ID, Database.Connection)
                Nazev = Microsoft.VisualBasic.Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Nazev = ""
            End Try
        End Get
    End Property
End Class
End Namespace
