' Plain address and company record with public fields, used as a data bag for purchase-related
' details.
Namespace RALMETECPartners
''' <summary>
''' Trida adresa a dalsich specifickych informaci k nakupu
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class Adresa
    Public Nazev As String = ""
    Public AdrUlice As String = ""
    Public AdrMesto As String = ""
    Public AdrPSC As String = ""
    Public AdrOkres As String = ""
    Public AdrKraj As String = ""
    Public AdrStat As String = ""
    Public AdrStatZkratka As String = ""
    ''' <summary>
    ''' -1 means no country id has been set; the text fields start empty rather than Nothing.
    ''' </summary>
    Public AdrIDStat As Integer = -1
    Public AdrTelefon As String = ""
    Public AdrTelefon2 As String = ""
    Public AdrFax As String = ""
    Public AdrFax2 As String = ""
    Public AdrMobil As String = ""
    Public AdrEmail As String = ""
    Public AdrEmail2 As String = ""
    Public AdrWww As String = ""
    Public ICO As String = ""
    Public DIC As String = ""
    Public DIC2 As String = ""
    Public PlatceDPH As Boolean = False
    Public SpisZnacka As String = "" 'spisova znacka
    Public SpisZnacka1 As String = "" 'spisova znacka 1
    Public SpisZnacka2 As String = "" 'spisova znacka 2
    Public SpisZnacka3 As String = "" 'spisova znacka 3
    Public SpisZnacka4 As String = "" 'spisova znacka 4

    ''' <summary>
    ''' Leaves every field at its declared default, so a new instance has empty strings, -1 and
    ''' False.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
End Namespace
