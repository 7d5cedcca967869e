''' <summary>
''' Per-user settings object. Properties declared without a modifier are Public. No setter checks
''' its value; each stores whatever it is given.
''' </summary>
<Serializable()> _
Public Class UserSettingClass
    ''' <summary>
    ''' Because the class is marked Serializable, field-based serialization writes every private
    ''' field, including these IDs, the login and both passwords. Renaming, adding or removing a
    ''' field therefore changes the stored form.
    ''' </summary>
    Private iIDPartner As Integer = -1
    ''' <summary>
    ''' Like IDPartner and the three provider IDs, this starts at -1 rather than 0. The setters
    ''' accept any integer, so a reader cannot tell an unset ID from one deliberately set to -1.
    ''' </summary>
    Private iIDProvozovna As Integer = -1
    ''' <summary>
    ''' Kept apart from IDProvozovna; each has its own property, and nothing in this class copies
    ''' one into the other.
    ''' </summary>
    Private iProviderIDProvozovna As Integer = -1
    Private iProviderIDSklad As Integer = -1
    Private iProviderIDStredisko As Integer = -1
    ''' <summary>
    ''' Starts as "", but unlike the TecDoc language string its getter does not replace Nothing.
    ''' Storing Nothing through ProviderNazevStrediska makes later reads return Nothing.
    ''' </summary>
    Private iProviderNazevStrediska As String = ""
    ''' <summary>
    ''' These five view flags all start False and each reads False until its own setter is called;
    ''' setting one never changes another.
    ''' </summary>
    Private iUSER_ViewDiscount As Boolean = False
    Private iUSER_ViewInvoices As Boolean = False
    Private iUSER_ViewOrders As Boolean = False
    Private iUSER_ViewSellInfo As Boolean = False
    Private iUSER_ViewMechanicItemDetails As Boolean = False
    ''' <summary>
    ''' View defaults for a new object: stock shown as SymbolImages, prices as ViewEndPrice, items
    ''' and substitutions in Detailni view, and 25 rows per page.
    ''' </summary>
    Private iUSER_ViewTypeStock As Enums.StockViewTypes = Enums.StockViewTypes.SymbolImages
    ''' <summary>
    ''' Enum fields keep any value assigned to them, including a number cast to the enum that
    ''' matches no named member, because neither the field nor its setter checks it.
    ''' </summary>
    Private iUSER_ViewTypePrices As Enums.PriceViewTypes = Enums.PriceViewTypes.ViewEndPrice
    Private iUSER_ViewPageSize As Integer = 25
    ''' <summary>
    ''' This field has no initializer, so it starts False. The language string below starts as
    ''' Nothing.
    ''' </summary>
    Private iUSER_ViewTecDocOther As Boolean
    Private iUSER_TecDocLanguages As String
    Private iUSER_ExpandMarks As Boolean = False
    ''' <summary>
    ''' Items and substitutions use separate fields of the same enum type, so changing one view
    ''' leaves the other at its own value.
    ''' </summary>
    Private iUSER_ViewItemType As Enums.ItemViewTypes = Enums.ItemViewTypes.Detailni
    Private iUSER_ViewSubstitutionsType As Enums.ItemViewTypes = Enums.ItemViewTypes.Detailni
    Private iInfoSection_BonusSystem As Boolean = False
    Private iLockDayDiscount As Boolean = False
    Private iViewGroupNumberOnElectro As Boolean = False
    ''' <summary>
    ''' DefViewAllManu is the only display flag here that defaults to True.
    ''' </summary>
    Private iDefViewAllManu As Boolean = True
    ''' <summary>
    ''' Login and both password fields start as "", but their setters accept Nothing and their
    ''' getters return it unchanged. A caller reading them should not assume a non-Nothing string.
    ''' </summary>
    Private iLogin As String = ""
    Private iPassword As String = ""
    ''' <summary>
    ''' Password2 is held separately from Password; nothing in this class compares the two or keeps
    ''' them in step.
    ''' </summary>
    Private iPassword2 As String = ""
    ''' <summary>
    ''' The two name strings and two address strings are independent fields; setting one never
    ''' updates another.
    ''' </summary>
    Private iNazevSidlo As String = ""
    Private iNazevProvozovna As String = ""
    Private iAdresaSidlo As String = ""
    Private iAdresaProvozovna As String = ""
    ''' <summary>
    ''' The currency and exchange-rate fields get no initial value here and hold only what a caller
    ''' sets.
    ''' </summary>
    Private iDefaultCurrency As RALMETECCurrency.CurrencyInfo
    Private iPaymentCurrency As RALMETECCurrency.CurrencyInfo
    Private iExchangeRate As RALMETECCurrency.ExchnageRate
    ''' <summary>
    ''' Search limit defaults are not limited, not blocked and 30 requests per day. The three values
    ''' are independent, and nothing here ties PerDay to Limited being True.
    ''' </summary>
    Private iSearchRequestLimited As Boolean = False
    Private iSearchRequestLimitPermanentBlock As Boolean = False
    Private iSearchRequestLimitPerDay As Integer = 30
    ''' <summary>
    ''' A new settings object starts with CZ as its localization language.
    ''' </summary>
    Private iLocalizationLanguage As Enums.Languages = Enums.Languages.CZ
    ''' <summary>
    ''' Starts False and changes only through the SupervisorMode setter; no other code in this class
    ''' assigns it.
    ''' </summary>
    Private iSupervisorMode As Boolean = False
    ''' <summary>
    ''' Each property below is a plain pass-through: the getter returns its backing field and the
    ''' setter overwrites it, with no validation, events or side effects. The order in which callers
    ''' set them therefore does not matter.
    ''' </summary>
    Property IDPartner() As Integer
        Get
            Return iIDPartner
        End Get
        Set(ByVal value As Integer)
            iIDPartner = value
        End Set
    End Property
    Property IDProvozovna() As Integer
        Get
            Return iIDProvozovna
        End Get
        Set(ByVal value As Integer)
            iIDProvozovna = value
        End Set
    End Property
    Property ProviderIDProvozovna() As Integer
        Get
            Return iProviderIDProvozovna
        End Get
        Set(ByVal value As Integer)
            iProviderIDProvozovna = value
        End Set
    End Property
    Property ProviderIDSklad() As Integer
        Get
            Return iProviderIDSklad
        End Get
        Set(ByVal value As Integer)
            iProviderIDSklad = value
        End Set
    End Property
    Property ProviderIDStredisko() As Integer
        Get
            Return iProviderIDStredisko
        End Get
        Set(ByVal value As Integer)
            iProviderIDStredisko = value
        End Set
    End Property
    Property USER_ViewDiscount() As Boolean
        Get
            Return iUSER_ViewDiscount
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewDiscount = value
        End Set
    End Property
    Property USER_ViewInvoices() As Boolean
        Get
            Return iUSER_ViewInvoices
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewInvoices = value
        End Set
    End Property
    Property USER_ViewMechanicItemDetails() As Boolean
        Get
            Return iUSER_ViewMechanicItemDetails
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewMechanicItemDetails = value
        End Set
    End Property
    Property USER_ViewOrders() As Boolean
        Get
            Return iUSER_ViewOrders
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewOrders = value
        End Set
    End Property
    Property USER_ViewSellInfo() As Boolean
        Get
            Return iUSER_ViewSellInfo
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewSellInfo = value
        End Set
    End Property
    Property InfoSection_BonusSystem() As Boolean
        Get
            Return iInfoSection_BonusSystem
        End Get
        Set(ByVal value As Boolean)
            iInfoSection_BonusSystem = value
        End Set
    End Property
    Property USER_ViewTypeStock() As Enums.StockViewTypes
        Get
            Return iUSER_ViewTypeStock
        End Get
        Set(ByVal value As Enums.StockViewTypes)
            iUSER_ViewTypeStock = value
        End Set
    End Property
    Property USER_ViewTypePrices() As Enums.PriceViewTypes
        Get
            Return iUSER_ViewTypePrices
        End Get
        Set(ByVal value As Enums.PriceViewTypes)
            iUSER_ViewTypePrices = value
        End Set
    End Property
    Property USER_ViewTecDocOther() As Boolean
        Get
            Return iUSER_ViewTecDocOther
        End Get
        Set(ByVal value As Boolean)
            iUSER_ViewTecDocOther = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores Nothing as given and only this getter turns it into "", so the field
    ''' itself can still hold Nothing after a set.
    ''' </summary>
    Property USER_TecDocLanguages() As String
        Get
            ' Turns a Nothing field into "", so callers always get a string. A value never set and
            ' one set to "" read the same.
            Return CStr(IIf(iUSER_TecDocLanguages Is Nothing, "", iUSER_TecDocLanguages))
        End Get
        Set(ByVal value As String)
            ' No trimming, splitting or case change is done; the string is kept exactly as passed.
            iUSER_TecDocLanguages = value
        End Set
    End Property
    Property USER_ExpandMarks() As Boolean
        Get
            Return iUSER_ExpandMarks
        End Get
        Set(ByVal value As Boolean)
            iUSER_ExpandMarks = value
        End Set
    End Property
    ''' <summary>
    ''' Any integer is accepted, including 0 or a negative number.
    ''' </summary>
    Property USER_ViewPageSize() As Integer
        Get
            Return iUSER_ViewPageSize
        End Get
        Set(ByVal value As Integer)
            ' Example: setting 0 stores 0, and the next read of USER_ViewPageSize returns 0, not
            ' the default 25.
            iUSER_ViewPageSize = value
        End Set
    End Property
    Property USER_ViewItemType() As Enums.ItemViewTypes
        Get
            Return iUSER_ViewItemType
        End Get
        Set(ByVal value As Enums.ItemViewTypes)
            iUSER_ViewItemType = value
        End Set
    End Property
    Property USER_ViewSubstitutionsType() As Enums.ItemViewTypes
        Get
            Return iUSER_ViewSubstitutionsType
        End Get
        Set(ByVal value As Enums.ItemViewTypes)
            iUSER_ViewSubstitutionsType = value
        End Set
    End Property
    Property ProviderNazevStrediska() As String
        Get
            Return iProviderNazevStrediska
        End Get
        Set(ByVal value As String)
            iProviderNazevStrediska = value
        End Set
    End Property
    Property Login() As String
        Get
            Return iLogin
        End Get
        Set(ByVal value As String)
            iLogin = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the string exactly as stored; no hashing or encoding happens anywhere in this class.
    ''' </summary>
    Property Password() As String
        Get
            Return iPassword
        End Get
        Set(ByVal value As String)
            iPassword = value
        End Set
    End Property
    Property Password2() As String
        Get
            Return iPassword2
        End Get
        Set(ByVal value As String)
            iPassword2 = value
        End Set
    End Property
    Property NazevSidlo() As String
        Get
            Return iNazevSidlo
        End Get
        Set(ByVal value As String)
            iNazevSidlo = value
        End Set
    End Property
    Property NazevProvozovna() As String
        Get
            Return iNazevProvozovna
        End Get
        Set(ByVal value As String)
            iNazevProvozovna = value
        End Set
    End Property
    Property AdresaSidlo() As String
        Get
            Return iAdresaSidlo
        End Get
        Set(ByVal value As String)
            iAdresaSidlo = value
        End Set
    End Property
    Property AdresaProvozovna() As String
        Get
            Return iAdresaProvozovna
        End Get
        Set(ByVal value As String)
            iAdresaProvozovna = value
        End Set
    End Property
    ''' <summary>
    ''' Backs iDefaultCurrency, so the property and field names differ and a search by field name
    ''' will not find this property.
    ''' </summary>
    Property CurrencyDefault() As RALMETECCurrency.CurrencyInfo
        Get
            Return iDefaultCurrency
        End Get
        Set(ByVal value As RALMETECCurrency.CurrencyInfo)
            iDefaultCurrency = value
        End Set
    End Property
    ''' <summary>
    ''' Backs iPaymentCurrency. The default and payment currencies are stored separately and may
    ''' differ; nothing here derives one from the other.
    ''' </summary>
    Property CurrencyOfPayment() As RALMETECCurrency.CurrencyInfo
        Get
            Return iPaymentCurrency
        End Get
        Set(ByVal value As RALMETECCurrency.CurrencyInfo)
            iPaymentCurrency = value
        End Set
    End Property
    ''' <summary>
    ''' The rate is stored on its own; nothing here checks that it matches the two currencies above
    ''' or updates it when they change.
    ''' </summary>
    Property ExchangeRate() As RALMETECCurrency.ExchnageRate
        Get
            Return iExchangeRate
        End Get
        Set(ByVal value As RALMETECCurrency.ExchnageRate)
            iExchangeRate = value
        End Set
    End Property

    Property DefViewAllManu() As Boolean
        Get
            Return iDefViewAllManu
        End Get
        Set(ByVal value As Boolean)
            iDefViewAllManu = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to True changes no other field, so SearchRequestLimitPerDay keeps its current
    ''' value, 30 for a new object, and SearchRequestLimitPermanentBlock stays as it was.
    ''' </summary>
    Property SearchRequestLimited() As Boolean
        Get
            Return iSearchRequestLimited
        End Get
        Set(ByVal value As Boolean)
            iSearchRequestLimited = value
        End Set
    End Property

    Property LockDayDiscount() As Boolean
        Get
            Return iLockDayDiscount
        End Get
        Set(ByVal value As Boolean)
            iLockDayDiscount = value
        End Set
    End Property

    Property SearchRequestLimitPermanentBlock() As Boolean
        Get
            Return iSearchRequestLimitPermanentBlock
        End Get
        Set(ByVal value As Boolean)
            iSearchRequestLimitPermanentBlock = value
        End Set
    End Property

    ''' <summary>
    ''' No range check is made, so 0 or a negative limit is stored as given.
    ''' </summary>
    Property SearchRequestLimitPerDay() As Integer
        Get
            Return iSearchRequestLimitPerDay
        End Get
        Set(ByVal value As Integer)
            iSearchRequestLimitPerDay = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this affects only the localization field; the TecDoc language string in
    ''' USER_TecDocLanguages is stored and read separately.
    ''' </summary>
    Property LocalizationLanguage() As Enums.Languages
        Get
            Return iLocalizationLanguage
        End Get
        Set(ByVal value As Enums.Languages)
            iLocalizationLanguage = value
        End Set
    End Property

    Property ViewGroupNumberOnElectro() As Boolean
        Get
            Return iViewGroupNumberOnElectro
        End Get
        Set(ByVal value As Boolean)
            iViewGroupNumberOnElectro = value
        End Set
    End Property

    Property SupervisorMode() As Boolean
        Get
            Return iSupervisorMode
        End Get
        Set(ByVal value As Boolean)
            iSupervisorMode = value
        End Set
    End Property
End Class
