Namespace NETCore.Licencing
''' <summary>
''' Groups nested types that describe licensed modules and user limits; the outer class has no
''' members of its own.
''' </summary>
Public Class LicenceDefinition
    ''' <summary>
    ''' Two flags per module, both False by default, so a new ModulInfo describes a module that is
    ''' not allowed.
    ''' </summary>
    Public Class ModulInfo
        ''' <summary>
        ''' This field backs the UserCountDependence property despite the different spelling.
        ''' </summary>
        Private iUsercountDependece As Boolean = False
        Private iAllowed As Boolean = False


        Public Property UserCountDependence() As Boolean
            Get
                Return iUsercountDependece
            End Get
            Set(ByVal value As Boolean)
                iUsercountDependece = value
            End Set
        End Property
        Public Property Allowed() As Boolean
            Get
                Return iAllowed
            End Get
            Set(ByVal value As Boolean)
                iAllowed = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Holds two counts and a flag. Nothing here checks ranges, so any Integer is stored as given.
    ''' </summary>
    Public Class UserLimitation
        ''' <summary>
        ''' Both counts stay at -1 until a caller assigns them.
        ''' </summary>
        Private iUniqueUserCount As Integer = -1
        Private iTotalUserCount As Integer = -1
        ''' <summary>
        ''' False by default, so a new UserLimitation does not turn the restriction on.
        ''' </summary>
        Private iUseUserCountRestriction As Boolean = False

        Public Property UniqueUserCount() As Integer
            Get
                Return iUniqueUserCount
            End Get
            Set(ByVal value As Integer)
                iUniqueUserCount = value
            End Set
        End Property
        Public Property TotalUserCount() As Integer
            Get
                Return iTotalUserCount
            End Get
            Set(ByVal value As Integer)
                iTotalUserCount = value
            End Set
        End Property
        Public Property UseUserCountRestriction() As Boolean
            Get
                Return iUseUserCountRestriction
            End Get
            Set(ByVal value As Boolean)
                iUseUserCountRestriction = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Each module's ModulInfo is created along with the instance, so the getters return a usable
    ''' object unless a setter stores Nothing.
    ''' </summary>
    Public Class ServerSide
        Private iPrintserver As New ModulInfo
        Private iPhoneServer As New ModulInfo
        Private iCallRecordServer As New ModulInfo

        ''' <summary>
        ''' The getter returns the stored reference rather than a copy, so setting Allowed on the
        ''' result changes this ServerSide.
        ''' </summary>
        Public Property PrintServer() As ModulInfo
            Get
                Return iPrintserver
            End Get
            Set(ByVal value As ModulInfo)
                iPrintserver = value
            End Set
        End Property
        Public Property PhoneServer() As ModulInfo
            Get
                Return iPhoneServer
            End Get
            Set(ByVal value As ModulInfo)
                iPhoneServer = value
            End Set
        End Property
        Public Property CallRecordServer() As ModulInfo
            Get
                Return iCallRecordServer
            End Get
            Set(ByVal value As ModulInfo)
                iCallRecordServer = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Seven client modules, each following the same pattern as ServerSide: created up front, and
    ''' replaced as a whole by its setter.
    ''' </summary>
    Public Class ClientSide
        Private iCross As New ModulInfo
        Private iUcetnictvi_Majetek As New ModulInfo
        Private iDochazka As New ModulInfo
        Private iPersonalistika As New ModulInfo
        Private iSpravceSkladu As New ModulInfo
        Private iAdvancedComparator As New ModulInfo
        Private iAdvancedReporting As New ModulInfo

        ''' <summary>
        ''' As with ServerSide, changes made through the returned ModulInfo write through to this
        ''' instance.
        ''' </summary>
        Public Property Cross() As ModulInfo
            Get
                Return iCross
            End Get
            Set(ByVal value As ModulInfo)
                iCross = value
            End Set
        End Property
        Public Property Ucetnictvi_Majetek() As ModulInfo
            Get
                Return iUcetnictvi_Majetek
            End Get
            Set(ByVal value As ModulInfo)
                iUcetnictvi_Majetek = value
            End Set
        End Property
        Public Property Dochazka() As ModulInfo
            Get
                Return iDochazka
            End Get
            Set(ByVal value As ModulInfo)
                iDochazka = value
            End Set
        End Property
        Public Property Personalistika() As ModulInfo
            Get
                Return iPersonalistika
            End Get
            Set(ByVal value As ModulInfo)
                iPersonalistika = value
            End Set
        End Property
        Public Property SpravceSkladu() As ModulInfo
            Get
                Return iSpravceSkladu
            End Get
            Set(ByVal value As ModulInfo)
                iSpravceSkladu = value
            End Set
        End Property
        Public Property AdvancedComparator() As ModulInfo
            Get
                Return iAdvancedComparator
            End Get
            Set(ByVal value As ModulInfo)
                iAdvancedComparator = value
            End Set
        End Property
        ''' <summary>
        ''' The last client module; like the rest, it stays disallowed until a caller sets Allowed
        ''' on it.
        ''' </summary>
        Public Property AdvancedReporting() As ModulInfo
            Get
                Return iAdvancedReporting
            End Get
            Set(ByVal value As ModulInfo)
                iAdvancedReporting = value
            End Set
        End Property
    End Class
End Class
End Namespace
