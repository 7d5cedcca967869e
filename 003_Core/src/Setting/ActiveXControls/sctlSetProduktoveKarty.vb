' Settings panel with four combo boxes: VAT rate and measurement unit, each for product cards and
' for service cards. LoadSetting fills the lists, passing each stored value to the fill call.
' SaveSetting writes each combo's selected value back to SettingForSkladProdukty.
Namespace Setting.ActiveXControls
Public Class sctlSetProduktoveKarty
    Private iSettingChange As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub


    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Always True, so this panel never blocks saving.
            Return True
        End Get
    End Property

    Public Event SettingChange()

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        'Dane pre ComboPoly
        Core.Ucto.DPH.UI.DefaultInstance.Seznam_DPHSazby(Me.Cbo_DPH_Produkt, SettingForSkladProdukty.KartaProduktuDPHSazba)
        Core.Ucto.DPH.UI.DefaultInstance.Seznam_DPHSazby(Me.Cbo_DPH_Sluzba, SettingForSkladProdukty.KartaSluzbyDPHSazba)

        ' Both unit combos are filled from the same code list, sorted by sort index ascending.
        ' Only the target combo and the stored value differ.
        df.CISELNIK_GetCiselnik(20, Me.Cbo_MJ_Produkt, 1, SettingForSkladProdukty.KartaProduktuMerneJednotky, False, " ",
                            CoreOld.enums_CntrSortType.OrderBy_SortIndex,
                            CoreOld.enums_CntrSortOrder.Order_Asc)

        df.CISELNIK_GetCiselnik(20, Me.Cbo_MJ_Sluzba, 1, SettingForSkladProdukty.KartaSluzbyMerneJednotky, False, " ",
                            CoreOld.enums_CntrSortType.OrderBy_SortIndex,
                            CoreOld.enums_CntrSortOrder.Order_Asc)
    End Sub

    Public Sub SaveSetting()
        ' Each setting becomes the selected item's DataValue converted with CInt, so all four are
        ' stored as integers.
        SettingForSkladProdukty.KartaProduktuDPHSazba = CInt(Cbo_DPH_Produkt.SelectedItem.DataValue)
        SettingForSkladProdukty.KartaSluzbyDPHSazba = CInt(Cbo_DPH_Sluzba.SelectedItem.DataValue)
        SettingForSkladProdukty.KartaProduktuMerneJednotky = CInt(Cbo_MJ_Produkt.SelectedItem.DataValue)
        SettingForSkladProdukty.KartaSluzbyMerneJednotky = CInt(Cbo_MJ_Sluzba.SelectedItem.DataValue)
    End Sub

End Class
End Namespace
