' Opens the application's settings windows from one place: ShowSettingInterface opens the
' frmNastaveni form, and ShowSetting opens one chosen section in a window of its own. ShowSetting
' picks a branch from the Enums.SectionList value. Most branches first pass a number to
' Uzivatele.Opravneni.OveritOpravneni and stop quietly when it returns False. Then they build a
' fresh settings control, hand it to a new UIEditor.frmNastaveniPanel and show that form either
' modally or modelessly. No state is kept between calls, so calls may come in any order and each
' one opens a new window.
Namespace Setting

    ''' <summary>
    ''' Holds only Shared methods and no fields, so callers use it through the class name, never
    ''' through an instance; every call builds its windows from scratch.
    ''' </summary>
    Public Class UI

        ''' <summary>
        ''' Zobrazeni rozcestniku aplikacniho nastaveni
        ''' </summary>
        Public Shared Sub ShowSettingInterface()
            ' A new frmNastaveni is created on every call, and Show returns at once without
            ' waiting for the form to close, so calling this twice leaves two separate windows
            ' open.
            Dim NewMDI As New frmNastaveni
            NewMDI.Show()
        End Sub

        ''' <summary>
        ''' Zobrazeni konkretniho aplikacniho nastaveni. Nastaveni je zobrazeno ve vlastnim oknu.
        ''' </summary>
        ''' <param name="Section">Nastaveni ktere se zobrazi</param>
        ''' <param name="Modal">Okno je zobrazeno modalne</param>
        Public Shared Sub ShowSetting(ByVal Section As Enums.SectionList, Modal As Boolean)
            ' There is no Case Else, so a SectionList value that has no branch here makes the
            ' method return without a window, a message or an exception.
            Select Case Section

                ' Each Case block declares its own ctl and [set]; in Visual Basic these names are
                ' scoped to the block, so a new branch can reuse them without a clash.
                Case Enums.SectionList.CiselneRady
                    ' The check runs before any control is constructed, so when OveritOpravneni
                    ' returns False no control or form is created at all and the caller gets no
                    ' signal that the section was refused.
                    If Uzivatele.Opravneni.OveritOpravneni(283) = False Then Exit Sub
                    ' A new control instance is made on every call, so nothing entered in an
                    ' earlier window of the same section carries over through this method.
                    Dim ctl As New ActiveXControls.sctlCiselneRady
                    ' The control is passed to the frmNastaveniPanel constructor, and that form is
                    ' what gets shown; the control itself is never shown directly in this branch.
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    ' With Modal True, ShowDialog blocks the caller until the user closes the
                    ' window, and its DialogResult is ignored. With False, Show returns at once
                    ' and the caller keeps running while the window stays open.
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' Same sequence as above, gated by OveritOpravneni(282) and hosting
                ' sctlSetLicence.
                Case Enums.SectionList.Licence
                    If Uzivatele.Opravneni.OveritOpravneni(282) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetLicence
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' Same sequence as above, gated by OveritOpravneni(284).
                Case Enums.SectionList.MN_Manager
                    If Uzivatele.Opravneni.OveritOpravneni(284) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetManager
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.UZ_Seznam
                    If Uzivatele.Opravneni.OveritOpravneni(322) = False Then Exit Sub
                    ' This control comes from Uzivatele.Setting.ActiveXControls, not from the
                    ' ActiveXControls namespace that most other branches use; the next branch does
                    ' the same.
                    Dim ctl As New Uzivatele.Setting.ActiveXControls.sctlSetUzivateleSeznam
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.UZ_Skupiny
                    If Uzivatele.Opravneni.OveritOpravneni(323) = False Then Exit Sub
                    Dim ctl As New Uzivatele.Setting.ActiveXControls.sctlSetUzivateleSkupiny
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.UZ_Uzivatele
                    If Uzivatele.Opravneni.OveritOpravneni(324) = False Then Exit Sub
                    ' Unlike the two UZ_ branches above it, this one takes its control from
                    ' ActiveXControls, not from Uzivatele.Setting.ActiveXControls.
                    Dim ctl As New ActiveXControls.sctlSetUzivatele
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The PS_Sidlo, PS_Provozovna and PS_Strediska branches use consecutive check
                ' numbers 287, 288 and 289, but otherwise follow the same check, wrap and show
                ' sequence.
                Case Enums.SectionList.PS_Sidlo
                    If Uzivatele.Opravneni.OveritOpravneni(287) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetSidlo
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.PS_Provozovna
                    If Uzivatele.Opravneni.OveritOpravneni(288) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetProvozovny
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.PS_Strediska
                    If Uzivatele.Opravneni.OveritOpravneni(289) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetStrediska
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The SP_ branches here are gated by 291 through 294 in turn, each with its own
                ' control class.
                Case Enums.SectionList.SP_ProduktoveKarty
                    If Uzivatele.Opravneni.OveritOpravneni(291) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetProduktoveKarty
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.SP_SkladoveKarty
                    If Uzivatele.Opravneni.OveritOpravneni(292) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetSkladoveKarty
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The SP_PrijemVydej section opens sctlSetVydej; the control's name does not
                ' repeat the enum member's name.
                Case Enums.SectionList.SP_PrijemVydej
                    If Uzivatele.Opravneni.OveritOpravneni(293) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetVydej
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.SP_Sklady
                    If Uzivatele.Opravneni.OveritOpravneni(294) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetSklady
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The DF_ branches that follow each pass their own number to OveritOpravneni; if
                ' it returns False, that section alone stays closed.
                Case Enums.SectionList.DF_MenyKurzy
                    If Uzivatele.Opravneni.OveritOpravneni(296) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetMenaKurz
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DF_PrijateDoklady
                    If Uzivatele.Opravneni.OveritOpravneni(297) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetDokladyPrijate
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DF_VydaneDoklady
                    If Uzivatele.Opravneni.OveritOpravneni(298) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetDokladyVydane
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DF_AutomatickaFakturace
                    If Uzivatele.Opravneni.OveritOpravneni(300) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetAutoFakturace
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DF_AutomatickePolozky
                    If Uzivatele.Opravneni.OveritOpravneni(301) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetAutomatickePolozky
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' DF_ZpusobyPlatby is checked with 316, which is out of step with the 296 to 301
                ' numbers used by the other DF_ branches.
                Case Enums.SectionList.DF_ZpusobyPlatby
                    If Uzivatele.Opravneni.OveritOpravneni(316) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetZpusobyPlatby
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The OB_ branches are checked with 336 and 337; the supplier control's class name
                ' sctlsetObjednavkyDodavatel is written in a different case from its sibling,
                ' which Visual Basic accepts because it is case-insensitive.
                Case Enums.SectionList.OB_Dodavatel
                    If Uzivatele.Opravneni.OveritOpravneni(336) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlsetObjednavkyDodavatel
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.OB_Odberatel
                    If Uzivatele.Opravneni.OveritOpravneni(337) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetObjednavkyOdberatel
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' Same sequence, gated by OveritOpravneni(309) and hosting sctlSetEshop.
                Case Enums.SectionList.IP_Eshop
                    If Uzivatele.Opravneni.OveritOpravneni(309) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetEshop
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' Both RZ_ branches follow the same pattern, with checks 311 and 312.
                Case Enums.SectionList.RZ_Reklamace
                    If Uzivatele.Opravneni.OveritOpravneni(311) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetReklamace
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.RZ_ZpetneListy
                    If Uzivatele.Opravneni.OveritOpravneni(312) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetZpetneListy
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' This branch calls no OveritOpravneni, so the control is built and shown whenever
                ' this section is asked for.
                Case Enums.SectionList.OS_CenikCD
                    Dim ctl As New ActiveXControls.sctlSetCDCenik
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' Like OS_CenikCD, this branch opens its window without any OveritOpravneni check.
                Case Enums.SectionList.OS_Ostatni
                    Dim ctl As New ActiveXControls.sctlSetOstatni
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' In the BP_ group, BP_Banka is checked with 304, BP_BankovniUcty with 303 and
                ' BP_Pokladna with 305, so the numbers do not follow the order of the branches.
                Case Enums.SectionList.BP_Banka
                    If Uzivatele.Opravneni.OveritOpravneni(304) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetBanka
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.BP_BankovniUcty
                    If Uzivatele.Opravneni.OveritOpravneni(303) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetBankovniUcty
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.BP_Pokladna
                    If Uzivatele.Opravneni.OveritOpravneni(305) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetPokladna
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' TI_Nastaveni and TI_Tiskopisy are gated by 319 and 320; the print forms control
                ' is named sctlTiskopisy, without the sctlSet prefix most branches use.
                Case Enums.SectionList.TI_Nastaveni
                    If Uzivatele.Opravneni.OveritOpravneni(319) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetTisk
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.TI_Tiskopisy
                    If Uzivatele.Opravneni.OveritOpravneni(320) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlTiskopisy
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' The DP_ branches use checks 314, 315 and 317 and wrap their controls in
                ' frmNastaveniPanel like the rest.
                Case Enums.SectionList.DP_Dopravy
                    If Uzivatele.Opravneni.OveritOpravneni(314) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetDopravy
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DP_DopravyVazbyUhrady
                    If Uzivatele.Opravneni.OveritOpravneni(315) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetVazbaDopravaUhrada
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.DP_ExportyDoprav
                    If Uzivatele.Opravneni.OveritOpravneni(317) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetExportyDopravcu
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                ' PS_Mzdy is checked with 307 and PS_Mzdy_Skupiny with 329.
                Case Enums.SectionList.PS_Mzdy
                    If Uzivatele.Opravneni.OveritOpravneni(307) = False Then Exit Sub
                    Dim ctl As New ActiveXControls.sctlSetMzdy
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.PS_Mzdy_Skupiny
                    If Uzivatele.Opravneni.OveritOpravneni(329) = False Then Exit Sub
                    ' sctlMzdySkupiny, like sctlTiskopisy, does not carry the sctlSet prefix; the
                    ' branch is otherwise the same as its neighbours.
                    Dim ctl As New ActiveXControls.sctlMzdySkupiny
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.UC_Predkontace
                    If Uzivatele.Opravneni.OveritOpravneni(326) = False Then Exit Sub
                    ' This is the only control in the method built with a constructor argument; it
                    ' is passed -1, and that value is set here and not derived from Section or
                    ' Modal.
                    Dim ctl As New ActiveXControls.sctlSetUcto(-1)
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.UC_DPH
                    If Uzivatele.Opravneni.OveritOpravneni(327) = False Then Exit Sub
                    ' Same sequence, gated by OveritOpravneni(327) and hosting sctlSetUctoDPH.
                    Dim ctl As New ActiveXControls.sctlSetUctoDPH
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.CR_CallRecorder
                    If Uzivatele.Opravneni.OveritOpravneni(338) = False Then Exit Sub
                    ' Same sequence, gated by OveritOpravneni(338).
                    Dim ctl As New ActiveXControls.sctlSetCallRecorder
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.CR_MatrixRec
                    ' This branch skips both the OveritOpravneni check and the frmNastaveniPanel
                    ' wrapper: it creates Forms.set_MatrixRec and shows that form directly,
                    ' honouring Modal the same way as the other branches.
                    Dim [set] As New Forms.set_MatrixRec
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.OS_TecDoc
                    ' Opened without an OveritOpravneni check, then wrapped and shown like the
                    ' other sections.
                    Dim ctl As New ActiveXControls.sctlSetTecDoc
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

                Case Enums.SectionList.HW_PBX
                    ' The last branch also has no OveritOpravneni check. Together with OS_CenikCD,
                    ' OS_Ostatni, CR_MatrixRec and OS_TecDoc, it is one of five sections that open
                    ' without one.
                    Dim ctl As New ActiveXControls.sctlSetPBX
                    Dim [set] As New UIEditor.frmNastaveniPanel(ctl)
                    If Modal = True Then
                        ' As in every other branch, ShowDialog blocks the caller until the window
                        ' closes, while Show returns at once; either way the method then ends,
                        ' because the Select has nothing after it.
                        [set].ShowDialog()
                    Else
                        [set].Show()
                    End If

            End Select
        End Sub

    End Class

End Namespace
