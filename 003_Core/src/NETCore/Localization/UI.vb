' Fills a combo editor with the four languages and selects the item whose value equals the given
' language, falling back to the first entry.
Imports Infragistics.Win.UltraWinEditors
Imports Core.NETCore.Localization.Translator

Namespace NETCore.Localization
Public Class UI

    Public Shared Sub LoadList_Languages(ByVal cbo As UltraComboEditor, ByVal Selected As Languages)
        cbo.Items.Clear()

        cbo.Items.Add(Languages.CZ, "Česky")
        cbo.Items.Add(Languages.PL, "Polski")
        cbo.Items.Add(Languages.SK, "Slovensky")
        cbo.Items.Add(Languages.UK, "English (UK)")

        For i As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items(i).DataValue = Selected Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' Reached only when no item matched Selected; index 0 is the CZ entry added first.
        cbo.SelectedIndex = 0
    End Sub

End Class
End Namespace
