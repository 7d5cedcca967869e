' Fills Infragistics combo boxes with fixed lists of types and then selects the entry matching a
' given value. Each item's DataValue is an Enums member and its text comes from LocalizedString.
' Both subs clear the list first, so calling them again rebuilds it rather than appending
' duplicates.
Namespace Vyroba
Public Class UI
    Public Shared Sub GetList_TypyVyrobku(ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        Try
            cBoxInfrag.Items.Clear()

            cBoxInfrag.Items.Add(Enums.TypVyrobku.Vyrobek, LocalizedString("<LS:936#>"))
            cBoxInfrag.Items.Add(Enums.TypVyrobku.JednoduchaMontaz, LocalizedString("<LS:937#>"))

            ' A value of -1 means no preselection and picks the first item. A value found in no
            ' item also falls back to index 0.
            If Selected = -1 Then
                cBoxInfrag.SelectedIndex = 0
            ElseIf Selected <> -1 Then
                For i As Integer = 0 To cBoxInfrag.Items.Count - 1
                    If cBoxInfrag.Items(i).DataValue = Selected Then
                        cBoxInfrag.SelectedIndex = i
                        cBoxInfrag.Refresh()
                        ' Exit Sub returns early, so the Refresh after the Try block runs only on
                        ' the fallback paths.
                        Exit Sub
                    End If
                Next
                cBoxInfrag.SelectedIndex = 0
            Else
                cBoxInfrag.SelectedIndex = 0
            End If
        Catch : Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False) : Exit Sub : End Try
        cBoxInfrag.Refresh()
    End Sub


    Public Shared Sub GetList_TypyDilu(ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        Try
            cBoxInfrag.Items.Clear()

            cBoxInfrag.Items.Add(Enums.TypDilu.Produkt, LocalizedString("<LS:938#>"))
            cBoxInfrag.Items.Add(Enums.TypDilu.Vyrobek, LocalizedString("<LS:939#>"))
            cBoxInfrag.Items.Add(Enums.TypDilu.Sluzba, LocalizedString("<LS:940#>"))

            If Selected = -1 Then
                cBoxInfrag.SelectedIndex = 0
            ElseIf Selected <> -1 Then
                For i As Integer = 0 To cBoxInfrag.Items.Count - 1
                    ' For example, passing the value of Enums.TypDilu.Sluzba matches the third
                    ' item and selects index 2.
                    If cBoxInfrag.Items(i).DataValue = Selected Then
                        cBoxInfrag.SelectedIndex = i
                        cBoxInfrag.Refresh()
                        Exit Sub
                    End If
                Next
                cBoxInfrag.SelectedIndex = 0
            Else
                cBoxInfrag.SelectedIndex = 0
            End If
        Catch : Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False) : Exit Sub : End Try
        cBoxInfrag.Refresh()
    End Sub

End Class
End Namespace
