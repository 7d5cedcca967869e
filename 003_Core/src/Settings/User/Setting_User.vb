' Used by its callers (Settings.User.UserInterface): the SET_ID numbers of the per-user settings kept in
' GLOBAL_Setting_User (one row per SET_ID and SET_IDUser).
Namespace Settings.User
    Public Class Setting_User
        Public Enum SET_ID As Integer
            Vzhled_FormTerminalMode = 7000001
            Vzhled_DotazPredUkoncenim = 7000002
            Vzhled_ChildForm = 7000003
            Akce_Zobrazit = 7000004
            Vyroci_Zobrazit = 7000005
            PotrebaObjednani_Zobrazit = 7000006
            PotrebaObjednani_AutoRefresh = 7000007
            VypnoutAvtomatickyVydej = 7000008
            Zobrazit_Dialog_Pro_Zadani_Sluzby = 7000009
            Problikova_Zobrazit_Dialog_Platby = 7000010
            Problikova_Prideno_Vdy_Zvolit_Platbu = 7000011
            Problikova_Zobrazit_Potvrzeni_Platby_Kesou = 7000012
        End Enum
    End Class
End Namespace
