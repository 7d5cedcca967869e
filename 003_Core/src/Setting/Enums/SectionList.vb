' Used by its callers (Setting.UI.ShowSetting and the settings panels, EventsPrivate's global
' setting change event): the section of the global settings window. Order as Setting.UI.ShowSetting lists them.
Namespace Setting.Enums
    Public Enum SectionList As Integer
        CiselneRady = 0
        Licence = 1
        MN_Manager = 2
        UZ_Seznam = 3
        UZ_Skupiny = 4
        UZ_Uzivatele = 5
        PS_Sidlo = 6
        PS_Provozovna = 7
        PS_Strediska = 8
        SP_ProduktoveKarty = 9
        SP_SkladoveKarty = 10
        SP_PrijemVydej = 11
        SP_Sklady = 12
        DF_MenyKurzy = 13
        DF_PrijateDoklady = 14
        DF_VydaneDoklady = 15
        DF_AutomatickaFakturace = 16
        DF_AutomatickePolozky = 17
        DF_ZpusobyPlatby = 18
        OB_Dodavatel = 19
        OB_Odberatel = 20
        IP_Eshop = 21
        RZ_Reklamace = 22
        RZ_ZpetneListy = 23
        OS_CenikCD = 24
        OS_Ostatni = 25
        BP_Banka = 26
        BP_BankovniUcty = 27
        BP_Pokladna = 28
        TI_Nastaveni = 29
        TI_Tiskopisy = 30
        DP_Dopravy = 31
        DP_DopravyVazbyUhrady = 32
        DP_ExportyDoprav = 33
        PS_Mzdy = 34
        PS_Mzdy_Skupiny = 35
        UC_Predkontace = 36
        UC_DPH = 37
        CR_CallRecorder = 38
        CR_MatrixRec = 39
        OS_TecDoc = 40
        HW_PBX = 41
    End Enum
End Namespace
