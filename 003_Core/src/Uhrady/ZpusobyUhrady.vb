' Used by its callers (Uhrady/Uhrada.vb, Add_Uhrada.vb, Synaptic_Doklady_Uhrady.vb, Banky/UI.vb,
' Ucto/Nastaveni/Predkontace.vb): the kind of record that pays a document, stored as DOKLADY_Uhrady.ID_Uhrada_Typ
' (a row of DOKLADY_Uhrady_Typy). Receipts and expense documents are the codes 2 and 20
' (Synaptic_Doklady_Uhrady.vb lists both together).
Namespace Uhrady

    Public Enum ZpusobyUhrady As Integer
        neni_ = 0
        BankovniPrevod = 1
        PrijmovyDoklad = 2
        Zapocet = 3
        Factoring = 4
        Uver = 5
        PlatebniKarta = 6
        BalikPohledavek = 7
        VyuctovaniVymahaniPohledavek = 8
        VydajovyDoklad = 20
    End Enum

End Namespace
