' Gathers the pricing figures for one product: list, sale, individual and promotional prices,
' purchase prices, margin and discount limits, discount components and a keyed list of chained
' surcharge items. Most values are public fields that other code fills in. The class itself only
' decides which minimum margin and minimum discount apply, and sums the surcharges including tax.
' Each limit has a Nastaveno flag that decides whether its value counts, so a zero value with its
' flag set still wins over a lower-priority limit.
Namespace RALMETEC
<Serializable()> Partial Public Class CatalogItemPrice
    Private iIDProdukt As Integer = -1
    Public IDProduktRidici As Integer = -1
    Public IDDodavatel As Integer = -1
    Public IDDodavatelRidici As Integer = -1
    Public IDSkupina As Integer = -1
    Public GlobalniCenovaPolitika As Boolean = False
    Public StanoveniZakladniSlevy As ZpusobyStanoveniZakladniSlevy = ZpusobyStanoveniZakladniSlevy.SlevaProdavanehoProduktu
    Public StanoveniDodatecneSlevy As ZpusobyStanoveniDodatecneSlevy = ZpusobyStanoveniDodatecneSlevy.SlevaProdavanehoProduktu
    Public CenaPultova As Double = 0
    Public CenaProdejni As Double = 0
    Public CenaIndividualni As Double = 0
    Public CenaIndividualniNastavena As Boolean = False
    Public CenaAkcni As Double = 0
    Public CenaAkcniNastavena As Boolean = False
    Public CenaAkcniNazevAkce As String = ""
    Public CenaNakupni As Double = 0
    Public CenaNakupni_Produktu As Double = 0
    Public CenaNakupni_Skupina As Double = 0
    Public MinimalniMarzeZakaznik As Double = 0
    Public MinimalniMarzeZakaznikNastaveno As Boolean = False
    Public MinimalniMarzeZakaznikPouzito As Boolean = False
    Public MinimalniMarzeHladina As Double = 0
    Public MinimalniMarzeHladinaNastaveno As Boolean = False
    Public MinimalniMarzeHladinaPouzito As Boolean = False
    Public MinimalniMarze As Double = 0
    Public MinimalniMarzeNastaveno As Boolean = False
    Public MinimalniMarzePouzito As Boolean = False
    Public MaximalniMarze As Double = 0
    Public MaximalniMarzeNastaveno As Boolean = False
    Public MaximalniMarzePouzito As Boolean = False
    Public MinimalniRabatZakaznik As Double = 0
    Public MinimalniRabatZakaznikNastaveno As Boolean = False
    Public MinimalniRabatZakaznikPouzito As Boolean = False
    Public RabatZakladni As Double = 0
    Public RabatDodatecny As Double = 0
    Public RabatMnozstevni As Double = 0
    Public RabatSpecialni As Double = 0
    Public RabatCelkem As Double = 0
    Public ZarazeniIDNazev As Integer = -1
    Public ZarazeniIDSortiment As Integer = -1
    Public ZarazeniIDPodskupina As Integer = -1
    Public ZarazeniIDSkupina = -1
    Public MarzeProVypocet_zNC As Double = 0
    Public Valid As Boolean = False
    Public Priplatky As Double = 0
    ''' <summary>
    ''' Starts empty, so a new price reports Priplatky_sDPH as 0.
    ''' </summary>
    Private iChainedItems As New ChainedItems


    Public ReadOnly Property IDProdukt() As Integer
        Get
            Return iIDProdukt
        End Get
    End Property

    ''' <summary>
    ''' The product ID can only be set here. These files use -1 as the ID of a placeholder price.
    ''' </summary>
    Public Sub New(ByVal IDProdukt As Integer)
        iIDProdukt = IDProdukt
    End Sub

    ''' <summary>
    ''' Picks the first limit whose flag is set, in the order customer, level, general, and returns
    ''' 0 if none is set. Example: customer unset, level set to 12 and general set to 20 returns 12.
    ''' </summary>
    Public ReadOnly Property MinimalniMarzeProduktu As Double
        Get
            If MinimalniMarzeZakaznikNastaveno Then
                Return MinimalniMarzeZakaznik
            ElseIf MinimalniMarzeHladinaNastaveno Then
                Return MinimalniMarzeHladina
            ElseIf MinimalniMarzeNastaveno Then
                Return MinimalniMarze
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only a customer-specific minimum discount is considered. Without its flag the result is 0,
    ''' whatever MinimalniRabatZakaznik holds.
    ''' </summary>
    Public ReadOnly Property MinimalniRabatProduktu As Double
        Get
            If MinimalniRabatZakaznikNastaveno Then
                Return MinimalniRabatZakaznik
            Else
                Return 0
            End If
        End Get
    End Property

#Region "IChainedItem"
    <Serializable()> Public Class ChainedItems
        Private iList As New Collection

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        Public Sub Add(ByVal Item As ChainedItem)
            ' The chained item ID is the key, so an ID already present is skipped and the first
            ' item with that ID stays.
            If Not iList.Contains(Item.ID) Then
                iList.Add(Item, Item.ID)
            End If
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As ChainedItem
            Get
                ' The position is 1-based, as the Collection counts, and an index outside 1..Count
                ' throws.
                Return iList.Item(Index)
            End Get
        End Property
    End Class


    <Serializable()> Public Class ChainedItem
        Private iID As Integer = -1
        Private iKod As String = ""
        Private iName As String = ""
        Private iValue As Double = 0
        Private iValueIncTax As Double = 0
        Private iTax As Double = 0


        ''' <summary>
        ''' Name comes before Kod in this parameter list, so callers must pass them in this order.
        ''' </summary>
        Public Sub New(ByVal ID As Integer, _
                       ByVal Name As String, _
                       ByVal Kod As String, _
                       ByVal Value As Double, _
                       ByVal ValueIncTax As Double, _
                       ByVal Tax As Double)
            iID = ID
            iKod = Kod
            iName = Name
            iValue = Value
            iValueIncTax = ValueIncTax
            iTax = Tax
        End Sub
        Public ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get
        End Property
        Public ReadOnly Property Kod() As String
            Get
                Return iKod
            End Get
        End Property
        Public ReadOnly Property Name() As String
            Get
                Return iName
            End Get
        End Property
        Public ReadOnly Property Value() As Double
            Get
                Return iValue
            End Get
        End Property
        Public ReadOnly Property ValueIncTax() As Double
            Get
                Return iValueIncTax
            End Get
        End Property
        Public ReadOnly Property Tax() As Double
            Get
                Return iTax
            End Get
        End Property
    End Class

    Public ReadOnly Property Priplatky_sDPH() As Double
        Get
            Dim Ret As Double = 0
            Dim Idx As Integer
            ' Walks positions 1..Count and adds up each ValueIncTax, giving 0 for an empty list.
            ' Example: items of 121 and 24.2 give 145.2. The Priplatky field is separate and is
            ' not used here.
            For Idx = 1 To ChainedItemsList.Count()
                Ret += ChainedItemsList.Item(Idx).ValueIncTax
            Next
            Return Ret
        End Get
    End Property

    Public Property ChainedItemsList() As ChainedItems
        Set(ByVal value As ChainedItems)
            iChainedItems = value
        End Set
        Get
            Return iChainedItems
        End Get
    End Property
#End Region

#Region " Enums "
    Public Enum ZpusobyStanoveniZakladniSlevy
        ''' <summary>
        ''' Both names share the value 1, so either one compares equal to the other and to the field
        ''' default.
        ''' </summary>
        SlevaProdavanehoProduktu = 1
        ProdavanyProdukt = 1
        SlevaRidicihoProduktu = 2
    End Enum
    Public Enum ZpusobyStanoveniDodatecneSlevy
        ''' <summary>
        ''' This enum has the same aliasing as the one above: the two names with value 1 are
        ''' interchangeable.
        ''' </summary>
        SlevaProdavanehoProduktu = 1
        ProdavanyProdukt = 1
        SlevaRidicihoProduktu = 2
    End Enum

    Public Enum StavAkce
        _NA = -1
        Povoleno = 1
        Zakazano = 2
    End Enum
#End Region

End Class
End Namespace
