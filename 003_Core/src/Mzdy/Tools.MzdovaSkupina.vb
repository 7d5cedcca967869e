' Fills a combo box with the wage groups from MZDY_CIS_Skupiny, sorted by name and placed after a
' leading -1 item. It then selects the item whose DataValue equals SelectID, or the first item if
' none matches.
Imports Core.CurrentConnection
Imports Core.NETCore.UserInterface

Namespace Mzdy
Public Class UI
    Public Shared Sub SeznamMzdoveSkupiny(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectID As Integer = -1)

        Try

            Dim i As Integer
            Dim rs As New ADODB.Recordset
            Dim itm As Infragistics.Win.ValueListItem

            ' A forward-only, read-only cursor is enough, because each row is read once in order.
            rs.Open("SELECT     * FROM MZDY_CIS_Skupiny order by   Nazev", Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

            Cbo.Items.Clear()
            Cbo.Items.Add(-1, "<není>")
            While rs.EOF = False
                itm = New Infragistics.Win.ValueListItem

                itm.DisplayText = Trim(rs.Fields("Nazev").Value & "")
                itm.DataValue = rs.Fields("ID").Value

                Cbo.Items.Add(itm)

                rs.MoveNext()
            End While

            rs.Close()

            ' The default SelectID of -1 matches the leading item, so that item is selected when
            ' no group is requested.
            For i = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = SelectID Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next

            If Cbo.Items.Count > 0 Then Cbo.SelectedIndex = 0

        Catch
            ' Errors are passed to RaiseErr, and the combo box may be left with a partly filled
            ' list.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)

        End Try
    End Sub

End Class
End Namespace
