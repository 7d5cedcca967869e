''' <summary>
''' Holds the shop-wide settings as plain private fields behind read/write properties, together with
''' a load status and message pair that starts at _NA and empty. No property validates or
''' cross-checks another. Each getter returns its field, several string getters trim on the way out,
''' and every setter stores the value exactly as given. Nested objects (stock view, localization,
''' the DenniSleva setting and the AdresaSidla address) start as fresh instances rather than
''' Nothing. Because the class is Serializable, binary serialization captures the private fields
''' themselves, not the properties.
''' </summary>
<Serializable()>
Public Class GlobalSettingClass
    ''' <summary>
    ''' Starts at _NA (-1), a value distinct from every other member, so a freshly built instance
    ''' reports _NA until a caller assigns a status.
    ''' </summary>
    Private iLoadingReponse As GlobalSettingLoadResponse = GlobalSettingLoadResponse._NA
    ''' <summary>
    ''' Binary serialization records fields by name, so renaming this or any other private field
    ''' here stops previously stored instances from restoring that value.
    ''' </summary>
    Private iLoadingReponseText As String = ""

    ''' <summary>
    ''' The members carry explicit, non-consecutive values (-1, 1, 4, 9). The field holds the
    ''' underlying Integer, so changing these numbers changes what stored data reads back as.
    ''' </summary>
    Public Enum GlobalSettingLoadResponse As Integer
        _NA = -1
        OK = 1
        BarDatabeseVerzion = 4
        ErrorInLoading = 9
    End Enum

    Public Property LoadingReponse As GlobalSettingLoadResponse
        Get
            Return iLoadingReponse
        End Get
        Set(value As GlobalSettingLoadResponse)
            iLoadingReponse = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing links this text to LoadingReponse; either one can be set without the other.
    ''' </summary>
    Public Property LoadingReponseText As String
        Get
            Return iLoadingReponseText
        End Get
        Set(value As String)
            iLoadingReponseText = value
        End Set
    End Property

    Private iGLOBAL_EshopName As String = ""
    ''' <summary>
    ''' The setter keeps the value untouched and only the getter strips surrounding whitespace, so
    ''' assigning "  Shop " stores that text but reads back "Shop"; the other trimmed properties
    ''' behave the same way. Assigning Nothing makes the getter throw NullReferenceException,
    ''' because Trim is called on the stored reference.
    ''' </summary>
    Public Property GLOBAL_EshopName() As String
        Get
            Return iGLOBAL_EshopName.Trim
        End Get
        Set(ByVal value As String)
            iGLOBAL_EshopName = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to -1, and the setter accepts any integer with no range check; GLOBAL_IDStredisko
    ''' and the other ID settings follow the same pattern.
    ''' </summary>
    Private iGlobal_IDProvozovna As Integer = -1
    Public Property GLOBAL_IDProvozovna() As Integer
        Get
            Return iGlobal_IDProvozovna
        End Get
        Set(ByVal value As Integer)
            iGlobal_IDProvozovna = value
        End Set
    End Property

    Private iGlobal_IDStredisko As Integer = -1
    Public Property GLOBAL_IDStredisko() As Integer
        Get
            Return iGlobal_IDStredisko
        End Get
        Set(ByVal value As Integer)
            iGlobal_IDStredisko = value
        End Set
    End Property

    ''' <summary>
    ''' The View flags from here through GLOBAL_ViewSellInfo are independent switches defaulting to
    ''' False; none depends on another.
    ''' </summary>
    Private iGlobal_ViewDiscount As Boolean = False
    Public Property GLOBAL_ViewDiscount() As Boolean
        Get
            Return iGlobal_ViewDiscount
        End Get
        Set(ByVal value As Boolean)
            iGlobal_ViewDiscount = value
        End Set
    End Property

    Private iGlobal_ViewInvoices As Boolean = False
    Public Property GLOBAL_ViewInvoices() As Boolean
        Get
            Return iGlobal_ViewInvoices
        End Get
        Set(ByVal value As Boolean)
            iGlobal_ViewInvoices = value
        End Set
    End Property

    Private iGlobal_ViewMechanicItemDetails As Boolean = False
    Public Property GLOBAL_ViewMechanicItemDetails() As Boolean
        Get
            Return iGlobal_ViewMechanicItemDetails
        End Get
        Set(ByVal value As Boolean)
            iGlobal_ViewMechanicItemDetails = value
        End Set
    End Property

    Private iGlobal_ViewOrders As Boolean = False
    Public Property GLOBAL_ViewOrders() As Boolean
        Get
            Return iGlobal_ViewOrders
        End Get
        Set(ByVal value As Boolean)
            iGlobal_ViewOrders = value
        End Set
    End Property

    Private iGlobal_ViewSellInfo As Boolean = False
    Public Property GLOBAL_ViewSellInfo() As Boolean
        Get
            Return iGlobal_ViewSellInfo
        End Get
        Set(ByVal value As Boolean)
            iGlobal_ViewSellInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Built with the constructor argument False, so the default StockView reports Valid = False.
    ''' Valid has no setter, so only assigning a StockViewSetting created with True changes what
    ''' this property reports.
    ''' </summary>
    Private iStockView As New StockViewSetting(False)
    Public Property StockView() As StockViewSetting
        Get
            Return iStockView
        End Get
        Set(ByVal value As StockViewSetting)
            iStockView = value
        End Set
    End Property

    Private iInfoSection_BonusSystem As Boolean = False
    Public Property InfoSection_BonusSystem() As Boolean
        Get
            Return iInfoSection_BonusSystem
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_BonusSystem = value
        End Set
    End Property

    ''' <summary>
    ''' The four export flags for orders and invoices are stored separately, default to False, and
    ''' can be combined freely.
    ''' </summary>
    Private iInfoSection_Orders_AllowExport_XML As Boolean = False
    Public Property InfoSection_Orders_AllowExport_XML() As Boolean
        Get
            Return iInfoSection_Orders_AllowExport_XML
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_Orders_AllowExport_XML = value
        End Set
    End Property

    Private iInfoSection_Orders_AllowExport_PDF As Boolean = False
    Public Property InfoSection_Orders_AllowExport_PDF() As Boolean
        Get
            Return iInfoSection_Orders_AllowExport_PDF
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_Orders_AllowExport_PDF = value
        End Set
    End Property

    Private iInfoSection_Invoices_AllowExport_XML As Boolean = False
    Public Property InfoSection_Invoices_AllowExport_XML() As Boolean
        Get
            Return iInfoSection_Invoices_AllowExport_XML
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_Invoices_AllowExport_XML = value
        End Set
    End Property

    Private iInfoSection_Invoices_AllowExport_PDF As Boolean = False
    Public Property InfoSection_Invoices_AllowExport_PDF() As Boolean
        Get
            Return iInfoSection_Invoices_AllowExport_PDF
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_Invoices_AllowExport_PDF = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike SMTPServerLogin and SMTPServerMailFrom, the server name and password are returned
    ''' untrimmed, so any whitespace stored in them reaches the caller.
    ''' </summary>
    Private iSMTPServer As String = ""
    Public Property SMTPServer() As String
        Get
            Return iSMTPServer
        End Get
        Set(ByVal value As String)
            iSMTPServer = value
        End Set
    End Property

    Private iSMTPServerLogin As String = ""
    Public Property SMTPServerLogin() As String
        Get
            Return iSMTPServerLogin.Trim
        End Get
        Set(ByVal value As String)
            iSMTPServerLogin = value
        End Set
    End Property

    Private iSMTPServerMailFrom As String = ""
    Public Property SMTPServerMailFrom() As String
        Get
            Return iSMTPServerMailFrom.Trim
        End Get
        Set(ByVal value As String)
            iSMTPServerMailFrom = value
        End Set
    End Property

    Private iSMTPServerPass As String = ""
    Public Property SMTPServerPass() As String
        Get
            Return iSMTPServerPass
        End Get
        Set(ByVal value As String)
            iSMTPServerPass = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0, and no standard port is substituted here, so callers read 0 until a port is
    ''' assigned.
    ''' </summary>
    Private iSMTPServerPort As Integer = 0
    Public Property SMTPServerPort() As Integer
        Get
            Return iSMTPServerPort
        End Get
        Set(ByVal value As Integer)
            iSMTPServerPort = value
        End Set
    End Property

    Private iSMTPUseSSL As Boolean = False
    Public Property SMTPUseSSL() As Boolean
        Get
            Return iSMTPUseSSL
        End Get
        Set(ByVal value As Boolean)
            iSMTPUseSSL = value
        End Set
    End Property

    Private iTecDocCountry As String = ""
    Public Property TecDocCountry() As String
        Get
            Return iTecDocCountry.Trim
        End Get
        Set(ByVal value As String)
            iTecDocCountry = value
        End Set
    End Property

    Private iTecDocCountryGroup As String = ""
    Public Property TecDocCountryGroup() As String
        Get
            Return iTecDocCountryGroup.Trim
        End Get
        Set(ByVal value As String)
            iTecDocCountryGroup = value
        End Set
    End Property

    Private iTecDocLang As String = ""
    Public Property TecDocLang() As String
        Get
            Return iTecDocLang.Trim
        End Get
        Set(ByVal value As String)
            iTecDocLang = value
        End Set
    End Property


    ''' <summary>
    ''' CStr(-1) yields the text "-1", so the default is a non-empty string, and code testing this
    ''' property against "" will not treat the default as empty. The getter trims like the
    ''' neighbouring string settings.
    ''' </summary>
    Private iTecDocProvider As String = CStr(-1)
    Public Property TecDocProvider() As String
        Get
            Return iTecDocProvider.Trim
        End Get
        Set(ByVal value As String)
            iTecDocProvider = value
        End Set
    End Property

    Private iUseTecDoc As Boolean = False
    Public Property UseTecDoc() As Boolean
        Get
            Return iUseTecDoc
        End Get
        Set(ByVal value As Boolean)
            iUseTecDoc = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to WelcomePage until a caller assigns another member of the enum.
    ''' </summary>
    Private iPageAfterLogin As Enums.WebKatalogShowAfterLogin = InterfaceDefinition.Enums.WebKatalogShowAfterLogin.WelcomePage
    Public Property PageAfterLogin() As Enums.WebKatalogShowAfterLogin
        Get
            Return iPageAfterLogin
        End Get
        Set(ByVal value As Enums.WebKatalogShowAfterLogin)
            iPageAfterLogin = value
        End Set
    End Property

    ''' <summary>
    ''' Of the three login-page button flags, only this one defaults to True; the lost-password and
    ''' free-login flags start False.
    ''' </summary>
    Private iLoginPageShowRegistrationButton As Boolean = True
    Public Property LoginPageShowRegistrationButton() As Boolean
        Get
            Return iLoginPageShowRegistrationButton
        End Get
        Set(ByVal value As Boolean)
            iLoginPageShowRegistrationButton = value
        End Set
    End Property

    Private iLoginPageShowLostPwdButton As Boolean = False
    Public Property LoginPageShowLostPwdButton() As Boolean
        Get
            Return iLoginPageShowLostPwdButton
        End Get
        Set(ByVal value As Boolean)
            iLoginPageShowLostPwdButton = value
        End Set
    End Property

    Private iLoginPageShowFreeLoginButton As Boolean = False
    Public Property LoginPageShowFreeLoginButton() As Boolean
        Get
            Return iLoginPageShowFreeLoginButton
        End Get
        Set(ByVal value As Boolean)
            iLoginPageShowFreeLoginButton = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new instance rather than Nothing, but the setter accepts any instance, Nothing
    ''' included.
    ''' </summary>
    Private iDenniSleva As New RALMETECSetting.DenniSleva
    Public Property DenniSleva() As RALMETECSetting.DenniSleva
        Get
            Return iDenniSleva
        End Get
        Set(ByVal value As RALMETECSetting.DenniSleva)
            iDenniSleva = value
        End Set
    End Property

    Private iGLOBAL_AdresaSidla As RALMETECPartners.Adresa
    Private iGLOBAL_AdresaProvozovny As RALMETECPartners.Adresa

    Private iSearchRequestLimited As Boolean = False
    ''' <summary>
    ''' SearchRequestLimited, SearchRequestLimitPermanentBlock and SearchRequestLimitPerDay sit side
    ''' by side with no logic linking them here.
    ''' </summary>
    Public Property SearchRequestLimited() As Boolean
        Get
            Return iSearchRequestLimited
        End Get
        Set(ByVal value As Boolean)
            iSearchRequestLimited = value
        End Set
    End Property

    Private iSearchRequestLimitPermanentBlock As Boolean = False
    Public Property SearchRequestLimitPermanentBlock() As Boolean
        Get
            Return iSearchRequestLimitPermanentBlock
        End Get
        Set(ByVal value As Boolean)
            iSearchRequestLimitPermanentBlock = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 30 whether or not SearchRequestLimited is on. Any integer is accepted, including
    ''' zero or a negative number.
    ''' </summary>
    Private iSearchRequestLimitPerDay As Integer = 30
    Public Property SearchRequestLimitPerDay() As Integer
        Get
            Return iSearchRequestLimitPerDay
        End Get
        Set(ByVal value As Integer)
            iSearchRequestLimitPerDay = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new, non-Nothing address object, so callers can read its members on a fresh
    ''' settings instance.
    ''' </summary>
    Private iAdresaSidla As New RALMETECPartners.Adresa
    Public Property AdresaSidla() As RALMETECPartners.Adresa
        Get
            Return iAdresaSidla
        End Get
        Set(ByVal value As RALMETECPartners.Adresa)
            iAdresaSidla = value
        End Set
    End Property

    Private iVelvaLorSpecific_ImagePath As String = ""
    Public Property VelvaLorSpecific_ImagePath() As String
        Get
            Return iVelvaLorSpecific_ImagePath.Trim
        End Get
        Set(ByVal value As String)
            iVelvaLorSpecific_ImagePath = value
        End Set
    End Property

    ''' <summary>
    ''' The flag and ProviderEmail are independent, so the flag can be True while the trimmed
    ''' address is empty.
    ''' </summary>
    Private iProviderEmailSend As Boolean = False
    Public Property ProviderEmailSend() As Boolean
        Get
            Return iProviderEmailSend
        End Get
        Set(ByVal value As Boolean)
            iProviderEmailSend = value
        End Set
    End Property

    Private iProviderEmail As String = ""
    Public Property ProviderEmail() As String
        Get
            Return iProviderEmail.Trim
        End Get
        Set(ByVal value As String)
            iProviderEmail = value
        End Set
    End Property

    ''' <summary>
    ''' Arguments map in order to DefaultLang, UserCanChange, CZ, PL, UK, DE and SK. The default
    ''' therefore names CZ as the default language while UserCanChange and all five language flags
    ''' are False.
    ''' </summary>
    Private iLocalizationSetting As New LanguagesSetting(Enums.Languages.CZ, False, False, False, False, False, False)
    Public Property LocalizationSetting() As LanguagesSetting
        Get
            Return iLocalizationSetting
        End Get
        Set(ByVal value As LanguagesSetting)
            iLocalizationSetting = value
        End Set
    End Property

    ''' <summary>
    ''' Nested language settings: a default language, a switch for whether the user may change it,
    ''' and one Boolean per language. Its only constructor takes all seven values, so every instance
    ''' is created fully specified.
    ''' </summary>
    <Serializable()>
    Public Class LanguagesSetting

        ''' <summary>
        ''' Visual Basic runs field initializers before the constructor body, so the initial values
        ''' declared below are overwritten by these arguments on every construction.
        ''' </summary>
        Public Sub New(DefaultLang As Enums.Languages, UserCanChange As Boolean, CZ As Boolean, PL As Boolean, UK As Boolean, DE As Boolean, SK As Boolean)
            iLocalizationDefaultLanguage = DefaultLang
            iUserCanChange = UserCanChange
            iCZ = CZ
            iPL = PL
            iUK = UK
            iDE = DE
            iSK = SK
        End Sub

        Private iLocalizationDefaultLanguage As Enums.Languages = Enums.Languages.CZ
        Public Property DefaultLanguage() As Enums.Languages
            Get
                Return iLocalizationDefaultLanguage
            End Get
            Set(ByVal value As Enums.Languages)
                iLocalizationDefaultLanguage = value
            End Set
        End Property

        Private iUserCanChange As Boolean = False
        Public Property UserCanChange() As Boolean
            Get
                Return iUserCanChange
            End Get
            Set(ByVal value As Boolean)
                iUserCanChange = value
            End Set
        End Property

        Private iCZ As Boolean = False
        Public Property CZ() As Boolean
            Get
                Return iCZ
            End Get
            Set(ByVal value As Boolean)
                iCZ = value
            End Set
        End Property

        Private iPL As Boolean = False
        Public Property PL() As Boolean
            Get
                Return iPL
            End Get
            Set(ByVal value As Boolean)
                iPL = value
            End Set
        End Property

        Private iUK As Boolean = False
        Public Property UK() As Boolean
            Get
                Return iUK
            End Get
            Set(ByVal value As Boolean)
                iUK = value
            End Set
        End Property

        Private iDE As Boolean = False
        Public Property DE() As Boolean
            Get
                Return iDE
            End Get
            Set(ByVal value As Boolean)
                iDE = value
            End Set
        End Property

        Private iSK As Boolean = False
        Public Property SK() As Boolean
            Get
                Return iSK
            End Get
            Set(ByVal value As Boolean)
                iSK = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' StockViewType and ShowStockToNotLoggedUsers both default to SymbolImages but are separate
    ''' fields; changing one leaves the other as it was.
    ''' </summary>
    Private iStockViewType As Enums.StockViewTypes = Enums.StockViewTypes.SymbolImages
    Public Property StockViewType() As Enums.StockViewTypes
        Get
            Return iStockViewType
        End Get
        Set(ByVal value As Enums.StockViewTypes)
            iStockViewType = value
        End Set
    End Property

    ''' <summary>
    ''' There is no initializer, so it starts at Boolean's default value, False.
    ''' </summary>
    Private iAllowStockChangeBeforeOrder As Boolean
    Public Property AllowStockChangeBeforeOrder() As Boolean
        Get
            Return iAllowStockChangeBeforeOrder
        End Get
        Set(ByVal value As Boolean)
            iAllowStockChangeBeforeOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to -1 like the other ID settings, with no check that the value refers to anything.
    ''' </summary>
    Private iDefaultTransportID As Integer = -1
    Public Property DefaultTransportID() As Integer
        Get
            Return iDefaultTransportID
        End Get
        Set(ByVal value As Integer)
            iDefaultTransportID = value
        End Set
    End Property

    Private iDefaultViewAllManu As Boolean = False
    Public Property DefaultViewAllManu() As Boolean
        Get
            Return iDefaultViewAllManu
        End Get
        Set(ByVal value As Boolean)
            iDefaultViewAllManu = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to ALL until a caller assigns another search mode.
    ''' </summary>
    Private iDefaultSearchType As Enums.SearchModeNumbers = Enums.SearchModeNumbers.ALL
    Public Property DefaultSearchType() As Enums.SearchModeNumbers
        Get
            Return iDefaultSearchType
        End Get
        Set(ByVal value As Enums.SearchModeNumbers)
            iDefaultSearchType = value
        End Set
    End Property

    ''' <summary>
    ''' Returned untrimmed, so leading or trailing whitespace in the stored text is kept.
    ''' </summary>
    Private iCustomTextOnOrder As String = ""
    Public Property CustomTextOnOrder() As String
        Get
            Return iCustomTextOnOrder
        End Get
        Set(ByVal value As String)
            iCustomTextOnOrder = value
        End Set
    End Property

    Private iShowStockToNotLoggedUsers As Enums.StockViewTypes = Enums.StockViewTypes.SymbolImages
    Public Property ShowStockToNotLoggedUsers() As Enums.StockViewTypes
        Get
            Return iShowStockToNotLoggedUsers
        End Get
        Set(ByVal value As Enums.StockViewTypes)
            iShowStockToNotLoggedUsers = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True; it has no tie to ShowStockToNotLoggedUsers.
    ''' </summary>
    Private iAllowBuyToNotLoggedUsers As Boolean = True
    Public Property AllowBuyToNotLoggedUsers() As Boolean
        Get
            Return iAllowBuyToNotLoggedUsers
        End Get
        Set(ByVal value As Boolean)
            iAllowBuyToNotLoggedUsers = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "CZ" and, unlike the trimmed language string above, is returned without
    ''' trimming.
    ''' </summary>
    Private iTecDocDefaultLanguages As String = "CZ"
    Public Property TecDocDefaultLanguages() As String
        Get
            Return iTecDocDefaultLanguages
        End Get
        Set(ByVal value As String)
            iTecDocDefaultLanguages = value
        End Set
    End Property

    Private iExpandMarks As Boolean = False
    Public Property ExpandMarks() As Boolean
        Get
            Return iExpandMarks
        End Get
        Set(ByVal value As Boolean)
            iExpandMarks = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, like the registration-button and distribution-stock flags; most other
    ''' Boolean settings here start False.
    ''' </summary>
    Private iShowOrderPwd As Boolean = True
    Public Property ShowOrderPwd() As Boolean
        Get
            Return iShowOrderPwd
        End Get
        Set(ByVal value As Boolean)
            iShowOrderPwd = value
        End Set
    End Property
End Class
