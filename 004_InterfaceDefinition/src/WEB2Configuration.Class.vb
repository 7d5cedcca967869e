' Holds the settings of one web shop instance: catalogue switches, stock and catalogue web-service
' logins, database connection strings, distribution mode, TecDoc parameters, display flags and
' analytics IDs. Each setting lives in a private field with a default value and is read and
' written through a plain property, with no validation in any setter. A caller gets an instance
' from GetConfiguration, which fills it from a file through Web2ConfigurationLoader.Load when the
' file exists, or from GetDefaultConfiguration, which returns the field defaults. HartStockTitle,
' DistributionStocksTitle and ShowCatalogSelector are the only properties that compute a value;
' they fall back to fixed labels or combine two flags.
Imports InterfaceDefinition.Enums

Public Class WEB2Configuration
    ''' <summary>
    ''' The values are explicit and not contiguous: _NA is -1 and Other is 9, so code that stores or
    ''' compares the numbers must use these values rather than positions.
    ''' </summary>
    Public Enum EshopTypes
        _NA = -1
        PartsWithTecDoc = 0
        PartsWithOutTecDoc = 1
        Other = 9
    End Enum

    ''' <summary>
    ''' A new instance is a PartsWithTecDoc shop until EshopType is set.
    ''' </summary>
    Dim iShopType As EshopTypes = EshopTypes.PartsWithTecDoc
    ''' <summary>
    ''' Both catalogue flags start True, so ShowCatalogSelector is True on a default instance.
    ''' </summary>
    Dim iAllowCatalogMechanic As Boolean = True
    Dim iAllowCatalogElectro As Boolean = True

    ''' <summary>
    ''' Dorvonia, Polcar and SolsaRel catalogues all default to ModuleAvailability.Nobody.
    ''' </summary>
    Dim iDorvoniaCatalogueAvailability As ModuleAvailability = ModuleAvailability.Nobody
    Dim iDorvoniaWebServiceLogin As String = ""
    Dim iDorvoniaWebServicePassword As String = ""
    ''' <summary>
    ''' DorvoniaID and iDorvoniaLoginType share the same default, but only DorvoniaID has a
    ''' property.
    ''' </summary>
    Dim iDorvoniaID As Integer = 10002
    Dim iDorvoniaLoginType As Integer = 10002

    ''' <summary>
    ''' The ACI catalogue and ACIProducts both start off, with empty credentials.
    ''' </summary>
    Dim iAllowCatalogACI As Boolean = False
    Dim iACIWebServiceLogin As String = ""
    Dim iACIWebServicePassword As String = ""
    Dim iACIProducts As Boolean = False


    ''' <summary>
    ''' The Trost and Hart stocks start disabled, with IDs of -1. The setters do not tie an ID to
    ''' its Allow flag, so each can be changed without the other.
    ''' </summary>
    Dim iAllowTrostStock As Boolean = False
    Dim iTrostID As Integer = -1

    Dim iAllowHartStock As Boolean = False
    Dim iHartID As Integer = -1
    Dim iHartWebServiceLogin As String = ""
    Dim iHartWebServicePassword As String = ""

    ''' <summary>
    ''' Starts empty, so HartStockTitle reads "HART" until a non-empty title is assigned.
    ''' </summary>
    Dim iHartStockTitle = ""
    Public Property HartStockTitle() As String
        Get
            ' IIf evaluates both branches and returns Object, which is converted to String on
            ' return. For example, assigning "" or Nothing reads back "HART", and assigning "Main"
            ' reads back "Main".
            Return IIf(String.IsNullOrEmpty(iHartStockTitle), "HART", iHartStockTitle)
        End Get
        Set(ByVal Value As String)
            iHartStockTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' Both the initial value and the getter fallback are "DS", so the title reads "DS" whether the
    ''' field was never set or was set to "" or Nothing.
    ''' </summary>
    Dim iDistributionStocksTitle = "DS"
    Public Property DistributionStocksTitle() As String
        Get
            Return IIf(String.IsNullOrEmpty(iDistributionStocksTitle), "DS", iDistributionStocksTitle)
        End Get
        Set(ByVal Value As String)
            iDistributionStocksTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' The tools catalogue stays off until AllowToolsCatalogue is set.
    ''' </summary>
    Dim iAllowToolsCatalogue As Boolean = False


    ''' <summary>
    ''' A new instance uses the IxleZa connector until a value is set.
    ''' </summary>
    Dim iConnectorType As ConnectorTypes = ConnectorTypes.IxleZa
    ''' <summary>
    ''' Both connection strings start empty. ConnectionStringDistributed is a separate value and is
    ''' not derived from ConnectionString.
    ''' </summary>
    Dim iConnectionString As String = ""
    Dim iConnectionStringDistributed As String = ""

    ''' <summary>
    ''' UseDistribution, DistributionLevel and DistributedPartnerID are set independently. Turning
    ''' distribution on leaves the level at _NA and the partner at -1 until those are assigned as
    ''' well.
    ''' </summary>
    Dim iUseDistribution As Boolean = False
    ''' <summary>
    ''' The enum has no member with value 0.
    ''' </summary>
    Public Enum DistributionLevelEnum
        _NA = -1
        LEVEL1 = 1
        LEVEL2 = 2
    End Enum

    ''' <summary>
    ''' The explicit initializer makes the field start at _NA. Without it the field would hold 0,
    ''' which is not a named member.
    ''' </summary>
    Dim iDistributionLevel As DistributionLevelEnum = DistributionLevelEnum._NA
    Dim iDistributedPartnerID As Integer = -1

    ''' <summary>
    ''' The TecDoc provider starts at -1, language, country and country group start empty, and all
    ''' five per-country flags start False.
    ''' </summary>
    Dim iTecDocProvider As Integer = -1
    Dim iTecDocLang As String = ""
    Dim iTecDocCountry As String = ""
    Dim iTecDocCountryCZ As Boolean = False
    Dim iTecDocCountryPL As Boolean = False
    Dim iTecDocCountryGB As Boolean = False
    Dim iTecDocCountryFR As Boolean = False
    Dim iTecDocCountryDE As Boolean = False
    Dim iTecDocCountryGroup As String = ""
    Dim iCustomTecDocURL As String = ""
    ''' <summary>
    ''' The default port is 80, the standard HTTP port. The setter accepts any integer without a
    ''' range check.
    ''' </summary>
    Dim iCustomTecDcoHTTPPort As Integer = 80

    Dim iSMSUserID As String = ""
    ''' <summary>
    ''' Each instance builds its own LanguagesSetting at construction, from Enums.Languages.CZ and
    ''' six False arguments.
    ''' </summary>
    Dim iLanguageSetting As New GlobalSettingClass.LanguagesSetting(Enums.Languages.CZ, False, False, False, False, False, False)
    ''' <summary>
    ''' Numbers and brands default to SystemIfExistElseTecDoc, while names default to TecDocAllways,
    ''' so a default instance takes names from a different source than numbers and brands.
    ''' </summary>
    Dim iInformationSourcePriorityNumbers As PriorizedInformationSources = PriorizedInformationSources.SystemIfExistElseTecDoc
    Dim iInformationSourcePriorityBrands As PriorizedInformationSources = PriorizedInformationSources.SystemIfExistElseTecDoc
    Dim iInformationSourcePriorityNames As PriorizedInformationSources = PriorizedInformationSources.TecDocAllways

    Dim iWebDisplayIxlezaLogo As Boolean = True
    Dim iWebDisplayTecDocLogo As Boolean = True
    Dim iWebDisplayCopyright As Boolean = True
    Dim iWebDisplayCompanyInfo As Boolean = True
    Dim iWebDisplayRegistrationICDPH As Boolean = False

    ''' <summary>
    ''' Both analytics values start empty until set.
    ''' </summary>
    Dim iGoogleAnalyticsID As String = ""
    Dim iGoogleAnalyticsDomain As String = ""


    ''' <summary>
    ''' The body is empty. Every default comes from the field and auto-property initializers, which
    ''' run when the object is created.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Each read creates a default instance and replaces it with the loader's result only when the
    ''' file exists. A missing file therefore gives defaults with no error, and each access reads
    ''' the file again. Nothing is caught here, so an exception from Web2ConfigurationLoader.Load
    ''' reaches the caller.
    ''' </summary>
    Public Shared ReadOnly Property GetConfiguration(ByVal ConfigFile As String) As WEB2Configuration
        Get
            Dim config As New WEB2Configuration
            If IO.File.Exists(ConfigFile) Then
                config = Web2ConfigurationLoader.Load(ConfigFile)
            End If
            Return config
        End Get
    End Property

    ''' <summary>
    ''' Returns a new object on each read, so changes a caller makes do not affect other callers.
    ''' </summary>
    Public Shared ReadOnly Property GetDefaultConfiguration() As WEB2Configuration
        Get
            Return New WEB2Configuration
        End Get
    End Property

    Public Property EshopType() As EshopTypes
        Get
            Return iShopType
        End Get
        Set(ByVal Value As EshopTypes)
            iShopType = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored exactly as given. Nothing checks its format or whether it can connect.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return iConnectionString
        End Get
        Set(ByVal Value As String)
            iConnectionString = Value
        End Set
    End Property

    Public Property ConnectionStringDistributed() As String
        Get
            Return iConnectionStringDistributed
        End Get
        Set(ByVal Value As String)
            iConnectionStringDistributed = Value
        End Set
    End Property

    Public Property UseDistribution() As Boolean
        Get
            Return iUseDistribution
        End Get
        Set(ByVal Value As Boolean)
            iUseDistribution = Value
        End Set
    End Property

    ''' <summary>
    ''' Any DistributionLevelEnum value is stored, including _NA, whatever UseDistribution holds.
    ''' </summary>
    Public Property DistributionLevel() As DistributionLevelEnum
        Get
            Return iDistributionLevel
        End Get
        Set(ByVal Value As DistributionLevelEnum)
            iDistributionLevel = Value
        End Set
    End Property

    Public Property DistributedPartnerID() As Integer
        Get
            Return iDistributedPartnerID
        End Get
        Set(ByVal Value As Integer)
            iDistributedPartnerID = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the IxleZa default with the given connector type and leaves the connection strings
    ''' unchanged.
    ''' </summary>
    Public Property ConnectorType() As ConnectorTypes
        Get
            Return iConnectorType
        End Get
        Set(ByVal Value As ConnectorTypes)
            iConnectorType = Value
        End Set
    End Property

    Public Property TecDocProvider() As Integer
        Get
            Return iTecDocProvider
        End Get
        Set(ByVal Value As Integer)
            iTecDocProvider = Value
        End Set
    End Property

    Public Property TecDocLang() As String
        Get
            Return iTecDocLang
        End Get
        Set(ByVal Value As String)
            iTecDocLang = Value
        End Set
    End Property

    ''' <summary>
    ''' TecDocCountry is a separate string and is not derived from the five per-country flags below.
    ''' </summary>
    Public Property TecDocCountry() As String
        Get
            Return iTecDocCountry
        End Get
        Set(ByVal Value As String)
            iTecDocCountry = Value
        End Set
    End Property

    Public Property TecDocCountryCZ() As Boolean
        Get
            Return iTecDocCountryCZ
        End Get
        Set(ByVal Value As Boolean)
            iTecDocCountryCZ = Value
        End Set
    End Property
    Public Property TecDocCountryPL() As Boolean
        Get
            Return iTecDocCountryPL
        End Get
        Set(ByVal Value As Boolean)
            iTecDocCountryPL = Value
        End Set
    End Property
    Public Property TecDocCountryGB() As Boolean
        Get
            Return iTecDocCountryGB
        End Get
        Set(ByVal Value As Boolean)
            iTecDocCountryGB = Value
        End Set
    End Property
    Public Property TecDocCountryFR() As Boolean
        Get
            Return iTecDocCountryFR
        End Get
        Set(ByVal Value As Boolean)
            iTecDocCountryFR = Value
        End Set
    End Property
    Public Property TecDocCountryDE() As Boolean
        Get
            Return iTecDocCountryDE
        End Get
        Set(ByVal Value As Boolean)
            iTecDocCountryDE = Value
        End Set
    End Property
    Public Property TecDocCountryGroup() As String
        Get
            Return iTecDocCountryGroup
        End Get
        Set(ByVal Value As String)
            iTecDocCountryGroup = Value
        End Set
    End Property
    Public Property CustomTecDocURL() As String
        Get
            Return iCustomTecDocURL
        End Get
        Set(ByVal Value As String)
            iCustomTecDocURL = Value
        End Set
    End Property
    Public Property CustomTecDcoHTTPPort() As Integer
        Get
            Return iCustomTecDcoHTTPPort
        End Get
        Set(ByVal Value As Integer)
            iCustomTecDcoHTTPPort = Value
        End Set
    End Property


    ''' <summary>
    ''' Replaces the whole LanguagesSetting built at construction with the value passed in.
    ''' </summary>
    Public Property LanguageSetting() As GlobalSettingClass.LanguagesSetting
        Get
            Return iLanguageSetting
        End Get
        Set(ByVal Value As GlobalSettingClass.LanguagesSetting)
            iLanguageSetting = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this or AllowCatalogElectro changes what ShowCatalogSelector returns.
    ''' </summary>
    Public Property AllowCatalogMechanic() As Boolean
        Get
            Return iAllowCatalogMechanic
        End Get
        Set(ByVal Value As Boolean)
            iAllowCatalogMechanic = Value
        End Set
    End Property

    Public Property AllowCatalogElectro() As Boolean
        Get
            Return iAllowCatalogElectro
        End Get
        Set(ByVal Value As Boolean)
            iAllowCatalogElectro = Value
        End Set
    End Property

    Public Property DorvoniaCatalogueAvailability() As ModuleAvailability
        Get
            Return iDorvoniaCatalogueAvailability
        End Get
        Set(ByVal Value As ModuleAvailability)
            iDorvoniaCatalogueAvailability = Value
        End Set
    End Property

    Public Property DorvoniaWebServiceLogin() As String
        Get
            Return iDorvoniaWebServiceLogin
        End Get
        Set(ByVal Value As String)
            iDorvoniaWebServiceLogin = Value
        End Set
    End Property
    Public Property DorvoniaWebServicePassword() As String
        Get
            Return iDorvoniaWebServicePassword
        End Get
        Set(ByVal Value As String)
            iDorvoniaWebServicePassword = Value
        End Set
    End Property


    Public Property AllowCatalogACI As Boolean
        Get
            Return iAllowCatalogACI
        End Get
        Set(value As Boolean)
            iAllowCatalogACI = value
        End Set
    End Property
    Public Property ACIWebServiceLogin() As String
        Get
            Return iACIWebServiceLogin
        End Get
        Set(ByVal Value As String)
            iACIWebServiceLogin = Value
        End Set
    End Property
    Public Property ACIWebServicePassword() As String
        Get
            Return iACIWebServicePassword
        End Get
        Set(ByVal Value As String)
            iACIWebServicePassword = Value
        End Set
    End Property

    Public Property ACIProducts As Boolean
        Get
            Return iACIProducts
        End Get
        Set(value As Boolean)
            iACIProducts = value
        End Set
    End Property


    Public Property AllowTrostStock() As Boolean
        Get
            Return iAllowTrostStock
        End Get
        Set(ByVal Value As Boolean)
            iAllowTrostStock = Value
        End Set
    End Property

    Public Property TrostID() As Integer
        Get
            Return iTrostID
        End Get
        Set(ByVal Value As Integer)
            iTrostID = Value
        End Set
    End Property

    Public Property AllowHartStock() As Boolean
        Get
            Return iAllowHartStock
        End Get
        Set(ByVal Value As Boolean)
            iAllowHartStock = Value
        End Set
    End Property


    Public Property HartID() As Integer
        Get
            Return iHartID
        End Get
        Set(ByVal Value As Integer)
            iHartID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting DorvoniaID changes only iDorvoniaID, so iDorvoniaLoginType keeps 10002.
    ''' </summary>
    Public Property DorvoniaID() As Integer
        Get
            Return iDorvoniaID
        End Get
        Set(ByVal Value As Integer)
            iDorvoniaID = Value
        End Set
    End Property


    Public Property HartWebServiceLogin() As String
        Get
            Return iHartWebServiceLogin
        End Get
        Set(ByVal Value As String)
            iHartWebServiceLogin = Value
        End Set
    End Property
    Public Property HartWebServicePassword() As String
        Get
            Return iHartWebServicePassword
        End Get
        Set(ByVal Value As String)
            iHartWebServicePassword = Value
        End Set
    End Property

    Public Property AllowToolsCatalogue() As Boolean
        Get
            Return iAllowToolsCatalogue
        End Get
        Set(ByVal Value As Boolean)
            iAllowToolsCatalogue = Value
        End Set
    End Property

    Public Property SMSUserID() As String
        Get
            Return iSMSUserID
        End Get
        Set(ByVal Value As String)
            iSMSUserID = Value
        End Set
    End Property

    ''' <summary>
    ''' Computed on every read from the two catalogue flags and has no setter. It returns True only
    ''' when both are True. For example, Mechanic True with Electro False gives False, and both
    ''' False also gives False.
    ''' </summary>
    Public ReadOnly Property ShowCatalogSelector As Boolean
        Get
            ' And evaluates both operands. With two Boolean properties the result is the same as
            ' AndAlso.
            If AllowCatalogElectro And AllowCatalogMechanic Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The three priorities are independent, so numbers, brands and names can each take their
    ''' information from a different source.
    ''' </summary>
    Public Property InformationSourcePriorityNumbers As PriorizedInformationSources
        Get
            Return iInformationSourcePriorityNumbers
        End Get
        Set(value As PriorizedInformationSources)
            iInformationSourcePriorityNumbers = value
        End Set
    End Property
    Public Property InformationSourcePriorityBrands As PriorizedInformationSources
        Get
            Return iInformationSourcePriorityBrands
        End Get
        Set(value As PriorizedInformationSources)
            iInformationSourcePriorityBrands = value
        End Set
    End Property
    Public Property InformationSourcePriorityNames As PriorizedInformationSources
        Get
            Return iInformationSourcePriorityNames
        End Get
        Set(value As PriorizedInformationSources)
            iInformationSourcePriorityNames = value
        End Set
    End Property

    Public Property WebDisplayIxlezaLogo As Boolean
        Get
            Return iWebDisplayIxlezaLogo
        End Get
        Set(value As Boolean)
            iWebDisplayIxlezaLogo = value
        End Set
    End Property
    Public Property WebDisplayTecDocLogo As Boolean
        Get
            Return iWebDisplayTecDocLogo
        End Get
        Set(value As Boolean)
            iWebDisplayTecDocLogo = value
        End Set
    End Property
    Public Property WebDisplayCopyright As Boolean
        Get
            Return iWebDisplayCopyright
        End Get
        Set(value As Boolean)
            iWebDisplayCopyright = value
        End Set
    End Property
    Public Property WebDisplayCompanyInfo As Boolean
        Get
            Return iWebDisplayCompanyInfo
        End Get
        Set(value As Boolean)
            iWebDisplayCompanyInfo = value
        End Set
    End Property
    Public Property WebDisplayRegistrationICDPH As Boolean
        Get
            Return iWebDisplayRegistrationICDPH
        End Get
        Set(value As Boolean)
            iWebDisplayRegistrationICDPH = value
        End Set
    End Property

    Public Property GoogleAnalyticsID As String
        Get
            Return iGoogleAnalyticsID
        End Get
        Set(value As String)
            iGoogleAnalyticsID = value
        End Set
    End Property
    Public Property GoogleAnalyticsDomain As String
        Get
            Return iGoogleAnalyticsDomain
        End Get
        Set(value As String)
            iGoogleAnalyticsDomain = value
        End Set
    End Property

    ''' <summary>
    ''' These three are auto-properties with initializers instead of a separate field. The images
    ''' path defaults to an absolute local folder, and both catalogue availabilities start at
    ''' Nobody, like the Dorvonia one.
    ''' </summary>
    Public Property ImagesPathAbs As String = "c:/inetpub/eshop/images"
    Public Property PolcarCatalogAvailability As ModuleAvailability = ModuleAvailability.Nobody
    Public Property SolsaRelCatalogAvailability As ModuleAvailability = ModuleAvailability.Nobody
End Class
