' Models a shopping basket. BasketContent stores BasketItem objects keyed by their ID and,
' alongside them, one SearchHistoryItemDescriptor per distinct HistoryKey, so items can be grouped
' by the history they came from. Add fills both collections in one step, and the group collection
' only grows when a new item is accepted. DescriptionGroup reads a group back by position or key;
' for the descriptor marked as having no group, it first writes the caller's label into it.
' BasketItem carries quantities, prices, discounts and the VAT rate, of which only the gross unit
' price is computed.
Namespace RALMETECBasket
''' <summary>
''' Definice obsahu polozek kosiku
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class BasketContent

    ''' <summary>
    ''' Kolekce polozek kosiku
    ''' </summary>
    ''' <remarks></remarks>
    Private iList As New Collection
    ''' <summary>
    ''' Holds one descriptor per distinct HistoryKey, in the order the first item with that key was
    ''' added.
    ''' </summary>
    Private iListHistoryGroups As New Collection

    ''' <summary>
    ''' Vraci pocet prvku v kolekci kosiku
    ''' </summary>
    ''' <returns>Integer - pocet</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count()
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Vraci polozku kosiku podle indexu
    ''' </summary>
    ''' <param name="Index">Index polozky</param>
    ''' <value>Polozka kosiku</value>
    ''' <returns>Polozka kosiku RALMETECBasket.BasketItem</returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETECBasket.BasketItem
        Get
            ' Index is 1-based over insertion order; an out-of-range value raises an exception.
            Return CType(iList(Index), RALMETECBasket.BasketItem)
        End Get
    End Property

    ''' <summary>
    ''' Looks an item up by its basket ID through the same "KEY_" key Add uses, e.g. ID 7 is found
    ''' under "KEY_7". Unlike the indexer, a missing ID yields Nothing instead of an exception.
    ''' </summary>
    Public ReadOnly Property ItemById(ByVal ID As Integer) As RALMETECBasket.BasketItem
        Get
            If iList.Contains("KEY_" & CStr(ID)) Then
                Return CType(iList("KEY_" & CStr(ID)), RALMETECBasket.BasketItem)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Prida prvek do kolekce kosiku
    ''' </summary>
    ''' <param name="Item">Pridany prvek</param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal Item As RALMETECBasket.BasketItem)
        ' An item whose ID is already present is ignored entirely, and its descriptor is not
        ' registered either, so the group list only reflects accepted items.
        If Not iList.Contains("KEY_" & CStr(Item.ID)) Then
            iList.Add(Item, "KEY_" & CStr(Item.ID))

            ' When several items share a HistoryKey, the descriptor object of the first one is
            ' stored and the later ones are not.
            If Not iListHistoryGroups.Contains(Item.HistoryInfo.HistoryKey) Then
                iListHistoryGroups.Add(Item.HistoryInfo, Item.HistoryInfo.HistoryKey)
            End If
        End If
    End Sub

    Public ReadOnly Property DescriptionGroupsCount As Integer
        Get
            Return iListHistoryGroups.Count
        End Get
    End Property

    Public ReadOnly Property DescriptionGroup(ByVal Index As Integer, ByVal NoGroupText As String) As RALMETEC.SearchHistoryItemDescriptor
        Get
            ' For the no-group descriptor, the passed text is written into the stored object
            ' itself, so it stays set after the call and replaces any earlier text. That object is
            ' the one taken from an item's HistoryInfo, so the change is seen through that item
            ' too.
            If CType(iListHistoryGroups(Index), RALMETEC.SearchHistoryItemDescriptor).IsNoGroup Then
                CType(iListHistoryGroups(Index), RALMETEC.SearchHistoryItemDescriptor).HistoryDesc = NoGroupText
            End If
            Return CType(iListHistoryGroups(Index), RALMETEC.SearchHistoryItemDescriptor)
        End Get
    End Property
    ''' <summary>
    ''' Same as the positional overload but looks the group up by HistoryKey; a key that was never
    ''' added raises an exception instead of returning Nothing.
    ''' </summary>
    Public ReadOnly Property DescriptionGroup(ByVal HistoryKey As String, ByVal NoGroupText As String) As RALMETEC.SearchHistoryItemDescriptor
        Get
            If CType(iListHistoryGroups(HistoryKey), RALMETEC.SearchHistoryItemDescriptor).IsNoGroup Then
                CType(iListHistoryGroups(HistoryKey), RALMETEC.SearchHistoryItemDescriptor).HistoryDesc = NoGroupText
            End If
            Return CType(iListHistoryGroups(HistoryKey), RALMETEC.SearchHistoryItemDescriptor)
        End Get
    End Property

End Class


''' <summary>
''' Konkrétní zboží v košíku
''' </summary>
<Serializable()> _
Public Class BasketItem

    ''' <summary>
    ''' Basket ID used as the collection key, separate from the group and product ids below.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDSkupina As Integer = -1
    Private iIDProdukt As Integer = -1
    Private iKodSkupiny As String = ""
    Private iKodProduktu As String = ""
    Private iZnacka As String = ""
    Private iText As String = ""
    Private iMnozstvi As Double = 0
    Private iMnozstviSkladem As Double = 0
    Private iCena_MJ As Double = 0
    Private iCena_MJ_PoSleve As Double = 0
    Private iCena_MJ_PoSleve_sDPH As Double = 0
    Private iSleva_Zaklad As Double = 0
    Private iSleva_Navic As Double = 0
    Private iIDSazbaDPH As Integer = -1
    Private iDPHSazba As Double = 0
    Private iCena_Priplatek As Double = 0
    Private iCena_Priplatek_sDPH As Double = 0
    Private iHistoryInfo As RALMETEC.SearchHistoryItemDescriptor = New RALMETEC.SearchHistoryItemDescriptor("", "")

    Public Property ID() As Integer
        Get
            Return iID
        End Get
        Set(ByVal Value As Integer)
            iID = Value
        End Set
    End Property

    Public Property IDSkupina() As Integer
        Get
            Return iIDSkupina
        End Get
        Set(ByVal Value As Integer)
            iIDSkupina = Value
        End Set
    End Property

    Public Property IDProdukt() As Integer
        Get
            Return iIDProdukt
        End Get
        Set(ByVal Value As Integer)
            iIDProdukt = Value
        End Set
    End Property

    Public Property KodSkupiny() As String
        Get
            Return iKodSkupiny
        End Get
        Set(ByVal Value As String)
            iKodSkupiny = Value
        End Set
    End Property

    Public Property KodProduktu() As String
        Get
            Return iKodProduktu
        End Get
        Set(ByVal Value As String)
            iKodProduktu = Value
        End Set
    End Property

    Public Property Znacka() As String
        Get
            Return iZnacka
        End Get
        Set(ByVal Value As String)
            iZnacka = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return iText
        End Get
        Set(ByVal Value As String)
            iText = Value
        End Set
    End Property

    Public Property Mnozstvi() As Double
        Get
            Return iMnozstvi
        End Get
        Set(ByVal Value As Double)
            iMnozstvi = Value
        End Set
    End Property

    Public Property MnozstviSkladem() As Double
        Get
            Return iMnozstviSkladem
        End Get
        Set(ByVal Value As Double)
            iMnozstviSkladem = Value
        End Set
    End Property

    Public Property Cena_MJ() As Double
        Get
            Return iCena_MJ
        End Get
        Set(ByVal Value As Double)
            iCena_MJ = Value
        End Set
    End Property

    ''' <summary>
    ''' Derived on every read from the net unit price and the VAT percentage: Cena_MJ 100 with
    ''' DPHSazba 21 gives 100 * (1 + 0.21) = 121. With the default rate 0 it equals Cena_MJ.
    ''' </summary>
    Public ReadOnly Property Cena_MJ_sDPH() As Double
        Get
            Return iCena_MJ * (1 + (iDPHSazba / 100))
        End Get
    End Property

    Public Property Cena_MJ_PoSleve() As Double
        Get
            Return iCena_MJ_PoSleve
        End Get
        Set(ByVal Value As Double)
            iCena_MJ_PoSleve = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, not derived, so unlike Cena_MJ_sDPH it does not follow later changes to
    ''' DPHSazba or Cena_MJ_PoSleve.
    ''' </summary>
    Public Property Cena_MJ_PoSleve_sDPH() As Double
        Get
            Return iCena_MJ_PoSleve_sDPH
        End Get
        Set(ByVal Value As Double)
            iCena_MJ_PoSleve_sDPH = Value
        End Set
    End Property

    Public Property Sleva_Zaklad() As Double
        Get
            Return iSleva_Zaklad
        End Get
        Set(ByVal Value As Double)
            iSleva_Zaklad = Value
        End Set
    End Property

    Public Property Sleva_Navic() As Double
        Get
            Return iSleva_Navic
        End Get
        Set(ByVal Value As Double)
            iSleva_Navic = Value
        End Set
    End Property

    Public Property IDSazbaDPH() As Integer
        Get
            Return iIDSazbaDPH
        End Get
        Set(ByVal Value As Integer)
            iIDSazbaDPH = Value
        End Set
    End Property

    ''' <summary>
    ''' A percentage, e.g. 21 for 21 percent, as Cena_MJ_sDPH divides it by 100.
    ''' </summary>
    Public Property DPHSazba() As Double
        Get
            Return iDPHSazba
        End Get
        Set(ByVal Value As Double)
            iDPHSazba = Value
        End Set
    End Property

    Public Property Cena_Priplatek() As Double
        Get
            Return iCena_Priplatek
        End Get
        Set(ByVal Value As Double)
            iCena_Priplatek = Value
        End Set
    End Property

    Public Property Cena_Priplatek_sDPH() As Double
        Get
            Return iCena_Priplatek_sDPH
        End Get
        Set(ByVal Value As Double)
            iCena_Priplatek_sDPH = Value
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
End Class
End Namespace
