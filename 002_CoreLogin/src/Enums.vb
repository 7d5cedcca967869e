Namespace Enums

    ''' <summary>
    ''' Interface (front end) the user logs in with. The login dialog offers the first six. Every
    ''' other name is a host without a window of its own (services, consoles, web and the like);
    ''' Core tests them only to post an event to the private event list instead of showing a
    ''' message box, so they all share the value 3, the same value Core compares with
    ''' (InterfaceType = 3) and ActiveUser.enumInterfaces.enumEvents.
    ''' </summary>
    Public Enum InterfaceTypes
        Standard = 1
        ExternalSimpleInterfaceA = 2
        Stock = 4
        Presentation = 5
        Server = 6
        Terminal = 8
        ' Windowless hosts (value 3).
        ACTIVEX = 3
        ActiveXForms = 3
        AdministrationLevel = 3
        Administrativni_GUI = 3
        advanced = 3
        Android = 3
        Application = 3
        Application_hidden = 3
        Assistant = 3
        Audit_1 = 3
        Automat = 3
        BlackBox = 3
        Browser = 3
        Classic = 3
        CLI = 3
        Commander = 3
        CommandLine = 3
        Config = 3
        Cons = 3
        Console = 3
        Core = 3
        CoreNets = 3
        CS_PRIVATE = 3
        DEBUG = 3
        Debug_Typical = 3
        Desktop = 3
        Dev = 3
        Devel = 3
        Developer = 3
        DEVELOPMENT = 3
        dsAdminNew = 3
        ES2 = 3
        EventsDebugging = 3
        Experimental = 3
        Expert = 3
        Extended = 3
        Extended_GUI = 3
        FullGraph = 3
        GUI = 3
        HTML5 = 3
        IfcSimple = 3
        INDEX = 3
        InterfaceOnline = 3
        InterfaceUltimate = 3
        InternetService = 3
        itConsole = 3
        itEvents = 3
        IxlezaWVR = 3
        Kontrola = 3
        Konzolova = 3
        Light = 3
        LogFile = 3
        MailServer = 3
        Metro = 3
        MetroUI = 3
        mixed = 3
        Mobi = 3
        MODERN = 3
        naIvice = 3
        ndev = 3
        Net = 3
        NETCOM = 3
        Neviditelné = 3
        Newcode = 3
        NewInterface = 3
        Nextensio = 3
        NEXT_TRADE_SYSTEM = 3
        NoInterface = 3
        None = 3
        NonInteractive = 3
        Normal_SimpleA101 = 3
        Normal_Typical = 3
        NOVE = 3
        Other = 3
        PDA = 3
        Phone = 3
        PocketPC = 3
        PowerUser = 3
        Priore = 3
        Priv = 3
        [Private] = 3
        PrivateClient = 3
        PrivateEvent = 3
        PrivateInterface = 3
        PrivateSpolecnik = 3
        PRIVATE_VIEW = 3
        Production = 3
        ProgramP = 3
        [Public] = 3
        Quido = 3
        Quido_Server = 3
        Refresh_Control = 3
        sBasic_user_not_setting = 3
        Sberatel = 3
        Segment = 3
        Service = 3
        ServiceNew = 3
        Services = 3
        ServiceTeSys = 3
        SilentProgramNoWindows = 3
        SimplyAdvance = 3
        SinglePCApplication = 3
        SModalities = 3
        StromovyMenu = 3
        svcIF = 3
        Synaptic = 3
        Tablet = 3
        Technology = 3
        Telefon = 3
        Test = 3
        [Text] = 3
        TextInfo = 3
        TextOnly = 3
        TextOnlyInterface = 3
        Textual = 3
        TextUI = 3
        TOUCH = 3
        TS = 3
        TSCoreSmartClient = 3
        TS_GUI = 3
        txt = 3
        TypePrivate = 3
        TypePrivateUI = 3
        UI_MODERN = 3
        UltraInterface = 3
        uPrivate = 3
        UserFriendly = 3
        usergridinterface = 3
        UserNETFenralix = 3
        UserTextInterface = 3
        Uzivatel = 3
        van = 3
        WCF = 3
        WEB = 3
        WebForms = 3
        WebService = 3
        WebUI = 3
        WindowDesigner = 3
        Windows = 3
        WINDOWS_OLD_VERSION = 3
        Winer = 3
        WinSE = 3
        WSbased = 3
        XP = 3
        XPA = 3
        XPRACTICAL = 3
        XTBar = 3
        _ComputerNetwork = 3
        _Infinity = 3
        _private = 3
        _Silent = 3
        _textinfo = 3
        _TraditionalButton = 3
        _win = 3
        _WindowsFormsBetaUI = 3
        _Win_Tech = 3
        _wpf = 3
    End Enum

    ''' <summary>
    ''' How the user proves who they are in the login dialog.
    ''' </summary>
    Public Enum LoginTypes
        NamePassword = 1
        Card = 2
    End Enum

End Namespace
