Imports System.Drawing
Imports InterfaceDefinition.RALMETEC
Imports InterfaceDefinition.RALMETECBasket
Imports InterfaceDefinition.RALMETECInformation
Imports InterfaceDefinition.RALMETECPartners
Imports InterfaceDefinition.RALMETECAdministrator
Imports InterfaceDefinition.RALMETECWorldRegions
Imports InterfaceDefinition.RALMETECBonusSystem
Imports InterfaceDefinition.RALMETECNews
Imports InterfaceDefinition.RALMETECFinance
Imports InterfaceDefinition.RALMETECSetting
Public Interface IxlezaWEB2Interface

    ''' <summary>
    ''' Metoda na zkopirovani kosiku po registraci
    ''' </summary>
    ''' <param name="TemIDPartner">Docasne ID partnera</param>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    Sub UnregisteredPartnerCopyBasket(ByVal TemIDPartner As Integer, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer)

    ''' <summary>
    ''' Docasne ID neregistrovaneho partnera
    ''' </summary>
    ReadOnly Property UnregisteredPartnerTempID() As Integer

    ''' <summary>
    ''' Vraci pripojeni k db, aby se nenastavovalo v kazdem sw
    ''' </summary>
    ReadOnly Property ActiveConnection() As SqlClient.SqlConnection
    ''' <summary>
    ''' Vraci nastaveni webu
    ''' </summary>
    ReadOnly Property Configuration() As WEB2Configuration

    ''' <summary>
    ''' Verze sestaveni 
    ''' </summary>
    ReadOnly Property AssemblyVersion() As String

    ''' <summary>
    ''' Vraci globalni nastaveni
    ''' </summary>
    ReadOnly Property SettingGlobal() As GlobalSettingClass

    ''' <summary>
    ''' Vraci uzivatelske nastaveni
    ''' </summary>
    ''' <param name="GlobalSetting">Globalni nastaveni</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    Default ReadOnly Property SettingUser(ByVal GlobalSetting As GlobalSettingClass, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer) As UserSettingClass


    ''' <summary>
    ''' Seznam typu zakazniku
    ''' </summary>
    ReadOnly Property CustomerType() As List(Of String)

    ''' <summary>
    ''' Result of LogIn, and the type SaveLogin and SaveLogOut take. It is immutable: the values
    ''' are set only in the constructor and exposed through read-only properties. It is
    ''' Serializable, and its three fields are an enum and two Integers, so its whole state goes
    ''' through binary serialization. Because it is nested in the interface, code outside refers
    ''' to it as IxlezaWEB2Interface.LogInResponse.
    ''' </summary>
    <Serializable()> _
    Class LogInResponse
        ' Response codes:
        Public Enum LoginResponse
            _NA = -1
            ''' <summary>
            ''' Success is OK (1) only. The failure codes are 2, 3, 4 and 9 and the unset value is
            ''' -1, so test Response = OK rather than for a non-zero value.
            ''' </summary>
            OK = 1
            USER_NOTEXISTS = 2
            USER_ARCHIVED = 3
            USER_BLOCKED = 4
            ERR = 9
        End Enum
        ''' <summary>
        ''' The only constructor overwrites these defaults, so _NA and -1 appear only when a
        ''' caller passes them.
        ''' </summary>
        Private iReponse As LoginResponse = LoginResponse._NA
        Private iIDPartner As Integer = -1
        Private iIDPartnerProvozovna As Integer = -1

        ''' <summary>
        ''' Stores the arguments as given. Nothing ties the IDs to Rsp, so a response other than
        ''' OK can still carry IDs.
        ''' </summary>
        Public Sub New(ByVal Rsp As LoginResponse, ByVal IDPartner As Integer, ByVal IDPartnerProvozovna As Integer)
            iReponse = Rsp
            iIDPartner = IDPartner
            iIDPartnerProvozovna = IDPartnerProvozovna
        End Sub
        ReadOnly Property Response() As LoginResponse
            Get
                Return iReponse
            End Get
        End Property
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
    End Class


    ''' <summary>
    ''' Provedeni prihlaseni 
    ''' </summary>
    ''' <param name="User">Login</param>
    ''' <param name="Pwd">PWD</param>
    ''' <returns>Vraci vysledek prihlaseni</returns>
    Function LogIn(ByVal User As String, ByVal Pwd As String) As LogInResponse
    ''' <summary>
    ''' The values are ordered, so status &gt;= AccountNotActivatedYet means an account exists
    ''' for the GUID.
    ''' </summary>
    Enum AccountActivationStatus
        AccountDoesNotExist = -1
        AccountNotActivatedYet = 0
        AccountAlreadyActivated = 1
    End Enum

    ''' <summary>
    ''' Vraci informace o platnosti aktivacniho odkazu z mailu
    ''' </summary>
    ''' <param name="GUID">GUID aktivace</param>
    Function GetAccountActivationStatus(ByVal GUID As String) As AccountActivationStatus

    ''' <summary>
    ''' Returns no status, so an unknown or already activated GUID is not signalled through a
    ''' result. GetAccountActivationStatus with the same GUID tells those cases apart.
    ''' </summary>
    Sub SetAccountActivated(ByVal GUID As String)

    ''' <summary>
    ''' Zvysi pocitadlo dotazu
    ''' </summary>
    ''' <param name="SessionGUID">ID session</param>
    Sub UpdateQueryCounter(ByVal SessionGUID As String)
    ''' <summary>
    ''' Counts by IDPartner and IDProvozovna, while UpdateQueryCounter takes only a SessionGUID,
    ''' so the two are keyed differently.
    ''' </summary>
    Function GetTodayQueriesCount(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer) As Integer
    ''' <summary>
    ''' Ulozi informaci o prihlaseni uzivatele
    ''' </summary>
    ''' <param name="UserInfo">LoginInfo</param>
    ''' <param name="SessionGUID">ID session</param>
    Sub SaveLogin(ByVal UserInfo As LogInResponse, ByVal SessionGUID As String, ByVal IDAddress As String)
    ''' <summary>
    ''' Ulozi informace o logout
    ''' </summary>
    ''' <param name="UserInfo">LoginInfo</param>
    ''' <param name="SessionGUID">ID session</param>
    Sub SaveLogOut(ByVal UserInfo As LogInResponse, ByVal SessionGUID As String, ByVal IDAddress As String)

    ''' <summary>
    ''' Provede obnoveni informaci o prihlasenem uzivateli
    ''' </summary>
    ''' <param name="SessionGUID">Session ID</param>
    Sub ReinitLogedUser(ByVal SessionGUID As String)

    ''' <summary>
    ''' Provede ulozeni uzivatelskeho nastaveni zobrazovani
    ''' </summary>
    ''' <param name="Setting">Uzivatelske nastaveni</param>
    Sub SaveUserSetting(ByVal Setting As UserSettingClass)

    ''' <summary>
    ''' Takes only the Enums.Events value, with no partner, session or address, unlike SaveLogin
    ''' and SaveLogOut.
    ''' </summary>
    Sub AddEvent(ByVal SendEvent As Enums.Events)

#Region "Conversion functions"

#If CONFIG <> "Nothing" Then

    ''' <summary>
    ''' Konverze vysledku vyhledani do vysledku katalogu, pouziva zobrazovaci nastaveni uzivatele
    ''' </summary>
    ''' <param name="Result">Vysledek vyhledani</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function TecDocResultToWebCatalogResult(ByVal Result As TecDocResult, ByVal StockSetting As StockViewSetting, ByVal ViewTecDocOtherNo As Boolean, ByVal TecDocResultTime As Long, ByVal US As UserSettingClass) As WebCatalogResult
    ''' <summary>
    ''' Konverze vysledku vyhledani z TecDoc na vysledek katalogu
    ''' </summary>
    ''' <param name="Result">Vysledek vyhledani</param>
    Function TecDocResultToWebCatalogResult_Caldalin(ByVal Result As TecDocResult, ByVal StockSetting As StockViewSetting, ByVal ViewTecDocOtherNo As Boolean, ByVal TecDocResultTime As Long, ByVal US As UserSettingClass) As WebCatalogResult
    ''' <summary>
    ''' KONVERZE VYSLEDKU NA STRUKTURU S DETAILY = UZ JE NAPLNENE FIRMOU, CENOU, SKLADEM, ....
    ''' </summary>
    ''' <param name="Result">Vysledek katalogu</param>
    Function WebCatalogResultToWebCatalogResultWithDetails(ByVal Result As WebCatalogResult, ByVal StockSetting As StockViewSetting, ByVal US As UserSettingClass, ByVal UseEshopDiscount As Boolean) As WebCatalogResult

    ''' <summary>
    ''' Konverze vysledku na strukturu se stavy skladu
    ''' </summary>
    ''' <param name="Result">Vysledek katalogu</param>
    Function WebCatalogResultToWebCatalogResultWithStockStates(ByVal Result As WebCatalogResult, ByVal StockSetting As StockViewSetting, ByVal US As UserSettingClass) As WebCatalogResult
#End If

    ''' <summary>
    ''' Dotahne z TecDoc informace o technickych parametrech
    ''' </summary>
    ''' <param name="Result">Vysledek katalogu</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function WebCatalogResultAddCatalogTechnicalParameters(ByVal Result As WebCatalogResult, ByVal US As UserSettingClass) As WebCatalogResult

#End Region


#Region "Catalog functions"
    ''' <summary>
    ''' Vraci pocet obrazku pri prohlizeni skupiny zbozi v katalogu
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <returns>Pocet</returns>
    ReadOnly Property CatalogItemImagesCount(ByVal IDSkupina As Integer) As Integer
    ''' <summary>
    ''' Informace o tom, zda existuje alespon jeden obrazek
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <returns>boolean </returns>
    ReadOnly Property CatalogItemHaveImage(ByVal IDSkupina As Integer) As Boolean
    ''' <summary>
    ''' Vraci prvni obrazek ze seznamu
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ReadOnly Property CatalogItemFirstImageID(ByVal IDSkupina As Integer) As Integer
    ''' <summary>
    ''' Vraci seznam obrazku pro skupinu
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <returns>Seznam</returns>
    ReadOnly Property CatalogItemImageList(ByVal IDSkupina As Integer) As CatalogItemImageList

    ''' <summary>
    ''' Vraci obrazek polozky katalogu
    ''' </summary>
    ''' <param name="ID">ID obrazku</param>
    ''' <param name="AbsPath">Absolutni cesta k obrazku</param>
    ''' <param name="RelPath">Relativni cesta k obrazku</param>
    ''' <param name="Size">Maximalni velikost</param>
    ''' <param name="GS">Globalni nastaveni</param>
    ReadOnly Property CatalogItemImage(ByVal ID As Integer, ByVal AbsPath As String, ByVal RelPath As String, ByVal Size As Size, ByVal GS As GlobalSettingClass, ByVal Thumbnail As Boolean) As CatalogItemImage
    ''' <summary>
    ''' Pro index obrazku vybrane polozky vraci ID obrazku
    ''' </summary>
    ''' <param name="IDSkupina">ID polozky</param>
    ''' <param name="Index">Index obrazku</param>
    ReadOnly Property CatalogItemImageIDbyImageIndex(ByVal IDSkupina As Integer, ByVal Index As Integer) As Integer

    ''' <summary>
    ''' Prevod polozky na kompletni seznam produktu
    ''' </summary>
    ''' <param name="Item">Polozka katalogu</param>
    ''' <param name="StockSetting">Nastaveni zobrazeni skladu</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function CatalogItemToFullProductList(ByVal Item As WebCatalogItem, ByVal StockSetting As StockViewSetting, ByVal WithPrice As Boolean, ByVal US As UserSettingClass) As CatalogItemDetailResult_FullList
    ''' <summary>
    ''' Prevod vysledku na kompletni seznam produktu
    ''' </summary>
    ''' <param name="Result">Vysledek katalogu</param>
    ''' <param name="StockSetting">Nastaveni zobrazeni skladu</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function CatalogItemToFullProductList(ByVal Result As WebCatalogResult, ByVal StockSetting As StockViewSetting, ByVal WithPrice As Boolean, ByVal US As UserSettingClass) As CatalogItemDetailResult_FullList

    ''' <summary>
    ''' Vraci tail groups pro skupinu
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDOem">ID OEM</param>
    Function CatalogItemGetTailGroups(ByVal IDSkupina As Integer, ByVal IDOem As Integer) As CatalogItemTailGroupsResult
    ''' <summary>
    ''' Vraci polozky tail group
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDOem">ID OEM</param>
    ''' <param name="IDNazev">ID zbozi</param>
    ''' <param name="ParentItem">Nadrazena polozka</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function CatalogItemGetTailGroupItems(ByVal IDSkupina As Integer, ByVal IDOem As Integer, ByVal IDNazev As Integer, ByVal ParentItem As WebCatalogItem, ByVal US As UserSettingClass) As WebCatalogResult
    ''' <summary>
    ''' Doplneni informaci o zbozi, ktere je tailem
    ''' </summary>
    ''' <param name="Result">Vysledek katalogu</param>
    Function GetTailGroupsInfo(ByVal Result As WebCatalogResult) As WebCatalogResult


    ''' <summary>
    ''' Provede nacteni adresare univerzalnich dilu
    ''' </summary>
    Function GetCatalogUniversalFolderList() As CatalogUniversalPartsFolderList

    ''' <summary>
    ''' Provede nacteni seznamu slozek pro univerzalni dily
    ''' </summary>
    Function GetCatalogUniversalFolderList(ByVal IDParentFolder As Integer) As CatalogUniversalPartsFolderList

    ''' <summary>
    ''' Provede nacteni seznamu zbozi 
    ''' </summary>
    Function GetCatalogUniversalPartList(ByVal IDFolder As Integer, ByVal US As UserSettingClass) As WebCatalogResult

#End Region

#Region "Price and quantity functions"
    ''' <summary>
    ''' Vraci DPH sazbu zbozi 
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ReadOnly Property CatalogItemDPHSazba(ByVal IDSkupina As Integer) As SazbaDPH
    ''' <summary>
    ''' Vraci cenu pro polozku zbozi
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDProdukt">ID polozky zbozi</param>
    ''' <param name="US">Uzivatelske nastaveni (identifikuje uzivatele)</param>
    ''' <returns>CatalogItemPrice </returns>
    ReadOnly Property CatalogItemPrice(ByVal IDSkupina As Integer, ByVal IDProdukt As Integer, ByVal US As UserSettingClass) As CatalogItemPrice
    ''' <summary>
    ''' Vraci mnozstvi skladem pro konkretni polozku
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDProdukt">ID polozky</param>
    ''' <param name="IDSklad">ID skladu </param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    ''' <returns>mnozstvi</returns>
    ReadOnly Property CatalogItemAvailableQuantity(ByVal IDSkupina As Integer, ByVal IDProdukt As Integer, ByVal IDSklad As Integer, ByVal US As UserSettingClass) As Double
#End Region

#Region "Shop functions = basket functions"
    ''' <summary>
    ''' Vraci adresu provozovny dane firmy
    ''' </summary>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ReadOnly Property AdresaProvozovny(ByVal IDProvozovna As Integer) As Adresa
    ''' <summary>
    ''' Vraci moznosti platby dane firmy
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ReadOnly Property PartnerPaymentType(ByVal IDPartner As Integer) As PartnerPaymentType

    ''' <summary>
    ''' Pridani polozky do kosiku
    ''' </summary>
    ''' <param name="SessionGUID">ID session uzivatele</param>
    ''' <param name="IDZakaznik">ID zakaznika</param>
    ''' <param name="IDZakaznikProvozovna">ID provozovny zakaznika</param>
    ''' <param name="Item">Informace o zbozi</param>
    ''' <param name="Mnozstvi">Mnozstvi nakupu</param>
    ''' <param name="Poznamka">Poznamka k nakupu</param>
    ''' <param name="ZakaznikIDSklad">ID skladu, 0 = vsechny sklady</param>
    ''' <param name="HistoryItem">Polozka historie hledani</param>
    ''' <returns>ID radky</returns>
    Function BasketAddItem(ByVal SessionGUID As String, ByVal IDZakaznik As Integer, ByVal IDZakaznikProvozovna As Integer, ByVal Item As WebCatalogItem, ByVal Mnozstvi As Double, ByVal Poznamka As String, ByVal ZakaznikIDSklad As Integer, ByVal HistoryItem As SearchHistoryItem) As Integer


    ''' <summary>
    ''' Aktualizuje informace o historii polozky kosiku
    ''' </summary>
    ''' <param name="ID"> ID radky</param>
    ''' <param name="HistoryInfo">Informace o historii</param>
    Sub BasketUpdateItemHistoryInfo(ByVal ID As Integer, ByVal HistoryInfo As SearchHistoryItemDescriptor)

    ''' <summary>
    ''' Smaze radku z kosiku
    ''' </summary>
    ''' <param name="ID">ID radky</param>
    Sub BasketRemoveItem(ByVal ID As Integer)
    ''' <summary>
    ''' Vymaze cely kosik
    ''' </summary>
    ''' <param name="SessionGUID">Session ID</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    Sub BasketClear(ByVal SessionGUID As String, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean)

    ''' <summary>
    ''' Upravi mnozstvi polozky v kosiku
    ''' </summary>
    Sub BasketUpdateItem(ByVal ID As Integer, ByVal AddMJ As Double)


    ''' <summary>
    ''' Smaze z kosiku vsechny radky produktu
    ''' </summary>
    ''' <param name="IDProdukt">ID produktu</param>
    ''' <param name="SessionGUID">Session ID</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    Sub BasketRemoveItemByProductID(ByVal SessionGUID As String, ByVal IDProdukt As Integer, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean)
    ''' <summary>
    ''' Smaze z kosiku vsechny radky skupiny
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="SessionGUID">Session ID</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    Sub BasketRemoveItemByGroupID(ByVal SessionGUID As String, ByVal IDSkupina As Integer, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean)

    ''' <summary>
    ''' Vraci pocet mernych jednotek ve vsech vyskytech stejne skupiny
    ''' </summary>
    ''' <param name="SessionGUID">ID Session</param>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDPartner">ID Firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    ReadOnly Property BasketItemsCountByGroupID(ByVal SessionGUID As String, ByVal IDSkupina As Integer, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean) As Double
    ''' <summary>
    ''' Vraci pocet mernych jednotek ve vsech vyskytech stejneho produktu
    ''' </summary>
    ''' <param name="SessionGUID">ID Session</param>
    ''' <param name="IDProdukt">ID produktu</param>
    ''' <param name="IDPartner">ID Firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    ReadOnly Property BasketItemsCountByProductID(ByVal SessionGUID As String, ByVal IDProdukt As Integer, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean) As Double

    ''' <summary>
    ''' Vraci stav kosiku
    ''' </summary>
    ''' <param name="SessionGUID">ID session</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    ''' <returns>BasketInfo kosik pro horni zobrazeni </returns>
    ReadOnly Property BasketInfo(ByVal SessionGUID As String, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal RegisteredUser As Boolean) As BasketInfo
    ''' <summary>
    ''' Obsah kosiku
    ''' </summary>
    ''' <param name="SessionGUID">ID session</param>
    ''' <param name="IDPartner">ID firmy</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="RegisteredUser">Zda jde o registrovaneho uzivatele</param>
    ''' <returns>obsah nakupu BasketContent</returns>
    ReadOnly Property BasketContent(ByVal SessionGUID As String, ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal IDSklad As Integer, ByVal RegisteredUser As Boolean) As BasketContent

#End Region

#Region "Search in system functions"
    ''' <summary>
    ''' Provede vyhledani produktu v systemu
    ''' </summary>
    ''' <param name="Kod">kod k vyhledani </param>
    ''' <param name="Rezim">jakym zpusobem se hleda</param>
    ''' <param name="Location">kde se hleda</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function SearchInSystemToWebCatalogResult(ByVal Kod As String, ByVal Rezim As Enums.SearchMode, ByVal Location As Enums.CatalogSearchLocation, ByVal FilterBrands As Boolean, ByVal FilteredBrand As String, ByVal StockSetting As StockViewSetting, ByVal US As UserSettingClass) As WebCatalogResult

    ''' <summary>
    ''' Provede vyhledani nahradnich dilu pro zbozi s danym ID
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny zbozi</param>
    Function SearchInSystemReplacingToWebCatalogResult(ByVal IDSkupina As Integer, ByVal StockSetting As StockViewSetting, ByVal US As UserSettingClass) As WebCatalogResult

    ''' <summary>
    ''' Provede vyhledani produktu z databaze Cross
    ''' </summary>
    ''' <param name="Kod">kod k vyhledani </param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    Function SearchInCrossToWebCatalogResult(ByVal Kod As String, ByVal HledatOE As Boolean, ByVal HledatSkupiny As Boolean, ByVal HledatProdukty As Boolean, ByVal Metoda As Enums.SearchMode, ByVal US As UserSettingClass) As WebCatalogResult


    ''' <summary>
    ''' Vraci seznam brandu
    ''' </summary>
    Function GetSystemBrandList() As Collection
#End Region

#Region "Partners functions"
    ''' <summary>
    ''' Vraci informace o partnerovi
    ''' </summary>
    ''' <param name="ID">ID Partnera</param>
    ''' <returns>Informace o partnerovi</returns>
    ReadOnly Property NastaveniPartnera(ByVal ID As Integer) As NastaveniPartnera

    ''' <summary>
    ''' Vraci seznam statu
    ''' </summary>
    Function GetCountryList() As CountryList
    ''' <summary>
    ''' Vraci seznam doprav podle typu platby
    ''' </summary>
    Function GetTransportList(ByVal PaymentType As RALMETECPartners.PartnerPaymentType) As RALMETECPartners.Dopravy
    ''' <summary>
    ''' Vraci seznam doprav podle typu platby
    ''' </summary>
    Function GetTransportList(ByVal PaymentType As RALMETECPartners.PartnerPaymentType, ByVal PartnerID As Integer) As RALMETECPartners.Dopravy


    ''' <summary>
    ''' Vraci seznam provozoven partnera
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    Function GetPartnerBranchList(ByVal IDPartner As Integer) As Provozovny

    ''' <summary>
    ''' Vraci nastaveni prijemce
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    Function GetRecipientSetting(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer) As RecipientSetting


    ''' <summary>
    ''' Vytvori objednavku
    ''' </summary>
    Function OrderCreate(ByVal IDPartner As Integer, ByVal IDPrijemce As Integer, ByVal IDDoprava As Integer, ByVal IDMena As Integer, ByVal IDMenaCizi As Integer, ByVal IDTypUhrady As PartnerPaymentType, ByVal Castka As Double, ByVal CastkaCizi As Double, ByVal Adresa_ODB_Nazev As String, ByVal Adresa_ODB_Ulice As String, ByVal Adresa_ODB_Mesto As String, ByVal Adresa_ODB_PSC As String, ByVal Adresa_ODB_Stat As String, ByVal Adresa_ODB_ICO As String, ByVal Adresa_ODB_DIC As String, ByVal Adresa_ODB_tel As String, ByVal Adresa_PRJ_Nazev As String, ByVal Adresa_PRJ_Ulice As String, ByVal Adresa_PRJ_Mesto As String, ByVal Adresa_PRJ_PSC As String, ByVal Adresa_PRJ_Stat As String, ByVal Poznamka As String, ByVal IDStredisko As Integer, ByVal IDSklad As Integer, ByVal Polozky As BasketContent, ByVal PolozkyObjednatChybejici As Boolean) As Integer


#End Region

#Region "Informations functions"

    ''' <summary>
    ''' Vraci seznam objednavek partnera
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <returns>seznam objednavek</returns>
    ReadOnly Property OrderList(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal DateFrom As Date, ByVal DateTo As Date) As OrderList
    ''' <summary>
    ''' Vraci detail objednavky
    ''' </summary>
    ''' <param name="Order">Objednavka</param>
    ReadOnly Property OrderDetail(ByVal Order As Order) As Order

    ''' <summary>
    ''' Vraci seznam faktur
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ReadOnly Property InvoiceList(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal DateFrom As Date, ByVal DateTo As Date) As InvoiceList
    ''' <summary>
    ''' Provadi kompletni nacteni faktury
    ''' </summary>
    ''' <param name="Invoice">Faktura</param>
    ReadOnly Property InvoiceDetail(ByVal Invoice As Invoice) As Invoice


    ''' <summary>
    ''' Vraci seznam dodacich listu
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ReadOnly Property DeliveryAdviceList(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal DateFrom As Date, ByVal DateTo As Date) As DeliveryAdviceList
    ''' <summary>
    ''' Provadi kompletni nacteni dodaciho listu
    ''' </summary>
    ''' <param name="DeliveryAdvice">Dodaci list</param>
    ReadOnly Property DeliveryAdviceDetail(ByVal DeliveryAdvice As DeliveryAdvice) As DeliveryAdvice

#End Region

#Region "News"

    ''' <summary>
    ''' Vraci seznam novinek 
    ''' </summary>
    ''' <param name="shopCatalogueType">Typ katalogu</param>
    ''' <param name="ImgAbsPath">Absolutni cesta ke slozce obrazku</param>
    ''' <param name="ImgRelPath">Relativni cesta k obrazkum</param>
    ''' <param name="GS">Globalni nastaveni</param>
    ''' <returns>Seznam novinek</returns>
    ReadOnly Property News(ByVal shopCatalogueType As Enums.ShopCatalogueType, ByVal ImgAbsPath As String, ByVal ImgRelPath As String, ByVal GS As GlobalSettingClass, ByVal showHistoryXml As Boolean) As NewsList


    ''' <summary>
    ''' Vraci detail novinky 
    ''' </summary>
    ''' <param name="IDNews">ID novinky</param>
    ''' <param name="ImgAbsPath">Absolutni cesta ke slozce obrazku</param>
    ''' <param name="GS">Globalni nastaveni</param>
    ''' <param name="US">Uzivatelske nastaveni</param>
    ''' <param name="ImgRelPath">Relativni cesta k obrazkum</param>
    ''' <returns>Novinka</returns>
    ReadOnly Property NewsDetail(ByVal IDNews As Integer, ByVal US As UserSettingClass, ByVal ImgAbsPath As String, ByVal ImgRelPath As String, ByVal GS As GlobalSettingClass) As NewsItem

#End Region
    
#Region "Search"
    ''' <summary>
    ''' Vraci historii hledani dane firmy
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="Type">Typ historie</param>
    ReadOnly Property SearchHistory(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal Type As SearchHistoryType) As SearchHistory

    ''' <summary>
    ''' Vraci polozku z historie hledani
    ''' </summary>
    ''' <param name="ID">ID polozky</param>
    ReadOnly Property SearchHistoryItem(ByVal ID As Integer) As SearchHistoryItem

    ''' <summary>
    ''' Vlozi novou polozku do historie hledani
    ''' </summary>
    ''' <param name="IDPartner">ID Partner id</param>
    ''' <param name="IDProvozovna">ID Partner provozovna</param>
    ''' <param name="Item">Polozka do historie hledani</param>
    Sub SearchHistoryAdd(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal Item As SearchHistoryItem)

    ''' <summary>
    ''' Vraci, zda je IP adresa blokovana
    ''' </summary>
    ''' <param name="IP">IP adresa</param>
    Function IsIPAddressBlocked(ByVal IP As String) As Boolean


#End Region

#Region "Bonus system"
    ''' <summary>
    ''' Identifies the customer through the whole UserSettingClass rather than separate IDs, as
    ''' the price and stock members do.
    ''' </summary>
    ReadOnly Property BonusInfo(ByVal US As UserSettingClass) As BonusPoints

#End Region

#Region "Enhanced info"
    ''' <summary>
    ''' Prida SPZ 
    ''' </summary>
    ''' <param name="CustomerID">ID zakaznika</param>
    ''' <param name="Item">Polozka</param>
    Function EnhancedInfo_SPZ_Add(ByVal CustomerID As Integer, ByVal Item As EnhancedInfo_SPZ_ListItem) As Boolean


    ''' <summary>
    ''' Provadi zmenu polozky v enhanced info
    ''' </summary>
    ''' <param name="ID">ID radky</param>
    ''' <param name="Item">Polozka</param>
    Function EnhancedInfo_SPZ_Update(ByVal ID As Integer, ByVal Item As EnhancedInfo_SPZ_ListItem) As Boolean

    ''' <summary>
    ''' Provede smazani auta z tabulky aut
    ''' </summary>
    ''' <param name="ID">ID radky</param>
    Function EnhancedInfo_SPZ_Delete(ByVal ID As Integer) As Boolean

    ''' <summary>
    ''' Prida polozku do historie vozidla
    ''' </summary>
    ''' <param name="CustomerID">ID uzivatele</param>
    ''' <param name="item">Radek, ktery se prenasi</param>
    Function EnhancedInfo_SPZ_AddHistoryInfo(ByVal CustomerID As Integer, ByVal item As BasketItem) As Boolean

    ''' <summary>
    ''' Vraci historii uzivatele
    ''' </summary>
    ''' <param name="CustomerID">ID zakaznika</param>
    ''' <param name="SPZID">ID SPZ</param>
    ''' <param name="JustToCar">Pouze pro dane vozidlo</param>
    ReadOnly Property EnhancedInfo_SPZ_HistoryInfo(ByVal CustomerID As Integer, ByVal SPZID As Integer, ByVal JustToCar As Boolean) As EnhancedInfo_SPZ_HistoryList

    ''' <summary>
    ''' Vraci informace o jedne SPZ
    ''' </summary>
    ''' <param name="ID">ID radky vozu</param>
    ReadOnly Property EnhancedInfo_SPZ(ByVal ID As Integer) As EnhancedInfo_SPZ_ListItem

    ''' <summary>
    ''' Vraci seznam SPZ zakaznika
    ''' </summary>
    ''' <param name="CustomerID">ID zakaznika</param>
    ReadOnly Property EnhancedInfo_SPZ_List(ByVal CustomerID As Integer) As EnhancedInfo_SPZ_List


#End Region

#Region "Downloads & Tools"
    ''' <summary>
    ''' Has no parameters, unlike most members, so its arguments cannot narrow it to an
    ''' IDPartner or IDProvozovna.
    ''' </summary>
    ReadOnly Property DownloadsList() As RALMETECInformation.DownloadsList
    ''' <summary>
    ''' Returns the same RALMETECInformation.DownloadsList type as DownloadsList, so items of both
    ''' lists have the same shape.
    ''' </summary>
    ReadOnly Property ToolsCatalogueList() As RALMETECInformation.DownloadsList
#End Region

#Region "Registrace noveho uzivatele"
    ''' <summary>
    ''' Provede registraci noveho klienta
    ''' </summary>
    ''' <param name="GS">Globalni nastaveni</param>
    ''' <returns>ID registrace</returns>
    Function RegisterNewClient(ByVal ClientType As Enums.RegisteredClientType, ByVal OdbNazev As String, ByVal OdbAdresa As String, ByVal OdbMesto As String, ByVal OdbPSC As String, ByVal OdbStat As String, ByVal OdbIDStat As Integer, ByVal OdbIC As String, ByVal OdbDIC As String, ByVal OdbICDPH As String, ByVal OdbPhoneNumber As String, ByVal VATPayer As Boolean, ByVal ShipAddressType As Enums.ShipToAdress, ByVal PrjNazev As String, ByVal PrjAdresa As String, ByVal PrjMesto As String, ByVal PrjPSC As String, ByVal PrjStat As String, ByVal PrjIDStat As Integer, ByVal TransportationID As Integer, ByVal Login As String, ByVal PWD1 As String, ByVal PWD2 As String, ByVal SendOrderConfirm As Boolean, ByVal OrderEmail As String, ByVal RegistrationEmail As String, ByVal AutoConfirmRegistration As Boolean, ByVal GS As GlobalSettingClass, ByVal Poznamka As String) As RegistrationResponse


    ''' <summary>
    ''' Provadi validaci uzivatelske e-mailove adresy
    ''' </summary>
    ''' <param name="Email">Emailova adresa k validaci</param>
    ''' <returns>Vysledek validace</returns>
    Function RegistrationValidateEmail(ByVal Email As String, ByVal IDCountry As Integer) As RegistrationValidatonResponse
    ''' <summary>
    ''' Provadi validaci identifikacniho cisla
    ''' </summary>
    ''' <param name="IdentNumber">Identifikacni cislo k validaci</param>
    ''' <returns>Vysledek validace</returns>
    Function RegistrationValidateIdentNumber(ByVal IdentNumber As String, ByVal IDCountry As Integer) As RegistrationValidatonResponse

#End Region


#Region "Funkce pro administratory"

    ''' <summary>
    ''' Vraci seznam zakazniku podle daneho vyhledani
    ''' </summary>
    ''' <param name="Search"> Udaj k vyhledani</param>
    ''' <param name="TopSelect">Pocet vracenych zaznamu</param>
    Function CustomerList(ByVal Search As String, ByVal TopSelect As Integer) As CustomerList

#End Region

#Region "Propojeni odkazu mezi systemem a TecDoc"

    ''' <summary>
    ''' Vraci seznam odkazu na webove stranky v systemu
    ''' </summary>
    ReadOnly Property SearchLinks() As SearchLinks

    ''' <summary>
    ''' Vraci seznam skladu
    ''' </summary>
    ReadOnly Property StockList() As StockList
#End Region

#Region "Nastaveni"
    ''' <summary>
    ''' Vraci seznam oblibenych vyrobcu partnera
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="CarType">Typ vozidla</param>
    ReadOnly Property Favorites_ManuList(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal CarType As Integer) As TecDocManufactSelectorList


    ''' <summary>
    ''' Odstrani vyrobce z oblibenych
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="CarType">Typ vozidla</param>
    Sub Favorites_ManuDelete(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal IDManu As Integer, ByVal CarType As Integer)



    ''' <summary>
    ''' Prida vyrobce do oblibenych
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="CarType">Typ vozidla</param>
    Sub Favorites_ManuAdd(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal Manu As TecDocManufactSelectorListItem, ByVal CarType As Integer)

    ''' <summary>
    ''' Obnovi vychozi seznam oblibenych vyrobcu
    ''' </summary>
    ''' <param name="IDPartner">ID partnera</param>
    ''' <param name="IDProvozovna">ID provozovny</param>
    ''' <param name="CarType">Typ vozidla</param>
    Sub Favorites_ManuReset(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal CarType As Integer)


    ''' <summary>
    ''' Vraci obchodni podminky
    ''' </summary>
    ReadOnly Property TradingTerms() As String

    ''' <summary>
    ''' Vraci, zda existuji obchodni podminky
    ''' </summary>
    ReadOnly Property HasTradingTerms() As Boolean

    ''' <summary>
    ''' Vraci dodaci podminky
    ''' </summary>
    ReadOnly Property DeliveryTerms() As String

    ''' <summary>
    ''' Vraci, zda existuji dodaci podminky
    ''' </summary>
    ReadOnly Property HasDeliveryTerms() As Boolean


    ''' <summary>
    ''' Vraci, zda se ma tisknout objednavka
    ''' </summary>
    ''' <param name="IDStredisko">ID strediska partnera</param>
    ReadOnly Property PrintOrder(ByVal IDStredisko As Integer) As Boolean

#End Region

#Region "Google analytics"
    ''' <summary>
    ''' Header and items of one order are separate calls keyed by the same OrderID.
    ''' </summary>
    Function GAOrderHeader(ByVal OrderID As Integer) As GAOrderHeader
    Function GAOrderItems(ByVal OrderID As Integer) As List(Of GAOrderItem)
#End Region

End Interface
