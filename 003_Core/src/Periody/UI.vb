' Fills Infragistics combo editors with period choices (months, quarters, years, weeks and days of
' the week) and maps a month to its quarter. Every list filler follows the same steps. It clears
' the list, optionally adds a leading item with data value -1, adds items whose data value is the
' period number, and then selects the item whose data value equals Selected. The nested enum
' supplies the day values used by the day list.
Namespace Periody
Public Class UI
    ''' <summary>
    ''' Numbers the days 1 to 7, starting from Pondeli. Inside this class the name hides
    ''' System.DayOfWeek, whose numbering differs.
    ''' </summary>
    Public Enum DayOfWeek As Integer
        Pondeli = 1
        Utery = 2
        Streda = 3
        Ctvrtek = 4
        Patek = 5
        Sobota = 6
        Nedele = 7
    End Enum

   
    ''' <summary>
    ''' Months get data values 1 to 12 with Czech names, so a stored month number maps straight to
    ''' its item. If Selected matches nothing, the first item stays selected: the -1 item when
    ''' AddNullValue is True, otherwise month 1.
    ''' </summary>
    Public Shared Sub SeznamMesicu(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)

        cbo.Items.Clear()

        If AddNullValue Then cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:909#>"))

        cbo.Items.Add(1, "Leden")
        cbo.Items.Add(2, "Únor")
        cbo.Items.Add(3, "Březen")
        cbo.Items.Add(4, "Duben")
        cbo.Items.Add(5, "Květen")
        cbo.Items.Add(6, "Červen")
        cbo.Items.Add(7, "Červenec")
        cbo.Items.Add(8, "Srpen")
        cbo.Items.Add(9, "Září")
        cbo.Items.Add(10, "Říjen")
        cbo.Items.Add(11, "Listopad")
        cbo.Items.Add(12, "Prosinec")


        ' This fallback is set after all items exist. The loop below replaces it at the first
        ' matching data value and leaves the method.
        cbo.SelectedIndex = 0

        For iItem As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(iItem).DataValue = Selected Then
                cbo.SelectedIndex = iItem : Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' Uses the same scheme as SeznamMesicu, with quarters 1 to 4 captioned Q1 to Q4.
    ''' </summary>
    Public Shared Sub SeznamCtvrtleti(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)
        cbo.Items.Clear()

        If AddNullValue Then cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:909#>"))

        cbo.Items.Add(1, "Q1")
        cbo.Items.Add(2, "Q2")
        cbo.Items.Add(3, "Q3")
        cbo.Items.Add(4, "Q4")

        cbo.SelectedIndex = 0

        For iItem As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(iItem).DataValue = Selected Then
                cbo.SelectedIndex = iItem : Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' The default range runs from 1990 through 2055 inclusive, which is 66 items.
    ''' </summary>
    Public Shared Sub SeznamRoku(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)
        SeznamRoku(cbo, 1990, 2055, Selected, AddNullValue)
    End Sub

    Public Shared Sub SeznamRoku(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal RokOd As Integer, ByVal RokDo As Integer, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)

        cbo.Items.Clear()

        If AddNullValue Then cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:909#>"))
        cbo.SelectedIndex = 0


        ' The year serves as both the data value and the caption. If RokOd is greater than RokDo,
        ' no years are added.
        For i As Integer = RokOd To RokDo
            cbo.Items.Add(i, CStr(i))
        Next

        For iItem As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(iItem).DataValue = Selected Then
                cbo.SelectedIndex = iItem : Exit Sub
            End If
        Next

    End Sub

    Public Shared Sub SeznamTydnu(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Rok As Integer, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)

        cbo.Items.Clear()

        If AddNullValue Then cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:909#>"))
        cbo.SelectedIndex = 0


        ' Weeks run from 1 up to the last week number that GetWOY_LastWeek gives for Rok. A
        ' Selected value above that count matches no item, so the earlier selection stays.
        Dim LastWeek As Integer = NETCore.WorldRegions.ExchangeRates.GetWOY_LastWeek(Rok)

        For i As Integer = 1 To LastWeek
            cbo.Items.Add(i, CStr(i))
        Next

        For iItem As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(iItem).DataValue = Selected Then
                cbo.SelectedIndex = iItem : Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps 1 to 3 to Q1, 4 to 6 to Q2, 7 to 9 to Q3 and 10 to 12 to Q4, so 8 gives Q3. Any other
    ''' value reaches End Function without a Return, so the result is the enum's zero value.
    ''' </summary>
    Public Shared Function MesicToCtvrtleti(ByVal Mesic As Integer) As Enums.Ctvrtleti
        If Mesic >= 1 And Mesic <= 3 Then Return Enums.Ctvrtleti.Q1
        If Mesic >= 4 And Mesic <= 6 Then Return Enums.Ctvrtleti.Q2
        If Mesic >= 7 And Mesic <= 9 Then Return Enums.Ctvrtleti.Q3
        If Mesic >= 10 And Mesic <= 12 Then Return Enums.Ctvrtleti.Q4
    End Function

    Public Shared Sub SeznamDnuvTydnu(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer, Optional ByVal AddNullValue As Boolean = True)

        cbo.Items.Clear()

        ' Unlike the other lists, this leading item uses a literal caption instead of a translated
        ' one.
        If AddNullValue Then cbo.Items.Add(-1, "<není>")
        cbo.SelectedIndex = 0

        ' Data values come from the nested DayOfWeek enum, so Pondeli is 1 and Nedele is 7.
        cbo.Items.Add(DayOfWeek.Pondeli, "Pondělí")
        cbo.Items.Add(DayOfWeek.Utery, "Úterý")
        cbo.Items.Add(DayOfWeek.Streda, "Středa")
        cbo.Items.Add(DayOfWeek.Ctvrtek, "Čtvrtek")
        cbo.Items.Add(DayOfWeek.Patek, "Pátek")
        cbo.Items.Add(DayOfWeek.Sobota, "Sobota")
        cbo.Items.Add(DayOfWeek.Nedele, "Neděla")

        For iItem As Integer = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(iItem).DataValue = Selected Then
                cbo.SelectedIndex = iItem : Exit Sub
            End If
        Next

    End Sub


End Class
End Namespace
