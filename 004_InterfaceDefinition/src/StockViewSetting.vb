' Describes which stock locations a stock display may include: one location given by HlavniSkladID
' and HlavniSkladNazev, numbered slots 1 through 8, and a distribution-stock switch. Each slot N
' is a group of four properties: ViewOtherStockN turns it on, ViewOtherStockNID and
' ViewOtherStockNName identify it, and ViewOtherStockNDistributive is a further flag. Nothing ties
' the members of a group together, so a slot can be on while its ID is still -1 and its name
' empty. Valid is fixed by the constructor. The class is Serializable, so binary serialization
' stores its private fields directly, by name.
<System.Serializable> Partial Public Class StockViewSetting

    ''' <summary>
    ''' Visual Basic runs the field initializers first, so iValid's False initializer is replaced by
    ''' this argument. GlobalSettingClass builds its default instance with False.
    ''' </summary>
    Public Sub New(Valid As Boolean)
        iValid = Valid
    End Sub

    Private iValid As Boolean = False
    ''' <summary>
    ''' There is no setter, so none of these properties can change the value chosen at construction;
    ''' building a new instance is the way to get a different one.
    ''' </summary>
    Public ReadOnly Property Valid() As Boolean
        Get
            Return iValid
        End Get
    End Property

    ''' <summary>
    ''' Defaults to -1 with an empty name beside it; the ID and the name are stored independently,
    ''' and neither is checked against the other.
    ''' </summary>
    Private iHlavniSkladID As Integer = -1
    Public Property HlavniSkladID() As Integer
        Get
            Return iHlavniSkladID
        End Get
        Set(ByVal value As Integer)
            iHlavniSkladID = value
        End Set
    End Property

    Private iHlavniSkladNazev As String = ""
    Public Property HlavniSkladNazev() As String
        Get
            Return iHlavniSkladNazev
        End Get
        Set(ByVal value As String)
            iHlavniSkladNazev = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 1 starts off, so its ID, name and Distributive flag are stored but its on/off flag
    ''' stays False until a caller sets it.
    ''' </summary>
    Private iViewOtherStock1 As Boolean = False
    Public Property ViewOtherStock1() As Boolean
        Get
            Return iViewOtherStock1
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock1 = value
        End Set
    End Property

    ''' <summary>
    ''' Every slot ID defaults to -1, and the setter accepts any integer without checking it against
    ''' the other slots, so two slots can hold the same ID.
    ''' </summary>
    Private iViewOtherStock1ID As Integer = -1
    Public Property ViewOtherStock1ID() As Integer
        Get
            Return iViewOtherStock1ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock1ID = value
        End Set
    End Property

    Private iViewOtherStock1Name As String = ""
    ''' <summary>
    ''' Names are returned untrimmed, unlike several string settings in GlobalSettingClass.
    ''' </summary>
    Public Property ViewOtherStock1Name() As String
        Get
            Return iViewOtherStock1Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock1Name = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored whether or not ViewOtherStock1 is on, and defaults to False like every other slot's
    ''' Distributive flag.
    ''' </summary>
    Private iViewOtherStock1Distributive As Boolean = False
    Public Property ViewOtherStock1Distributive() As Boolean
        Get
            Return iViewOtherStock1Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock1Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 2 repeats slot 1's layout and defaults exactly: flag False, ID -1, name "",
    ''' Distributive False.
    ''' </summary>
    Private iViewOtherStock2 As Boolean = False
    Public Property ViewOtherStock2() As Boolean
        Get
            Return iViewOtherStock2
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock2 = value
        End Set
    End Property

    Private iViewOtherStock2ID As Integer = -1
    Public Property ViewOtherStock2ID() As Integer
        Get
            Return iViewOtherStock2ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock2ID = value
        End Set
    End Property

    Private iViewOtherStock2Name As String = ""
    Public Property ViewOtherStock2Name() As String
        Get
            Return iViewOtherStock2Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock2Name = value
        End Set
    End Property

    ''' <summary>
    ''' Each Distributive flag is separate from ViewDistributionStock, so turning this on does not
    ''' change that flag, and the reverse holds too.
    ''' </summary>
    Private iViewOtherStock2Distributive As Boolean = False
    Public Property ViewOtherStock2Distributive() As Boolean
        Get
            Return iViewOtherStock2Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock2Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 3 follows the same four-property pattern; its values are stored independently of the
    ''' other slots.
    ''' </summary>
    Private iViewOtherStock3 As Boolean = False
    Public Property ViewOtherStock3() As Boolean
        Get
            Return iViewOtherStock3
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock3 = value
        End Set
    End Property

    Private iViewOtherStock3ID As Integer = -1
    Public Property ViewOtherStock3ID() As Integer
        Get
            Return iViewOtherStock3ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock3ID = value
        End Set
    End Property

    Private iViewOtherStock3Name As String = ""
    Public Property ViewOtherStock3Name() As String
        Get
            Return iViewOtherStock3Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock3Name = value
        End Set
    End Property

    Private iViewOtherStock3Distributive As Boolean = False
    Public Property ViewOtherStock3Distributive() As Boolean
        Get
            Return iViewOtherStock3Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock3Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 4 defaults to off, ID -1 and an empty name, so a caller that only sets the ID still has
    ''' the slot off.
    ''' </summary>
    Private iViewOtherStock4 As Boolean = False
    Public Property ViewOtherStock4() As Boolean
        Get
            Return iViewOtherStock4
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock4 = value
        End Set
    End Property

    Private iViewOtherStock4ID As Integer = -1
    Public Property ViewOtherStock4ID() As Integer
        Get
            Return iViewOtherStock4ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock4ID = value
        End Set
    End Property

    Private iViewOtherStock4Name As String = ""
    Public Property ViewOtherStock4Name() As String
        Get
            Return iViewOtherStock4Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock4Name = value
        End Set
    End Property

    Private iViewOtherStock4Distributive As Boolean = False
    Public Property ViewOtherStock4Distributive() As Boolean
        Get
            Return iViewOtherStock4Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock4Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 5 has the same layout; changing its ID does not change its name or flags.
    ''' </summary>
    Private iViewOtherStock5 As Boolean = False
    Public Property ViewOtherStock5() As Boolean
        Get
            Return iViewOtherStock5
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock5 = value
        End Set
    End Property

    Private iViewOtherStock5ID As Integer = -1
    Public Property ViewOtherStock5ID() As Integer
        Get
            Return iViewOtherStock5ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock5ID = value
        End Set
    End Property

    Private iViewOtherStock5Name As String = ""
    Public Property ViewOtherStock5Name() As String
        Get
            Return iViewOtherStock5Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock5Name = value
        End Set
    End Property

    Private iViewOtherStock5Distributive As Boolean = False
    Public Property ViewOtherStock5Distributive() As Boolean
        Get
            Return iViewOtherStock5Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock5Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 6 follows the identical pattern with the same defaults.
    ''' </summary>
    Private iViewOtherStock6 As Boolean = False
    Public Property ViewOtherStock6() As Boolean
        Get
            Return iViewOtherStock6
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock6 = value
        End Set
    End Property

    Private iViewOtherStock6ID As Integer = -1
    Public Property ViewOtherStock6ID() As Integer
        Get
            Return iViewOtherStock6ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock6ID = value
        End Set
    End Property

    Private iViewOtherStock6Name As String = ""
    Public Property ViewOtherStock6Name() As String
        Get
            Return iViewOtherStock6Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock6Name = value
        End Set
    End Property

    Private iViewOtherStock6Distributive As Boolean = False
    Public Property ViewOtherStock6Distributive() As Boolean
        Get
            Return iViewOtherStock6Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock6Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 7 follows the same layout; like the others, it can be switched on before its ID or name
    ''' is set.
    ''' </summary>
    Private iViewOtherStock7 As Boolean = False
    Public Property ViewOtherStock7() As Boolean
        Get
            Return iViewOtherStock7
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock7 = value
        End Set
    End Property

    Private iViewOtherStock7ID As Integer = -1
    Public Property ViewOtherStock7ID() As Integer
        Get
            Return iViewOtherStock7ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock7ID = value
        End Set
    End Property

    Private iViewOtherStock7Name As String = ""
    Public Property ViewOtherStock7Name() As String
        Get
            Return iViewOtherStock7Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock7Name = value
        End Set
    End Property

    Private iViewOtherStock7Distributive As Boolean = False
    Public Property ViewOtherStock7Distributive() As Boolean
        Get
            Return iViewOtherStock7Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock7Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 8 is the last numbered slot and uses the same four properties and defaults as slot 1.
    ''' </summary>
    Private iViewOtherStock8 As Boolean = False
    Public Property ViewOtherStock8() As Boolean
        Get
            Return iViewOtherStock8
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock8 = value
        End Set
    End Property

    Private iViewOtherStock8ID As Integer = -1
    Public Property ViewOtherStock8ID() As Integer
        Get
            Return iViewOtherStock8ID
        End Get
        Set(ByVal value As Integer)
            iViewOtherStock8ID = value
        End Set
    End Property

    Private iViewOtherStock8Name As String = ""
    Public Property ViewOtherStock8Name() As String
        Get
            Return iViewOtherStock8Name
        End Get
        Set(ByVal value As String)
            iViewOtherStock8Name = value
        End Set
    End Property

    Private iViewOtherStock8Distributive As Boolean = False
    Public Property ViewOtherStock8Distributive() As Boolean
        Get
            Return iViewOtherStock8Distributive
        End Get
        Set(ByVal value As Boolean)
            iViewOtherStock8Distributive = value
        End Set
    End Property

    ''' <summary>
    ''' The only flag in this class that defaults to True, so distribution stock is on unless a
    ''' caller turns it off, independent of every slot's Distributive flag.
    ''' </summary>
    Private iViewDistributionStock As Boolean = True
    Public Property ViewDistributionStock() As Boolean
        Get
            Return iViewDistributionStock
        End Get
        Set(ByVal value As Boolean)
            iViewDistributionStock = value
        End Set
    End Property
End Class
