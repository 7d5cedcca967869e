' Settings control that fills a currency combo and a rate-period combo from the stored
' SettingForMenaKurz values and writes the user's choices back. Call LoadSetting before
' SaveSetting, because saving reads SelectedItem from combos that Nacist_Zaklad fills.
Imports Core.Setting.SettingForMenaKurz
Namespace Setting.ActiveXControls
Public Class sctlSetMenaKurz

    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Event SettingChange()

    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return Me.iSettingChange
        End Get
    End Property

    Public Sub SaveSetting()
        Call Ulozit_Ostatni()
        SettingForMenaKurz.HlavniObchodniMena = CInt(cboMena.SelectedItem.DataValue)
    End Sub

    Public Sub LoadSetting()
        Call Nacist_Zaklad()

        ' Selects the entry whose DataValue equals the stored ObdobiKurzu. If nothing matches,
        ' index 0 set by Nacist_Zaklad stays selected.
        For i As Integer = 0 To CboTypKurzu.Items.Count - 1
            If CboTypKurzu.Items(i).DataValue = SettingForMenaKurz.ObdobiKurzu Then
                CboTypKurzu.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub Ulozit_Ostatni()
        ' The -1 entry is also cast to Perioda and stored, so a stored -1 selects that entry again
        ' on the next load.
        SettingForMenaKurz.ObdobiKurzu = CType(CInt(CboTypKurzu.SelectedItem.DataValue), Periody.Enums.Perioda)
    End Sub

    Private Sub Nacist_Zaklad()
        Call MdCore.df.CISELNIK_GetCiselnik(19, Me.cboMena, 1, SettingForMenaKurz.HlavniObchodniMena)

        CboTypKurzu.Items.Add(-1, Translator.LocalizedString(1285)) '  Volitelný: 
        CboTypKurzu.Items.Add(Periody.Enums.Perioda.Den, Translator.LocalizedString(1286)) ' Den
        CboTypKurzu.Items.Add(Periody.Enums.Perioda.Tyden, Translator.LocalizedString(1287)) ' Týden
        CboTypKurzu.Items.Add(Periody.Enums.Perioda.Mesic, Translator.LocalizedString(1288)) ' Měsíc
        CboTypKurzu.Items.Add(Periody.Enums.Perioda.Ctvrtleti, Translator.LocalizedString(1289)) ' Čtvrtletí
        CboTypKurzu.Items.Add(Periody.Enums.Perioda.Rok, Translator.LocalizedString(1290)) ' Rok

        CboTypKurzu.SelectedIndex = 0

    End Sub
End Class
End Namespace
