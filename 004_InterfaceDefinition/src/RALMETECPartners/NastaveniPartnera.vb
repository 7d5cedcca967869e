' Declares three serializable settings records with public fields: recipient and delivery choices,
' a bank account, and the partner's company details.
Namespace RALMETECPartners
<Serializable()> _
Public Class RecipientSetting
    ''' <summary>
    ''' -1 marks an unset delivery or recipient id.
    ''' </summary>
    Public IDDoprava As Integer = -1
    Public IDPrijemce As Integer = -1
    Public OdesilatPovrzovaciEmail As Boolean = False
    Public EmailProPotvrzeniObjednavky As String = ""
End Class

<Serializable()> _
Public Class NastaveniBankovnihoUctu
    Public NazevBanky As String = ""
    Public KodBanky As String = ""
    Public ID_Mena As Integer = -1
    Public Mena As String = ""
    Public Ucet_Predcisli As String = ""
    Public Ucet_Cislo As String = ""
    Public Ucet_Kompletni As String = ""
    Public num_Swift As String = ""
    Public num_IBAN As String = ""
    Public num_BLZ As String = ""
    ''' <summary>
    ''' Both flags default to False, so a new account record is neither valid nor main until set.
    ''' </summary>
    Public JePlatny As Boolean = False
    Public JeHlavni As Boolean = False
    Public Popis As String = ""
    Public SystemoveCisloUctu As String = ""
    Public CisloUctuProTisk As String = ""
End Class

<Serializable()> _
Public Class NastaveniPartnera
    Public NazevFirmy As String = ""
    Public Adresa_Ulice As String = ""
    Public Adresa_Mesto As String = ""
    Public Adresa_Okres As String = ""
    Public Adresa_Kraj As String = ""
    Public Adresa_Stat As String = ""
    Public Adesa_PSC As String = ""
    Public nums_ICO As String = ""
    Public nums_DIC As String = ""
    Public nums_DIC2 As String = ""
    Public kontakt_Telefon As String = ""
    Public kontakt_Fax As String = ""
    Public kontakt_Mobil As String = ""
    Public kontakt_Email As String = ""
    Public kontakt_Www As String = ""
    Public SpisovaZnacka As String = ""
    Public Poznamka As String = ""
    Public ZkratkaDodavatele As String = ""
    Public IDStat As Integer = -1
    ''' <summary>
    ''' False on a new instance; nothing in this class sets it, so whoever fills the fields must set
    ''' it.
    ''' </summary>
    Public Nacteno As Boolean = False
End Class
End Namespace
