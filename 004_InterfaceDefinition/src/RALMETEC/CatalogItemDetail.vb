' Carries the detail view of one catalog product: its group, product and supplier identifiers, its
' code, stock figures per warehouse, price data, the hide-when-out-of-stock flag and the quantity
' already in the basket. Identity fields are fixed at construction. Stock, price, basket count and
' MinPrice can be replaced later through their setters.
Namespace RALMETEC
''' <summary>
''' Podrobny popis produktu
''' </summary>
<Serializable()> Public Class CatalogItemDetail
    Private iIDSkupina As Integer = -1
    Private iIDProdukt As Integer = -1
    Private iKodProduktu As String = ""
    Private iDodavatel As String = ""
    Private iIDDodavatel As Integer = -1
    ''' <summary>
    ''' Starts as an empty stock record, so StavySkladu is not Nothing before a caller assigns one
    ''' and all its quantities read 0.
    ''' </summary>
    Private iStavySkladu As New CatalogItemDetailStockStates
    Private iSkrytPokudNeniSkladem As Boolean = False
    ''' <summary>
    ''' Starts as a price for product -1 with Valid still False, a placeholder until a real price is
    ''' assigned through Cena.
    ''' </summary>
    Private iCena As New CatalogItemPrice(-1)
    Private iCountInBasket As Integer = 0
    Private iMinPrice As Boolean = False

    ''' <summary>
    ''' This overload leaves the supplier ID at -1; the next overload also takes IDDodavatel.
    ''' </summary>
    Public Sub New(ByVal IDSkupina As Integer, ByVal IDProdukt As Integer, ByVal KodProduktu As String, _
                   ByVal Dodavatel As String, _
                    ByVal SkrytPokudNeniSkladem As Boolean, _
                   ByVal PocetvKosiku As Integer)
        iIDSkupina = IDSkupina
        iIDProdukt = IDProdukt
        iKodProduktu = KodProduktu
        iDodavatel = Dodavatel
        iSkrytPokudNeniSkladem = SkrytPokudNeniSkladem
        ' PocetvKosiku sets the initial basket count, which the CountInBasket setter can overwrite
        ' later.
        iCountInBasket = PocetvKosiku
    End Sub


    Public Sub New(ByVal IDSkupina As Integer, _
                ByVal IDProdukt As Integer, _
                ByVal KodProduktu As String, _
                ByVal IDDodavatel As Integer, _
                ByVal Dodavatel As String, _
                 ByVal SkrytPokudNeniSkladem As Boolean, _
                ByVal PocetvKosiku As Integer)
        iIDSkupina = IDSkupina
        iIDProdukt = IDProdukt
        iKodProduktu = KodProduktu
        iIDDodavatel = IDDodavatel
        iDodavatel = Dodavatel
        iSkrytPokudNeniSkladem = SkrytPokudNeniSkladem
        iCountInBasket = PocetvKosiku
    End Sub

    ''' <summary>
    ''' Leaves every identifier at -1, strings empty and flags False, with the default stock and
    ''' price objects.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Property MinPrice() As Boolean
        Set(ByVal value As Boolean)
            iMinPrice = value
        End Set
        Get
            Return iMinPrice
        End Get
    End Property

    Public ReadOnly Property IDSkupina() As Integer
        Get
            Return iIDSkupina
        End Get
    End Property

    Public ReadOnly Property IDProdukt() As Integer
        Get
            Return iIDProdukt
        End Get
    End Property

    Public ReadOnly Property KodProduktu() As String
        Get
            Return iKodProduktu
        End Get
    End Property

    Public ReadOnly Property IDDodavatel() As Integer
        Get
            Return iIDDodavatel
        End Get
    End Property

    Public ReadOnly Property Dodavatel() As String
        Get
            Return iDodavatel
        End Get
    End Property

    Public Property StavySkladu() As CatalogItemDetailStockStates
        Set(ByVal value As CatalogItemDetailStockStates)
            iStavySkladu = value
        End Set
        Get
            Return iStavySkladu
        End Get
    End Property

    Public Property Cena() As CatalogItemPrice
        Set(ByVal Value As CatalogItemPrice)
            iCena = Value
        End Set
        Get
            Return iCena
        End Get
    End Property

    Public ReadOnly Property SkrytPokudNeniSkladem() As Boolean
        Get
            Return iSkrytPokudNeniSkladem
        End Get
    End Property

    Public Property CountInBasket() As Integer
        Set(ByVal value As Integer)
            iCountInBasket = value
        End Set
        Get
            Return iCountInBasket
        End Get
    End Property
End Class
End Namespace
