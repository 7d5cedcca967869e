' Used by its callers (Uzivatele.UI.List/GetList, VyberUzivatele, ctlUzivatel, PersonalSetting frmNastaveni,
' sctlUzivatele): which people a user list shows, and the rights (UZIVATELE_Opravneni.ID_Opravneni) that guard
' the buttons of the users panel.
Namespace Uzivatele.Enums

    Public Enum Typ As Integer
        Oboji = 0
        Uzivatel = 1
        Zamestnanec = 2
    End Enum

    Public Enum enumBasePrivilege As Integer
        pDial_Aktiv_Nove = 340
        pDial_Aktiv_Zmeny = 341
        pDial_Aktiv_Archiv = 342
        pEditItself = 343
        pDial_Aktiv_PravaUzivatel = 344
        pDial_Aktiv_HeslaKarty = 345
    End Enum

End Namespace
