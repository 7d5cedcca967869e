' Written from its callers (Uzivatele.Uzivatel.Add): named rights of UZIVATELE_Opravneni.ID_Opravneni.
Namespace Uzivatele
    Partial Public Class Opravneni
        Public Enum RightsEnum As Integer
            audit_Uzivatele_Pridani = 340
        End Enum
    End Class
End Namespace
