Namespace Enums
    Public Enum PriorizedInformationSources
        ''' <summary>
        ''' _NA = -1 lies below the positive values the other members use.
        ''' </summary>
        _NA = -1
        SystemIfExistElseTecDoc = 1
        TecDocAllways = 2
    End Enum

    Public Enum Catalog2ViewModes
        _NA = -1
        viewPriorizedProducts = 1
        viewFullProductList = 2
    End Enum

    Public Enum CatalogSearchLocation
        Code = 1
        Name = 2
    End Enum

    ''' <summary>
    ''' The values leave a gap: Everybody is 99, not 3.
    ''' </summary>
    Public Enum ModuleAvailability
        Nobody = 0
        NotRegisteredOnly = 1
        RegisteredOnly = 2
        Everybody = 99
    End Enum
    Public Enum ShopCatalogueType
        NotSet = -1
        Mechanical = 1
        Electro = 2
    End Enum

    Public Enum WebKatalogShowAfterLogin
        WelcomePage = 1
        Catalog = 2
        CatalogMechanika = 9
        CatalogElektro = 10
        CatalogKarosarina = 11
    End Enum

    Public Enum CustomLinkType
        Everybody = 0
        Registered = 1
        NotRegistered = 2
    End Enum

    Public Enum AllowDenyEnum
        _Global = 0
        Allow = 1
        Deny = 2
    End Enum

    ''' <summary>
    ''' Declared order does not follow numeric order, and the numbers are not consecutive, so only
    ''' the stored numbers identify a member.
    ''' </summary>
    Public Enum PriceViewTypes
        ViewEndPrice = 1
        ViewCustomerPrice = 9
        ViewFictivePrice = 999
        View_End_Customer = 15
        HidePrices = 3
    End Enum

    ''' <summary>
    ''' NumerTo5 and NumberTo10 carry the number in their names as their values, ViewAll is 1000,
    ''' and SymbolImages is 0.
    ''' </summary>
    Public Enum StockViewTypes
        SymbolImages = 0
        NumerTo5 = 5
        NumberTo10 = 10
        ViewAll = 1000
    End Enum

    Public Enum ItemViewTypes
        Zakladni = 1
        Detailni = 2
    End Enum

    Public Enum CombineResultsOptions
        PimaryTecDocItems = 1
        PrimarySystemItems = 2
    End Enum

    ''' <summary>
    ''' The values run from 0 to 4 with no gaps.
    ''' </summary>
    Public Enum Languages
        CZ = 0
        PL = 1
        SK = 2
        UK = 3
        DE = 4
    End Enum

    Public Enum SearchMode
        Exact = 1
        StartsWith = 2
        EndWith = 3
        Contains = 4
    End Enum

    Public Enum SearchModeNumbers
        ALL = 0
        TecDoc = 1
        System = 2
    End Enum

    Public Enum RegisteredClientType
        BussinessPerson = 1
        PrivatePerson = 2
    End Enum

    ''' <summary>
    ''' Both values are negative.
    ''' </summary>
    Public Enum ShipToAdress
        SameAsInvoice = -2
        Different = -1
    End Enum
    Public Enum Events
        ''' <summary>
        ''' The members starting with an underscore and UnknownEvent_ are negative; the others are
        ''' positive and grouped by prefix into number ranges (USER 1-3, NETCOM 101-103, NETPRINT
        ''' 201-208, NETPHONE 301-304, ESHOP 1001-1006).
        ''' </summary>
        _SYSTEMOFFLINE = -99
        _SYSTEMONLINE = -98
        _errraised = -9
        UnknownEvent_ = -1
        USER_Connect = 1
        USER_Disconnect = 2
        USER_StateChange = 3
        NETCOM_NewPublicMessage = 101
        NETCOM_NewPrivateMessage = 102
        NETCOM_NewSystemMessage = 103
        NETPRINT_DocumnetSpooled = 201
        NETPRINT_DocumnetPrinted = 202
        NETPRINT_PrintServiceBeginRestarting = 203
        ''' <summary>
        ''' Declared between 203 and 204 but numbered 208, so the declaration order of the NETPRINT
        ''' members is not their numeric order.
        ''' </summary>
        NETPRINT_PrintServiceEndRestarting = 208
        NETPRINT_PrintServiceEndRestartingError = 204
        NETPRINT_AttmeptToRestartPrintServices = 205
        NETPRINT_DocumnetBeginPrint = 206
        NETPRINT_DocumnetEndPrint = 207
        NETPHONE_LineChangeState = 301
        NETPHONE_LineChangeUser = 302
        NETPHONE_NewMisedCall = 303
        NETPHONE_NewCallCompleted = 304
        ESHOP_NewOrderCreated = 1001
        ESHOP_CustomerLogIn = 1005
        ESHOP_CustomerLogOut = 1006
        SHARED_TaskAdded = 77001
        SHARED_TaskChanged = 77002
        SHARED_TaskDeleted = 77003
        OREDERS_NewCreated = 80001
        OREDERS_NewItemsToExpedition = 80002
        OREDERS_UserGetOrderToExpedition = 8003
        STOCK_NewReleaseCreated = 90001
        STOCK_NewReceiptCreated = 90002
        INTERFACE_MemoEdited = 100001
        INTERFACE_MemoDeleted = 100002
        ''' <summary>
        ''' Declared last, with 2000, a value outside the ranges of the prefixed groups.
        ''' </summary>
        PBXExtensionRequest = 2000
    End Enum

End Namespace
