' Holds a list of history entries. Each entry identifies a product by its group and product ids
' and carries codes, text, a quantity, a descriptor and a last date. The list keys every entry by
' a string built from the entry's ID. Adding a second entry with the same group and product pair
' is therefore silently ignored, and the first one stays. Entries are read back by 1-based
' position in insertion order.
Namespace RALMETEC
''' <summary>
''' Kolekce položek historie
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class EnhancedInfo_SPZ_HistoryList
    ''' <summary>
    ''' Kolekce položek historie
    ''' </summary>
    ''' <remarks></remarks>
    Private iList As New Collection

    Public ReadOnly Property Count
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Index is 1-based, as in any VB Collection, so valid values run from 1 to Count; a value
    ''' outside that range raises an exception rather than returning Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETEC.EnhancedInfo_SPZ_HistoryListItem
        Get
            Return CType(iList(Index), RALMETEC.EnhancedInfo_SPZ_HistoryListItem)
        End Get
    End Property

    Public Sub Add(ByVal Item As RALMETEC.EnhancedInfo_SPZ_HistoryListItem)
        ' The key is fixed when the entry is added: group 12 and product 345 give "KEY_12_345".
        ' Later changes to IDSkupina or IDProdukt do not re-key the stored entry.
        If Not iList.Contains("KEY_" & Item.ID) Then
            iList.Add(Item, "KEY_" & Item.ID)
        End If
    End Sub

End Class

''' <summary>
''' Položka historie
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class EnhancedInfo_SPZ_HistoryListItem
    Private iIDSkupina As Integer = -1
    Private iIDProdukt As Integer = -1
    Private iKodSkupiny As String = ""
    Private iKodProduktu As String = ""
    Private iZnacka As String = ""
    Private iText As String = ""
    Private iMnozstvi As Double = 0
    ''' <summary>
    ''' Starts as a descriptor built from two empty strings, but the constructor always replaces it
    ''' with the argument passed in.
    ''' </summary>
    Private iHistoryInfo As RALMETEC.SearchHistoryItemDescriptor = New RALMETEC.SearchHistoryItemDescriptor("", "")
    Private iLastDate As Date = Nothing

    Public Sub New(ByVal IDSkupina As Integer, ByVal IDProdukt As Integer, ByVal KodSkupiny As String, ByVal KodProduktu As String, ByVal Znacka As String, ByVal Text As String, ByVal Mnozstvi As Double, ByVal HistoryInfo As RALMETEC.SearchHistoryItemDescriptor, ByVal LastDate As Date)
        iIDSkupina = IDSkupina
        iIDProdukt = IDProdukt
        iKodSkupiny = KodSkupiny
        iKodProduktu = KodProduktu
        iZnacka = Znacka
        iText = Text
        iMnozstvi = Mnozstvi
        iHistoryInfo = HistoryInfo
        iLastDate = LastDate
    End Sub

    ''' <summary>
    ''' Joins group and product id with an underscore, e.g. 12 and 345 give "12_345"; with the
    ''' defaults both are -1, giving "-1_-1".
    ''' </summary>
    Public ReadOnly Property ID As String
        Get
            Return CStr(iIDSkupina) & "_" & CStr(iIDProdukt)
        End Get
    End Property

    Public Property IDSkupina As Integer
        Get
            Return iIDSkupina
        End Get
        Set(ByVal Value As Integer)
            iIDSkupina = Value
        End Set
    End Property
    Public Property IDProdukt As Integer
        Get
            Return iIDProdukt
        End Get
        Set(ByVal Value As Integer)
            iIDProdukt = Value
        End Set
    End Property
    Public Property KodSkupiny As String
        Get
            Return iKodSkupiny
        End Get
        Set(ByVal Value As String)
            iKodSkupiny = Value
        End Set
    End Property
    Public Property KodProduktu As String
        Get
            Return iKodProduktu
        End Get
        Set(ByVal Value As String)
            iKodProduktu = Value
        End Set
    End Property
    Public Property Znacka As String
        Get
            Return iZnacka
        End Get
        Set(ByVal Value As String)
            iZnacka = Value
        End Set
    End Property
    Public Property Text As String
        Get
            Return iText
        End Get
        Set(ByVal Value As String)
            iText = Value
        End Set
    End Property
    Public Property Mnozstvi As Double
        Get
            Return iMnozstvi
        End Get
        Set(ByVal Value As Double)
            iMnozstvi = Value
        End Set
    End Property
    Public Property HistoryInfo As RALMETEC.SearchHistoryItemDescriptor
        Get
            Return iHistoryInfo
        End Get
        Set(value As RALMETEC.SearchHistoryItemDescriptor)
            iHistoryInfo = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only, so the date can only be set through the constructor.
    ''' </summary>
    Public ReadOnly Property LastDate As Date
        Get
            Return iLastDate
        End Get
    End Property

End Class
End Namespace
