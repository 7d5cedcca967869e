' Used by its callers (Uzivatele.Uzivatel.Add, NETCore.Sklad.Vydejka): named rights of UZIVATELE_Opravneni.ID_Opravneni.
Namespace Uzivatele
    Partial Public Class Opravneni
        Public Enum RightsEnum As Integer
            audit_Uzivatele_Pridani = 340
        End Enum
        ' Used by its callers (NETCore.Sklad.Vydejka): the stock-slip rights, numbered in a free range
        ' and listed in the permission tree under "Sklad" (db/parts/10-settings-users.sql).
        Public Enum enum_Opravneni As Integer
            op_SkladoveDoklady_Delete = 701
            op_SkladoveDoklady_Polozka_Insert = 702
            op_SkladoveDoklady_Polozka_View = 703
            op_SkladoveDoklady_Polozka_Delete = 704
            op_SkladoveDoklady_Polozka_Clear = 705
            op_SkladoveDoklady_Polozka_ContraEntry_UI = 706
        End Enum
        ' Used by its caller (NETCore.Sklad.SkladoveKarty.Karta.Delete): the right to delete a stock card.
        Public Enum OpravneniSklad As Integer
            SkladKartaStornovat = 707
        End Enum
    End Class
End Namespace
Namespace Enums
    ' Used by its callers (AX_DF_Nazvy: product names new/edit/delete, the numbers ctlNazvy checks;
    ' NETCore.Uhrady.Uhrada.Delete: deleting a payment).
    Public Enum Opravneni As Integer
        SKLAD_ProduktoveNazvy_Novy = 207
        SKLAD_ProduktoveNazvy_Uprava = 208
        SKLAD_ProduktoveNazvy_Smazani = 209
        UHRADY_Smazani = 708
    End Enum
End Namespace
