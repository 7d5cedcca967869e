' Used by its callers (SettingForProvozovnyStrediskaSklady, SettingForPrint, SettingForBankaPokladnaUhrady,
' Doprava.Exporter, FrmTisk, Printing.Print): the value records the settings properties hand back.
Namespace Setting.Structures

    ''' <summary>
    ''' Address and registration data of the head office or of a branch (GLOBAL_SidloFirmy, PROVOZOVNY).
    ''' </summary>
    Public Structure Adresa
        Public Nazev As String
        Public AdrUlice As String
        Public AdrMesto As String
        Public AdrPSC As String
        Public AdrOkres As String
        Public AdrKraj As String
        Public AdrStat As String
        Public AdrStatZkratka As String
        Public AdrIDStat As Integer
        Public AdrTelefon As String
        Public AdrFax As String
        Public AdrMobil As String
        Public AdrEmail As String
        Public AdrWww As String
        Public ICO As String
        Public DIC As String
        Public DIC2 As String
        Public PlatceDPH As Boolean
        Public SpisZnacka As String
        Public SpisZnacka1 As String
        Public SpisZnacka2 As String
        Public SpisZnacka3 As String
        Public SpisZnacka4 As String
    End Structure

    ''' <summary>
    ''' Print defaults of one report (a PRINT_Report row).
    ''' </summary>
    Public Structure PrintDocumentSetting
        Public Printer As String
        Public Copies As Integer
        Public Quality As String
        Public PaperSource As String
        Public ID_Skupina As Integer
        Public ReportPath As String
        Public ReportQry As String
        Public DocName As String
        Public Orientation As String
        Public OtherPagePrinter As String
        Public LastPagePrinter As String
        Public MultiPrinterDocument As Boolean
        Public UsePSDefaultPrinter As Boolean
    End Structure

    ''' <summary>
    ''' The bank account printed on documents (a GLOBAL_BankovniUcty row or the cost centre's account).
    ''' </summary>
    Public Structure NastaveniBankovnihoUctu
        Public NazevBanky As String
        Public KodBanky As String
        Public ID_Mena As Integer
        Public Mena As String
        Public Ucet_Predcisli As String
        Public Ucet_Cislo As String
        Public Ucet_Kompletni As String
        Public VolbyTisku As Integer
        Public num_BLZ As String
        Public num_IBAN As String
        Public num_Swift As String
        Public JePlatny As Boolean
        Public JeHlavni As Boolean
        Public Popis As String
        Public SystemoveCisloUctu As String
        Public CisloUctuProTisk As String
    End Structure

End Namespace
