' A mutable property bag for one order line. Every field has a public getter and setter and starts
' at a neutral default: -1 for IDs, empty strings and zero amounts. Order.Add reads ID for the
' line key and HistoryInfo.HistoryKey for grouping, and Order.SaveToXML writes the other values as
' attributes.
Namespace RALMETECInformation
    ''' <summary>
    ''' Class containing information about Order item
    ''' </summary>
    <Serializable()> _
    Public Class OrderItem
        ''' <summary>
        ''' Stays -1 until set. Order.Add keys lines by "KEY_" &amp; ID, so several lines never
        ''' given an ID would all share "KEY_-1", and only the first would be kept.
        ''' </summary>
        Private iID As Integer = -1
        Private iIDSkupina As Integer = -1
        Private iIDProdukt As Integer = -1
        Private iKodSkupiny As String = ""
        Private iKodProduktu As String = ""
        Private iZnacka As String = ""
        Private iText As String = ""
        ''' <summary>
        ''' Quantity, prices and discount are plain Doubles with no checks. Nothing here computes
        ''' the price with tax from the price before tax.
        ''' </summary>
        Private iMnozstvi As Double = 0
        Private iCena_Celkem_PoSleve As Double = 0
        Private iCena_Celkem_PoSleve_sDPH As Double = 0
        Private iSleva As Double = 0
        Private iStav As String = ""
        ''' <summary>
        ''' Held as text rather than a Date, so whatever string is assigned reaches the XML
        ''' unchanged apart from trimming.
        ''' </summary>
        Private iDatumPrijeti As String = ""
        ''' <summary>
        ''' Starts as a new descriptor, so Order.Add can read HistoryKey on a line that was never
        ''' given one. Each new line gets its own instance.
        ''' </summary>
        Private iHistoryInfo As New RALMETEC.SearchHistoryItemDescriptor("", "")

        ''' <summary>
        ''' Changing ID after the line has been added to an Order does not re-key it; ItemById still
        ''' finds the line under its old ID.
        ''' </summary>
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
        Public Property Cena_Celkem_PoSleve() As Double
            Get
                Return iCena_Celkem_PoSleve
            End Get
            Set(ByVal Value As Double)
                iCena_Celkem_PoSleve = Value
            End Set
        End Property
        Public Property Cena_Celkem_PoSleve_sDPH() As Double
            Get
                Return iCena_Celkem_PoSleve_sDPH
            End Get
            Set(ByVal Value As Double)
                iCena_Celkem_PoSleve_sDPH = Value
            End Set
        End Property
        Public Property Sleva() As Double
            Get
                Return iSleva
            End Get
            Set(ByVal Value As Double)
                iSleva = Value
            End Set
        End Property
        Public Property Stav() As String
            Get
                Return iStav
            End Get
            Set(ByVal Value As String)
                iStav = Value
            End Set
        End Property
        Public Property DatumPrijeti() As String
            Get
                Return iDatumPrijeti
            End Get
            Set(ByVal val As String)
                iDatumPrijeti = val
            End Set
        End Property
        ''' <summary>
        ''' Assigning Nothing here would make Order.Add fail when it reads HistoryKey, so replace
        ''' the descriptor instead of clearing it.
        ''' </summary>
        Public Property HistoryInfo() As RALMETEC.SearchHistoryItemDescriptor
            Get
                Return iHistoryInfo
            End Get
            Set(ByVal Value As RALMETEC.SearchHistoryItemDescriptor)
                iHistoryInfo = Value
            End Set
        End Property
    End Class
End Namespace
