' Holds partner settings: DenniSleva gives a discount value that depends on the current day of the
' week, and StockList is an id-keyed list of availability options. DenniSleva stores an on/off
' flag and a value for each of seven days, plus a fallback for all days. Its Value property
' combines them at read time from the local clock. StockList skips duplicate ids and is read by
' 1-based position.
Namespace RALMETECSetting
''' <summary>
''' Denní sleva podle dne v týdnu
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class DenniSleva
    ''' <summary>
    ''' Fallback pair used by Value when today's own day flag is off.
    ''' </summary>
    Private iAllDays As Boolean = False
    Private iAllDaysValue As Double = 0
    ''' <summary>
    ''' Day1 to Day7 map to Monday through Sunday in Value, not to the .NET DayOfWeek numbering
    ''' where Sunday is 0.
    ''' </summary>
    Private iDay1 As Boolean = False
    Private iDay1Value As Double = 0
    Private iDay2 As Boolean = False
    Private iDay2Value As Double = 0
    Private iDay3 As Boolean = False
    Private iDay3Value As Double = 0
    Private iDay4 As Boolean = False
    Private iDay4Value As Double = 0
    Private iDay5 As Boolean = False
    Private iDay5Value As Double = 0
    Private iDay6 As Boolean = False
    Private iDay6Value As Double = 0
    Private iDay7 As Boolean = False
    Private iDay7Value As Double = 0
    Private iDescription As String = ""
    ''' <summary>
    ''' Description and ViewDescription are only stored; Value does not read them.
    ''' </summary>
    Private iViewDescription As Boolean = False
    Private iDisabled As Boolean = False


#Region " PROPERTIES "

    ''' <summary>
    ''' Vrací hodnotu slevy pro dané datum
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property Value() As Double
        Get
            ' Disabled wins over every day and the fallback: the result is 0 whatever the other
            ' settings are.
            If iDisabled Then
                Return 0
            End If

            ' Uses the machine's local current date at each read, so the same object can return a
            ' different value after midnight, and there is no way to ask for another date.
            Select Case Now.DayOfWeek
                Case DayOfWeek.Monday
                    ' A day whose flag is on returns its own value even if that value is 0 and
                    ' even when AllDays is also on. E.g. Wednesday with Day3 on and Day3Value 10,
                    ' plus AllDaysValue 5, gives 10.
                    If iDay1 Then
                        Return iDay1Value
                    End If
                Case DayOfWeek.Tuesday
                    If iDay2 Then
                        Return iDay2Value
                    End If
                Case DayOfWeek.Wednesday
                    If iDay3 Then
                        Return iDay3Value
                    End If
                Case DayOfWeek.Thursday
                    If iDay4 Then
                        Return iDay4Value
                    End If
                Case DayOfWeek.Friday
                    If iDay5 Then
                        Return iDay5Value
                    End If
                Case DayOfWeek.Saturday
                    If iDay6 Then
                        Return iDay6Value
                    End If
                Case DayOfWeek.Sunday
                    If iDay7 Then
                        Return iDay7Value
                    End If
            End Select

            ' Reached when today's flag is off: Wednesday with Day3 off and AllDays on at 5 gives
            ' 5, and with AllDays off gives 0.
            If iAllDays Then
                Return iAllDaysValue
            Else
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' Setting this makes Value return 0 without clearing any stored day settings, so turning it
    ''' off restores the previous behaviour.
    ''' </summary>
    Public Property Disabled() As Boolean
        Get
            Return iDisabled
        End Get
        Set(ByVal Value As Boolean)
            iDisabled = Value
        End Set
    End Property

    Public Property AllDays() As Boolean
        Get
            Return iAllDays
        End Get
        Set(ByVal Value As Boolean)
            iAllDays = Value
        End Set
    End Property
    Public Property AllDaysValue() As Double
        Get
            Return iAllDaysValue
        End Get
        Set(ByVal Value As Double)
            iAllDaysValue = Value
        End Set
    End Property
    ''' <summary>
    ''' Flag and value for each day are independent; setting a value alone has no effect until the
    ''' matching flag is on.
    ''' </summary>
    Public Property Day1() As Boolean
        Get
            Return iDay1
        End Get
        Set(ByVal Value As Boolean)
            iDay1 = Value
        End Set
    End Property
    Public Property Day1Value() As Double
        Get
            Return iDay1Value
        End Get
        Set(ByVal Value As Double)
            iDay1Value = Value
        End Set
    End Property
    Public Property Day2() As Boolean
        Get
            Return iDay2
        End Get
        Set(ByVal Value As Boolean)
            iDay2 = Value
        End Set
    End Property
    Public Property Day2Value() As Double
        Get
            Return iDay2Value
        End Get
        Set(ByVal Value As Double)
            iDay2Value = Value
        End Set
    End Property
    Public Property Day3() As Boolean
        Get
            Return iDay3
        End Get
        Set(ByVal Value As Boolean)
            iDay3 = Value
        End Set
    End Property
    Public Property Day3Value() As Double
        Get
            Return iDay3Value
        End Get
        Set(ByVal Value As Double)
            iDay3Value = Value
        End Set
    End Property
    Public Property Day4() As Boolean
        Get
            Return iDay4
        End Get
        Set(ByVal Value As Boolean)
            iDay4 = Value
        End Set
    End Property
    Public Property Day4Value() As Double
        Get
            Return iDay4Value
        End Get
        Set(ByVal Value As Double)
            iDay4Value = Value
        End Set
    End Property
    Public Property Day5() As Boolean
        Get
            Return iDay5
        End Get
        Set(ByVal Value As Boolean)
            iDay5 = Value
        End Set
    End Property
    Public Property Day5Value() As Double
        Get
            Return iDay5Value
        End Get
        Set(ByVal Value As Double)
            iDay5Value = Value
        End Set
    End Property
    Public Property Day6() As Boolean
        Get
            Return iDay6
        End Get
        Set(ByVal Value As Boolean)
            iDay6 = Value
        End Set
    End Property
    Public Property Day6Value() As Double
        Get
            Return iDay6Value
        End Get
        Set(ByVal Value As Double)
            iDay6Value = Value
        End Set
    End Property
    Public Property Day7() As Boolean
        Get
            Return iDay7
        End Get
        Set(ByVal Value As Boolean)
            iDay7 = Value
        End Set
    End Property
    Public Property Day7Value() As Double
        Get
            Return iDay7Value
        End Get
        Set(ByVal Value As Double)
            iDay7Value = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return iDescription
        End Get
        Set(ByVal Value As String)
            iDescription = Value
        End Set
    End Property

    Public Property ViewDescription() As Boolean
        Get
            Return iViewDescription
        End Get
        Set(ByVal Value As Boolean)
            iViewDescription = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Kolekce dostupného nastavení partnera pro dostupnost produktů
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class StockList

    ''' <summary>
    ''' Items are keyed by the decimal text of their ID.
    ''' </summary>
    Private iList As New Collection

    Public ReadOnly Property Count as Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public Sub Add(ByVal Item As RALMETECSetting.StockListItem)
        ' An item whose ID is already stored is ignored without error, keeping the first.
        If Not iList.Contains(CStr(Item.ID)) Then
            iList.Add(Item, CStr(Item.ID))
        End If
    End Sub

    ''' <summary>
    ''' Index is a 1-based position in insertion order, not an item ID; out of range raises an
    ''' exception.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETECSetting.StockListItem
        Get
            Return CType(iList(Index), RALMETECSetting.StockListItem)
        End Get
    End Property

End Class

''' <summary>
''' Prvek položky dostupnosti
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class StockListItem

    Private iID As Integer = -1
    Private iName As String = ""
    Private iDescription As String = ""

    ''' <summary>
    ''' All three values are fixed here, as the properties are read-only.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Description As String)
        iID = ID
        iName = Name
        iDescription = Description
    End Sub

    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ReadOnly Property Name() As String
        Get
            Return iName
        End Get
    End Property

    ReadOnly Property Description() As String
        Get
            Return iDescription
        End Get
    End Property

End Class
End Namespace
