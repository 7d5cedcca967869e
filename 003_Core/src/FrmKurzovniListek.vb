' Shows exchange rates for a chosen period and lets the user page through days, weeks, months,
' quarters or years. The constructor fills the period-type list and every selector combo around
' the current date, then calls Nacist. Nacist shows the panel for the chosen period type and
' reloads the Synaptic_Kurzy_Platne4 grid with that period's values. The selector handlers and the
' Prev, Next and current-period buttons all end in Nacist, directly or through a combo change, and
' SetButtonLyout then enables the arrows by the selectors' bounds. The period type and the
' dynamic-rate options are read from and written back to Setting.SettingForMenaKurz.
Imports Core.NETCore, Core.NETCore.UserInterface, Core.NETCore.WorldRegions
Public Class FrmKurzovniListek
    ''' <summary>
    ''' Guards the change handlers below. It becomes True only at the end of the constructor and is
    ''' dropped briefly by btnAktual_Click, so selector changes made by code during setup or refills
    ''' neither trigger Nacist nor overwrite the saved settings.
    ''' </summary>
    Private Loaded As Boolean = False
    Public Sub New()

        ' Tato metoda je vyžadována pro Návrháře Windows Form.
        InitializeComponent()

        Try
            Application.DoEvents()
            ' The wait cursor is set on both this form and the main form, and DoEvents on each
            ' side lets the cursor change paint before the slow loading starts; Finally restores
            ' both cursors even after an error.
            Me.Cursor = Cursors.WaitCursor
            MainForm.GetNew.SetCursor(Cursors.WaitCursor)
            Application.DoEvents()

            ' Restores the last used period type and must run before Nacist or any other code that
            ' reads CboTypKurzu.SelectedItem.
            NacistTypObdobi(Setting.SettingForMenaKurz.ObdobiKurzu)

            'každý ochranný kurz načteme bez ohledu na případné propojení kousající se datumu pořízení DOKUMENTU
            'nebo jiného kousajícího se datumu
            Synaptic_Kurzy_Ochranne1.Nacist()

            ' Single-day selection fits AfterActiveDayChanged, which loads Synaptic_Kurzy1 for
            ' exactly one date.
            UltraCalendarInfo1.SelectTypeDay = Infragistics.Win.UltraWinSchedule.SelectType.Single
            'Vybraný (aktivní) den
            UltraCalendarInfo1.ActivateDay(Now)
            'Omezení dat, která lze vybírat
            UltraCalendarInfo1.MaxDate = Now.AddDays(1)

            dtDenniKurz.Value = Now
            ' All period selectors start at today. Each year list runs from ten years back to
            ' twenty years ahead, and these list ends are the bounds SetButtonLyout checks. The
            ' week list is built for the current year with the current week from GetWOY_WeekNumber
            ' selected.
            Periody.UI.SeznamMesicu(Me.cboMesicni_Mesic, Now.Month, False)
            Periody.UI.SeznamRoku(Me.cboMesicni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Periody.UI.SeznamCtvrtleti(Me.cboKvartalni_Kvartal, Periody.UI.MesicToCtvrtleti(Now.Month), False)
            Periody.UI.SeznamRoku(Me.cboKvartalni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Periody.UI.SeznamRoku(Me.cboRocni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Periody.UI.SeznamRoku(Me.cboTydenni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Periody.UI.SeznamTydnu(Me.cboTydenni_Tyden, Now.Year, ExchangeRates.GetWOY_WeekNumber(Now), False)

            Me.chkDynamicke.Checked = Setting.SettingForMenaKurz.DynamicRate
            ' Any DynamicRateType other than these two leaves the checkbox as the designer set it.
            ' chkUseLastDayPrevPeriod_CheckedChanged writes the reverse mapping.
            Select Case Setting.SettingForMenaKurz.DynamicRateType
                Case ExchangeRates.ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                    Me.chkUseLastDayPrevPeriod.Checked = False
                Case ExchangeRates.ExchangeRatePeriodSelection.LastDayPreviousPeriod
                    Me.chkUseLastDayPrevPeriod.Checked = True
            End Select

            ' First grid load. Loaded is still False here, so the combo and checkbox changes above
            ' neither reloaded the grid nor wrote the settings back.
            Nacist()
        Catch ex As Exception
            ' Users of the Events interface get the error as an event, others get a message box;
            ' Nacist reports the same way.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Application.DoEvents()
            Me.Cursor = Cursors.Default
            MainForm.GetNew.SetCursor(Cursors.Default)
            Application.DoEvents()
        End Try

        ' Outside the Try, so the handlers become active even when loading failed.
        Loaded = True
    End Sub
    ''' <summary>
    ''' Adds a -1 entry first, then the five period types, and selects the entry whose value equals
    ''' SelectedID. If none matches, index 0 (the -1 entry) stays selected and Nacist takes its Case
    ''' Else branch. Setting SelectedIndex raises ValueChanged, which is ignored while Loaded is
    ''' False, so the saved type is not rewritten.
    ''' </summary>
    Private Sub NacistTypObdobi(ByVal SelectedID As Integer)

        Me.CboTypKurzu.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1285#>"))
        Me.CboTypKurzu.Items.Add(Periody.Enums.Perioda.Den, Translator.LocalizedStringByKey("<LS:1286#>"))
        Me.CboTypKurzu.Items.Add(Periody.Enums.Perioda.Tyden, Translator.LocalizedStringByKey("<LS:1287#>"))
        Me.CboTypKurzu.Items.Add(Periody.Enums.Perioda.Mesic, Translator.LocalizedStringByKey("<LS:1288#>"))
        Me.CboTypKurzu.Items.Add(Periody.Enums.Perioda.Ctvrtleti, Translator.LocalizedStringByKey("<LS:1289#>"))
        Me.CboTypKurzu.Items.Add(Periody.Enums.Perioda.Rok, Translator.LocalizedStringByKey("<LS:1290#>"))

        Me.CboTypKurzu.SelectedIndex = 0
        For i = 0 To Me.CboTypKurzu.Items.Count - 1
            If Me.CboTypKurzu.Items(i).DataValue = SelectedID Then
                Me.CboTypKurzu.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides all five panels, shows only the one for the selected type and reloads
    ''' Synaptic_Kurzy_Platne4. From the call sites, the arguments are period, day, month, quarter,
    ''' year and week, with -1 for the parts that period does not use. For example, month 3 of year
    ''' Y gives (Mesic, -1, 3, -1, Y, -1).
    ''' </summary>
    Private Sub Nacist()
        Try
            pnDenniKurz.Visible = False
            pnKvartalniKurz.Visible = False
            pnMesicniKurz.Visible = False
            pnRocniKurz.Visible = False
            pnTydenniKurz.Visible = False
            ' Re-enabled on every call because the Case Else branch disables it.
            Synaptic_Kurzy_Platne4.Enabled = True
            Select Case CboTypKurzu.SelectedItem.DataValue
                Case Periody.Enums.Perioda.Den
                    pnDenniKurz.Visible = True
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Den, CDate(dtDenniKurz.Value).Day, CDate(dtDenniKurz.Value).Month, -1, CDate(dtDenniKurz.Value).Year, -1)
                Case Periody.Enums.Perioda.Mesic
                    pnMesicniKurz.Visible = True
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Mesic, -1, CInt(cboMesicni_Mesic.SelectedItem.DataValue), -1, CInt(cboMesicni_Rok.SelectedItem.DataValue), -1)
                Case Periody.Enums.Perioda.Ctvrtleti
                    pnKvartalniKurz.Visible = True
                    Select Case cboKvartalni_Kvartal.SelectedItem.DataValue
                        Case Periody.Enums.Ctvrtleti.Q1
                        Case Periody.Enums.Ctvrtleti.Q2
                        Case Periody.Enums.Ctvrtleti.Q3
                        Case Periody.Enums.Ctvrtleti.Q4
                    End Select
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Ctvrtleti, -1, -1, CInt(cboKvartalni_Kvartal.SelectedItem.DataValue), CInt(cboKvartalni_Rok.SelectedItem.DataValue), -1)
                Case Periody.Enums.Perioda.Rok
                    pnRocniKurz.Visible = True
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Rok, -1, -1, -1, CInt(cboRocni_Rok.SelectedItem.DataValue), -1)
                Case Periody.Enums.Perioda.Tyden
                    pnTydenniKurz.Visible = True
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Tyden, -1, -1, -1, CInt(cboTydenni_Rok.SelectedItem.DataValue), CInt(cboTydenni_Tyden.SelectedItem.DataValue))
                ' The -1 entry from NacistTypObdobi: no panel is shown, and the grid is disabled
                ' and loaded as Den with every part -1.
                Case Else
                    Synaptic_Kurzy_Platne4.Enabled = False
                    Synaptic_Kurzy_Platne4.Nacist(Periody.Enums.Perioda.Den, -1, -1, -1, -1, -1)
            End Select
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' In Finally so the arrows and tab visibility are refreshed even after a load error.
            SetButtonLyout()
        End Try
    End Sub
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
        Synaptic_Kurzy1.Nacist(e.Start)
    End Sub

    ''' <summary>
    ''' This and the handlers below reload only after construction; while Loaded is False, the
    ''' change comes from code filling or setting the lists.
    ''' </summary>
    Private Sub dtDenniKurz_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDenniKurz.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboMesicni_Rok_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMesicni_Rok.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboMesicni_Mesic_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMesicni_Mesic.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboKvartalni_Rok_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKvartalni_Rok.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboKvartalni_Kvartal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKvartalni_Kvartal.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboRocni_Rok_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRocni_Rok.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboTydenni_Tyden_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTydenni_Tyden.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub cboTydenni_Rok_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTydenni_Rok.ValueChanged
        If Loaded = False Then Exit Sub
        Nacist()
    End Sub

    Private Sub CboTypKurzu_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboTypKurzu.ValueChanged
        If Loaded = False Then Exit Sub
        ' Saved before Nacist, so the form reopens on this type even if the load then fails.
        Setting.SettingForMenaKurz.ObdobiKurzu = CInt(CboTypKurzu.SelectedItem.DataValue)
        Nacist()
    End Sub

    ''' <summary>
    ''' Moves the selection one period back. Each selector change raises its ValueChanged handler,
    ''' which calls Nacist, so the grid reloads through those handlers and not here.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Select Case CboTypKurzu.SelectedItem.DataValue
            Case Periody.Enums.Perioda.Den
                dtDenniKurz.Value = CDate(dtDenniKurz.Value).AddDays(-1)
            Case Periody.Enums.Perioda.Mesic
                If cboMesicni_Mesic.SelectedItem.DataValue > 1 Then
                    cboMesicni_Mesic.SelectedIndex -= 1
                ElseIf cboMesicni_Mesic.SelectedItem.DataValue = 1 Then
                    ' From month 1 the year steps back first, then index 11 selects the twelfth
                    ' month. This relies on the month list holding months 1 to 12 in order, as
                    ' btnNext's steps also do. The grid loads twice, first month 1 of the earlier
                    ' year and then month 12.
                    cboMesicni_Rok.SelectedIndex -= 1
                    cboMesicni_Mesic.SelectedIndex = 11
                End If
            Case Periody.Enums.Perioda.Ctvrtleti
                If cboKvartalni_Kvartal.SelectedItem.DataValue > 1 Then
                    cboKvartalni_Kvartal.SelectedIndex -= 1
                ElseIf cboKvartalni_Kvartal.SelectedItem.DataValue = 1 Then
                    ' The same wrap for quarters, with index 3 selecting the fourth quarter.
                    cboKvartalni_Rok.SelectedIndex -= 1
                    cboKvartalni_Kvartal.SelectedIndex = 3
                End If
            Case Periody.Enums.Perioda.Rok
                cboRocni_Rok.SelectedIndex -= 1
            Case Periody.Enums.Perioda.Tyden
                ' At the first week, the year steps back if an earlier year exists; otherwise a
                ' message is shown and nothing changes. The week list is then rebuilt for that
                ' year with its last week from GetWOY_LastWeek selected, because years can differ
                ' in week count.
                If cboTydenni_Tyden.SelectedIndex = 0 Then
                    If cboTydenni_Rok.SelectedIndex > 0 Then
                        cboTydenni_Rok.SelectedIndex -= 1
                    Else
                        MsgBox("Jste na první podporované hodnotě.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Periody.UI.SeznamTydnu(cboTydenni_Tyden, CInt(cboTydenni_Rok.SelectedItem.DataValue), ExchangeRates.GetWOY_LastWeek(CInt(cboTydenni_Rok.SelectedItem.DataValue)), False)
                Else
                    cboTydenni_Tyden.SelectedIndex -= 1
                End If
        End Select
        ' Only the arrows are refreshed here; the reload already happened in the change handlers.
        SetButtonLyout()
    End Sub
    ''' <summary>
    ''' Mirrors btnPrev_Click one period forward, with reloads again coming from the selectors'
    ''' change handlers.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case CboTypKurzu.SelectedItem.DataValue
            Case Periody.Enums.Perioda.Den
                dtDenniKurz.Value = CDate(dtDenniKurz.Value).AddDays(1)
            Case Periody.Enums.Perioda.Mesic
                If cboMesicni_Mesic.SelectedItem.DataValue < 12 Then
                    cboMesicni_Mesic.SelectedIndex += 1
                ElseIf cboMesicni_Mesic.SelectedItem.DataValue = 12 Then
                    cboMesicni_Rok.SelectedIndex += 1
                    cboMesicni_Mesic.SelectedIndex = 0
                End If
            Case Periody.Enums.Perioda.Ctvrtleti
                If cboKvartalni_Kvartal.SelectedItem.DataValue < 4 Then
                    cboKvartalni_Kvartal.SelectedIndex += 1
                ElseIf cboKvartalni_Kvartal.SelectedItem.DataValue = 4 Then
                    cboKvartalni_Rok.SelectedIndex += 1
                    cboKvartalni_Kvartal.SelectedIndex = 0
                End If
            Case Periody.Enums.Perioda.Rok
                cboRocni_Rok.SelectedIndex += 1
            Case Periody.Enums.Perioda.Tyden
                ' At the last week, the year steps forward if a later year exists, and the week
                ' list is rebuilt for it starting at week 1.
                If cboTydenni_Tyden.SelectedIndex = cboTydenni_Tyden.Items.Count - 1 Then
                    If cboTydenni_Rok.SelectedIndex < cboTydenni_Rok.Items.Count - 1 Then
                        cboTydenni_Rok.SelectedIndex += 1
                    Else
                        MsgBox("Jste na poslední podporované hodnotě.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Periody.UI.SeznamTydnu(cboTydenni_Tyden, CInt(cboTydenni_Rok.SelectedItem.DataValue), 1, False)
                Else
                    cboTydenni_Tyden.SelectedIndex += 1
                End If
        End Select
        SetButtonLyout()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' For month, quarter and week, Prev is disabled only when both the period and the year combos
    ''' are at index 0, and Next only when both are at their last index. For example, month index 0
    ''' with year index 0 disables Prev, while month index 0 with year index 1 keeps it enabled. A
    ''' day keeps both arrows on. The -1 type matches no case, so the arrows keep their previous
    ''' state.
    ''' </summary>
    Private Sub SetButtonLyout()
        Select Case CboTypKurzu.SelectedItem.DataValue
            Case Periody.Enums.Perioda.Den
                btnNext.Enabled = True
                btnPrev.Enabled = True
            Case Periody.Enums.Perioda.Mesic
                If cboMesicni_Mesic.SelectedIndex = 0 And cboMesicni_Rok.SelectedIndex = 0 Then
                    btnPrev.Enabled = False
                Else
                    btnPrev.Enabled = True
                End If
                If cboMesicni_Mesic.SelectedIndex = cboMesicni_Mesic.Items.Count - 1 And cboMesicni_Rok.SelectedIndex = cboMesicni_Rok.Items.Count - 1 Then
                    btnNext.Enabled = False
                Else
                    btnNext.Enabled = True
                End If
            Case Periody.Enums.Perioda.Ctvrtleti
                If cboKvartalni_Kvartal.SelectedIndex = 0 And cboKvartalni_Rok.SelectedIndex = 0 Then
                    btnPrev.Enabled = False
                Else
                    btnPrev.Enabled = True
                End If
                If cboKvartalni_Kvartal.SelectedIndex = cboKvartalni_Kvartal.Items.Count - 1 And cboKvartalni_Rok.SelectedIndex = cboKvartalni_Rok.Items.Count - 1 Then
                    btnNext.Enabled = False
                Else
                    btnNext.Enabled = True
                End If
            Case Periody.Enums.Perioda.Rok
                If cboRocni_Rok.SelectedIndex = 0 Then
                    btnPrev.Enabled = False
                Else
                    btnPrev.Enabled = True
                End If
                If cboRocni_Rok.SelectedIndex = cboRocni_Rok.Items.Count - 1 Then
                    btnNext.Enabled = False
                Else
                    btnNext.Enabled = True
                End If
            Case Periody.Enums.Perioda.Tyden
                If cboTydenni_Tyden.SelectedIndex = 0 And cboTydenni_Rok.SelectedIndex = 0 Then
                    btnPrev.Enabled = False
                Else
                    btnPrev.Enabled = True
                End If
                If cboTydenni_Tyden.SelectedIndex = cboTydenni_Tyden.Items.Count - 1 And cboTydenni_Rok.SelectedIndex = cboTydenni_Rok.Items.Count - 1 Then
                    btnNext.Enabled = False
                Else
                    btnNext.Enabled = True
                End If
        End Select
        ' The first tab of UltraTabControl3 is hidden while the dynamic rate is on, and its
        ' visibility is refreshed on every call.
        If chkDynamicke.Checked Then
            UltraTabControl3.Tabs(0).Visible = False
        Else
            UltraTabControl3.Tabs(0).Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Resets only the currently selected period's selectors to today. Loaded is set False so the
    ''' refills do not reload the grid once per combo, and a single Nacist runs afterwards. For the
    ''' -1 type nothing is reset, but the grid still reloads.
    ''' </summary>
    Private Sub btnAktual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktual.Click
        Loaded = False
        Select Case CboTypKurzu.SelectedItem.DataValue
            Case Periody.Enums.Perioda.Den
                ' Because Loaded is False, this date change does not reload the grid here.
                dtDenniKurz.Value = Now
            Case Periody.Enums.Perioda.Mesic
                Periody.UI.SeznamMesicu(Me.cboMesicni_Mesic, Now.Month, False)
                Periody.UI.SeznamRoku(Me.cboMesicni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Case Periody.Enums.Perioda.Ctvrtleti
                Periody.UI.SeznamCtvrtleti(Me.cboKvartalni_Kvartal, Periody.UI.MesicToCtvrtleti(Now.Month), False)
                Periody.UI.SeznamRoku(Me.cboKvartalni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Case Periody.Enums.Perioda.Rok
                Periody.UI.SeznamRoku(Me.cboRocni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
            Case Periody.Enums.Perioda.Tyden
                Periody.UI.SeznamRoku(Me.cboTydenni_Rok, Now.Year - 10, Now.Year + 20, Now.Year, False)
                Periody.UI.SeznamTydnu(Me.cboTydenni_Tyden, Now.Year, ExchangeRates.GetWOY_WeekNumber(Now), False)
        End Select
        Loaded = True
        Nacist()
    End Sub

    Private Sub UltraCalendarInfo1_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles UltraCalendarInfo1.AfterActiveDayChanged
        ' The calendar's active day loads Synaptic_Kurzy1 for that single date, independently of
        ' the period selectors.
        Synaptic_Kurzy1.Nacist(e.Day.Date)
    End Sub
    Private Sub chkDynamicke_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDynamicke.CheckedChanged
        If Loaded = False Then Exit Sub
        ' Saves the option and updates only the tab visibility; the grid is not reloaded.
        Setting.SettingForMenaKurz.DynamicRate = chkDynamicke.Checked
        SetButtonLyout()
    End Sub

    Private Sub chkUseLastDayPrevPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseLastDayPrevPeriod.CheckedChanged
        If Loaded = False Then Exit Sub
        ' Checked maps to LastDayPreviousPeriod and unchecked to FirstDayCurrentPeriod, the
        ' reverse of the constructor's mapping.
        If chkUseLastDayPrevPeriod.Checked Then
            Setting.SettingForMenaKurz.DynamicRateType = ExchangeRates.ExchangeRatePeriodSelection.LastDayPreviousPeriod
        Else
            Setting.SettingForMenaKurz.DynamicRateType = ExchangeRates.ExchangeRatePeriodSelection.FirstDayCurrentPeriod
        End If
    End Sub
End Class
