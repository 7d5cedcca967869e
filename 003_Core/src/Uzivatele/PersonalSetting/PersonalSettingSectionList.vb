' Used by its callers (Uzivatele.PersonalSetting.UI, Foms.frmNastaveni, 005 frmPersonalSetting
' and frmSettingGlobal): the section the personal settings window opens on.
Namespace Uzivatele.PersonalSetting
    Public Enum PersonalSettingSectionList As Integer
        SettingForHomePage = 0
        SettingForContactCenter = 1
        SettingForEmail = 2
        SettingForKomunikator = 3
        SettingForOrders = 4
        SettingOther = 5
    End Enum
End Namespace
