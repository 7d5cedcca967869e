''' <summary>
''' The logged-in user, built by dlgLogin.SetUser from the UZIVATELE / UZIVATELE_Ucty rows and
''' kept in the module-level User (Core keeps its own copy in CurrentConnection.mdCurrent.User).
''' </summary>
Public Class ActiveUser

    ''' <summary>
    ''' Value of InterfaceType for a host without windows: Core posts errors to the private event
    ''' list instead of showing a message box when the user's interface equals it.
    ''' </summary>
    Public Enum enumInterfaces
        enumEvents = 3
    End Enum

    Private iID As Integer
    Private iIDAccount As Integer
    Private iIDGroup As Integer
    Private iUserName As String
    Private iIsSupervisor As Boolean
    Private iIDApproving As Integer
    Private iInterfaceType As Enums.InterfaceTypes

    ''' <summary>
    ''' IDUser is UZIVATELE.ID, IDAccount is UZIVATELE_Ucty.ID, IDGroup the account's group
    ''' (UZIVATELE_Ucty.ID_Skupina), ID_Provereni the user's approval level. The group name,
    ''' password, PIN, login type and blocked modules are what the dialog read; Core reads the
    ''' blocked modules from the database itself (SettingForUzivatele.BlokovaneModuly).
    ''' </summary>
    Public Sub New(ByVal IDUser As Integer, ByVal IDAccount As Integer, ByVal IDGroup As Integer, ByVal Name As String, ByVal GroupName As String, ByVal IsSupervisor As Boolean, ByVal HesloText As String, ByVal Pin As Integer, ByVal ID_Provereni As Integer, ByVal LoginType As Enums.LoginTypes, ByVal InterfaceType As Enums.InterfaceTypes, ByVal BlockedModules As Collection)
        iID = IDUser
        iIDAccount = IDAccount
        iIDGroup = IDGroup
        iUserName = Name
        iIsSupervisor = IsSupervisor
        iIDApproving = ID_Provereni
        iInterfaceType = InterfaceType
    End Sub

    ''' <summary>
    ''' UZIVATELE.ID of the user; -1 for a terminal login.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ''' <summary>
    ''' UZIVATELE_Ucty.ID of the account the user logged in with.
    ''' </summary>
    Public ReadOnly Property IDAccount() As Integer
        Get
            Return iIDAccount
        End Get
    End Property

    Public ReadOnly Property IDGroup() As Integer
        Get
            Return iIDGroup
        End Get
    End Property

    ''' <summary>
    ''' Full name: titles, first name and surname.
    ''' </summary>
    Public ReadOnly Property UserName() As String
        Get
            Return iUserName
        End Get
    End Property

    Public ReadOnly Property IsSupervisor() As Boolean
        Get
            Return iIsSupervisor
        End Get
    End Property

    ''' <summary>
    ''' UZIVATELE.ID_Provereni.
    ''' </summary>
    Public ReadOnly Property IDApproving() As Integer
        Get
            Return iIDApproving
        End Get
    End Property

    Public ReadOnly Property InterfaceType() As Enums.InterfaceTypes
        Get
            Return iInterfaceType
        End Get
    End Property

End Class
