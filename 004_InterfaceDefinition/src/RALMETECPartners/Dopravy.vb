' Defines small id-keyed lists and the records they hold, plus two result objects for partner
' registration. Dopravy and Provozovny each store items under the decimal text of the item ID.
' Each silently skips an item whose ID is already present and reads back by 1-based position.
' RegistrationResponse and RegistrationValidatonResponse pick their outcome by which constructor
' is called, leaving the other fields at their defaults.
Namespace RALMETECPartners
''' <summary>
''' Kolekce dopravy
''' </summary>
''' <remarks></remarks>
Public Class Dopravy

    Private iList As New Collection

    ''' <summary>
    ''' Prida prvek do kolekce dopravy
    ''' </summary>
    ''' <param name="Item">Pridany prvek</param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal Item As RALMETECPartners.Doprava)
        ' ID 5 is stored under the key "5"; a second Doprava with ID 5 is dropped and the first
        ' kept.
        If Not iList.Contains(CStr(Item.ID)) Then
            iList.Add(Item, CStr(Item.ID))
        End If
    End Sub

    ''' <summary>
    ''' Vraci pocet prvku v kolekci doprav
    ''' </summary>
    ''' <value>Pocet prvku v kolekci doprav</value>
    ''' <returns>Integer - pocet</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' The Integer argument makes the Collection treat it as a 1-based position, not as the
    ''' "5"-style key, so Item(5) is the fifth added entry, not the one with ID 5.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETECPartners.Doprava
        Get
            Return CType(iList(Index), RALMETECPartners.Doprava)
        End Get
    End Property

End Class

''' <summary>
''' Polozka kolekce doprav
''' </summary>
''' <remarks></remarks>
Public Class Doprava

    Private iID As Integer = -1
    Private iNazev As String = ""

    Public Sub New(ByVal ID As Integer, ByVal Nazev As String)
        iID = ID
        iNazev = Nazev
    End Sub

    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ReadOnly Property Nazev() As String
        Get
            Return iNazev
        End Get
    End Property

End Class

''' <summary>
''' Kolekce Provozoven
''' </summary>
''' <remarks></remarks>
Public Class Provozovny

    Private iList As New Collection

    ''' <summary>
    ''' Prida prvek do kolekce provozoven
    ''' </summary>
    ''' <param name="Item">Pridany prvek</param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal Item As Provozovna)
        ' Same keying as Dopravy: duplicate ids are skipped without error.
        If Not iList.Contains(CStr(Item.ID)) Then
            iList.Add(Item, CStr(Item.ID))
        End If
    End Sub

    ''' <summary>
    ''' Vraci pocet prvku v kolekci provozoven
    ''' </summary>
    ''' <value>Pocet prvku v kolekci provozoven</value>
    ''' <returns>Integer - pocet</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Positional like Dopravy.Item: 1 to Count in insertion order.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Provozovna
        Get
            Return CType(iList(Index), Provozovna)
        End Get
    End Property

End Class

''' <summary>
''' Polozka kolekce provozoven
''' </summary>
''' <remarks></remarks>
Public Class Provozovna

    Private iID As Integer = -1
    Private iNazev As String = ""
    Private iMesto As String = ""
    Private iUlice As String = ""

    ''' <summary>
    ''' Street comes before city in the parameter list, while the fields are declared the other way
    ''' round; callers must pass Ulice third and Mesto fourth.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Nazev As String, ByVal Ulice As String, ByVal Mesto As String)
        iID = ID
        iNazev = Nazev
        iMesto = Mesto
        iUlice = Ulice
    End Sub

    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ReadOnly Property Nazev() As String
        Get
            Return iNazev
        End Get
    End Property

    ReadOnly Property Ulice() As String
        Get
            Return iUlice
        End Get
    End Property

    ReadOnly Property Mesto() As String
        Get
            Return iMesto
        End Get
    End Property
End Class

''' <summary>
''' Každý údaj převzatý v odpovědi pro registraci
''' </summary>
''' <remarks></remarks>
Public Class RegistrationResponse

    Private iIDPartner As Integer = -1
    Private iIDProvozovna As Integer = -1
    Private iLogin As String = ""
    Private iGUID As String = ""
    Private iValid As Boolean = False
    Private iErrText As String = ""

    ''' <summary>
    ''' Success form: sets partner, establishment, login and GUID and marks the response Valid,
    ''' leaving ErrText empty.
    ''' </summary>
    Public Sub New(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal Login As String, ByVal GUID As String)
        iIDPartner = IDPartner
        iIDProvozovna = IDProvozovna
        iLogin = Login
        iGUID = GUID
        iValid = True
    End Sub

    ''' <summary>
    ''' Failure form: only the error text is set, so the ids stay -1 and Login and GUID stay empty;
    ''' check Valid before reading them.
    ''' </summary>
    Public Sub New(ByVal ErrText As String)
        iErrText = ErrText
        iValid = False
    End Sub

    ReadOnly Property IDPartner() As Integer
        Get
            Return iIDPartner
        End Get
    End Property

    ReadOnly Property IDProvozovna() As Integer
        Get
            Return iIDProvozovna
        End Get
    End Property

    ReadOnly Property Login() As String
        Get
            Return iLogin
        End Get
    End Property

    ReadOnly Property GUID() As String
        Get
            Return iGUID
        End Get
    End Property

    ReadOnly Property Valid() As Boolean
        Get
            Return iValid
        End Get
    End Property

    ReadOnly Property ErrText() As String
        Get
            Return iErrText
        End Get
    End Property
End Class

''' <summary>
''' ověření existence partnera a odpoveď pokud existuje, je reprezentovaná identifikátory
''' </summary>
Public Class RegistrationValidatonResponse

    Private iIDPartner As Integer = -1
    Private iIDPartnerProvozovna As Integer = -1
    Private iPartnerExist As Boolean = False

    ''' <summary>
    ''' Found form: any call of this constructor sets PartnerExist True, whatever ids are passed.
    ''' </summary>
    Public Sub New(ByVal IDPartner As Integer, ByVal IDPartnerProvozovna As Integer)
        iIDPartner = IDPartner
        iIDPartnerProvozovna = IDPartnerProvozovna
        iPartnerExist = True
    End Sub

    ''' <summary>
    ''' Not-found form: both ids keep their -1 defaults.
    ''' </summary>
    Public Sub New()
        iPartnerExist = False
    End Sub

    ReadOnly Property IDPartner() As Integer
        Get
            Return iIDPartner
        End Get
    End Property

    ReadOnly Property IDPartnerProvozovna() As Integer
        Get
            Return iIDPartnerProvozovna
        End Get
    End Property

    ReadOnly Property PartnerExist() As Boolean
        Get
            Return iPartnerExist
        End Get
    End Property
End Class
End Namespace
