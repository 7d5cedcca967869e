' Holds one invoice line as freely settable properties with no constructor logic. It has every
' field of DeliveryAdviceItem plus IDDodaciList and DodaciList. DeliveryAdvice.SaveToXML does not
' use this class, so nothing in these files turns it into XML.
Namespace RALMETECInformation
<Serializable()> _
    Public Class InvoiceItem
    ''' <summary>
    ''' Integer IDs start at -1, strings start empty and amounts start at 0.0, so a freshly created
    ''' item reports -1 for every ID until a setter runs.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDItemType As Integer = -1
    Private iIDSkupina As Integer = -1
    Private iIDProdukt As Integer = -1
    Private iKodSkupiny As String = ""
    Private iKodProduktu As String = ""
    Private iZnacka As String = ""
    Private iText As String = ""
    Private iTypPolozky As String = ""
    ''' <summary>
    ''' Stored as given, with no link checked against any DeliveryAdvice. IDDodaciList keeps -1 and
    ''' DodaciList stays empty when they are never set.
    ''' </summary>
    Private iIDDodaciList As Integer = -1
    Private iDodaciList As String = ""

    'Delivery Advice
    Private iMnozstvi As Double = 0.0
    ''' <summary>
    ''' Both totals and Sleva are independent values; nothing here derives one from another, so
    ''' changing Mnozstvi leaves them as they were.
    ''' </summary>
    Private iCena_Celkem_PoSleve As Double = 0.0
    Private iCena_Celkem_PoSleve_sDPH As Double = 0.0
    Private iSleva As Double = 0.0

    ''' <summary>
    ''' A plain get and set with no checks; negative, zero and duplicate values are all accepted as
    ''' given.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return Me.iID
        End Get
        Set(ByVal value As Integer)
            Me.iID = value
        End Set
    End Property

    Public Property IDItemType() As Integer
        Get
            Return Me.iIDItemType
        End Get
        Set(ByVal value As Integer)
            Me.iIDItemType = value
        End Set
    End Property

    Public Property IDSkupina() As Integer
        Get
            Return Me.iIDSkupina
        End Get
        Set(ByVal value As Integer)
            Me.iIDSkupina = value
        End Set
    End Property

    Public Property IDProdukt() As Integer
        Get
            Return Me.iIDProdukt
        End Get
        Set(ByVal value As Integer)
            Me.iIDProdukt = value
        End Set
    End Property

    Public Property KodSkupiny() As String
        Get
            Return Me.iKodSkupiny
        End Get
        Set(ByVal value As String)
            Me.iKodSkupiny = value
        End Set
    End Property

    Public Property KodProduktu() As String
        Get
            Return Me.iKodProduktu
        End Get
        Set(ByVal value As String)
            Me.iKodProduktu = value
        End Set
    End Property

    Public Property Znacka() As String
        Get
            Return Me.iZnacka
        End Get
        Set(ByVal value As String)
            Me.iZnacka = value
        End Set
    End Property

    ''' <summary>
    ''' Text is kept as given, including any surrounding spaces.
    ''' </summary>
    Public Property Text() As String
        Get
            Return Me.iText
        End Get
        Set(ByVal value As String)
            Me.iText = value
        End Set
    End Property

    '<DeliveryAdvice>
    Public Property Mnozstvi() As Double
        Get
            Return Me.iMnozstvi
        End Get
        Set(ByVal value As Double)
            Me.iMnozstvi = value
        End Set
    End Property

    Public Property Cena_Celkem_PoSleve() As Double
        Get
            Return Me.iCena_Celkem_PoSleve
        End Get
        Set(ByVal value As Double)
            Me.iCena_Celkem_PoSleve = value
        End Set
    End Property

    Public Property Cena_Celkem_PoSleve_sDPH() As Double
        Get
            Return Me.iCena_Celkem_PoSleve_sDPH
        End Get
        Set(ByVal value As Double)
            Me.iCena_Celkem_PoSleve_sDPH = value
        End Set
    End Property

    Public Property Sleva() As Double
        Get
            Return Me.iSleva
        End Get
        Set(ByVal value As Double)
            Me.iSleva = value
        End Set
    End Property

    ''' <summary>
    ''' TypPolozky is a free string kept apart from the numeric IDItemType, and neither is checked
    ''' against the other.
    ''' </summary>
    Public Property TypPolozky() As String
        Get
            Return Me.iTypPolozky
        End Get
        Set(ByVal value As String)
            Me.iTypPolozky = value
        End Set
    End Property

    ''' <summary>
    ''' Paired with DodaciList, but the two are set separately, with no rule here tying one to the
    ''' other.
    ''' </summary>
    Public Property IDDodaciList() As Integer
        Get
            Return Me.iIDDodaciList
        End Get
        Set(ByVal value As Integer)
            Me.iIDDodaciList = value
        End Set
    End Property

    Public Property DodaciList() As String
        Get
            Return Me.iDodaciList
        End Get
        Set(ByVal value As String)
            Me.iDodaciList = value
        End Set
    End Property
End Class
End Namespace
