' Used by its callers (Ucto/Nastaveni/Predkontace.vb, Ucto/Zamek.vb, Ucto/DPH/Zamek.vb, FrmUctoLikvidace.vb,
' AddUctoLikvidace.vb, Ucto_Denik_*.vb): the side of an account, what a journal entry is linked to, and the lock state.
Namespace Ucto.Enums

    ''' <summary>
    ''' Side of an account in a posting: MD (má dáti, debit) or DL (dal, credit); neni_ when not set.
    ''' </summary>
    Public Enum StranaUctu As Integer
        neni_ = 0
        MD = 1
        DL = 2
    End Enum

    ''' <summary>
    ''' What a journal (UCTO_Denik) entry belongs to: a document (DOKLADY), a payment (DOKLADY_Uhrady),
    ''' a stock receipt or issue (DOKLADY_Prijemky) or an offset (zápočet, also in DOKLADY).
    ''' </summary>
    Public Enum TypVazbyDeniku As Integer
        VazbaNa_Doklad = 1
        VazbaNa_Uhradu = 2
        VazbaNa_VydejPrijem = 3
        VazbaNa_Zapocet = 4
    End Enum

    ''' <summary>
    ''' Lock state of a journal row or a linked record: the stored flag 1 is Uzamceno, anything else
    ''' Odemceno; _NA when the row does not exist.
    ''' </summary>
    Public Enum StavZamku As Integer
        _NA = -1
        Odemceno = 0
        Uzamceno = 1
    End Enum

End Namespace
