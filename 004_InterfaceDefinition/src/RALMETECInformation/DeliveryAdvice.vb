' Holds one delivery advice: header values set by the constructor, plus a dictionary of
' DeliveryAdviceItem lines that callers fill through Items. SaveToXML turns the header and every
' line into an XmlDocument under an "ixleza.xmlservice" root stamped with the application version.
' Numbers and dates become attribute text through Trim, so their format follows the current
' culture. Only some header values are written; the paid, to-pay, closed and invoice-type values
' are not in the XML.
Imports System.Xml
Imports ChilkatDotNet4

Namespace RALMETECInformation
<Serializable()> _
Public Class DeliveryAdvice
    ''' <summary>
    ''' Line items. SaveToXML reads only the Values, so the string keys decide which lines count as
    ''' duplicates but never reach the XML.
    ''' </summary>
    Private iList As Dictionary(Of String, DeliveryAdviceItem)

    ''' <summary>
    ''' These initial values are always replaced, because the only constructor assigns every field.
    ''' </summary>
    Private iID As Long = -1
    Private iIDTyp As Integer = -1
    Private iNumber As String = ""
    Private iDateCreated As Date = New Date()
    Private iInvoiceType As String = ""

    Private iTransportType As String = ""

    Private iRecipientName As String = ""
    Private iValue As Double = 0.0
    Private iValueIncTax As Double = 0.0
    Private iValueIncTax_Payed As Double = 0.0
    Private iValueIncTax_ToPay As Double = 0.0

    Private iClosed As Boolean = False

    Private iCurrencyDefault As String = ""
    Private iCurrencyOfPayment As String = ""
    Private iPaymentType As String = ""


    ''' <summary>
    ''' Sets every header field and starts with an empty item dictionary; the caller adds lines
    ''' afterwards through Items.
    ''' </summary>
    Public Sub New(ByVal ID As Long, ByVal IDTyp As Integer, ByVal Number As String, ByVal DateCreated As Date, ByVal InvoiceType As String, ByVal TransportType As String, ByVal RecipientName As String, ByVal Value As Double, ByVal ValueIncTax As Double, ByVal ValueIncTax_Payed As Double, ByVal ValueIncTax_ToPay As Double, ByVal Closed As Boolean, ByVal CurrencyDefault As String, ByVal CurrencyOfPayment As String, ByVal PaymentType As String)
        Me.iID = ID
        Me.iIDTyp = IDTyp
        Me.iNumber = Number
        Me.iDateCreated = DateCreated
        Me.iInvoiceType = InvoiceType
        Me.iTransportType = TransportType
        Me.iRecipientName = RecipientName
        Me.iValue = Value
        Me.iValueIncTax = ValueIncTax
        Me.iValueIncTax_Payed = ValueIncTax_Payed
        Me.iValueIncTax_ToPay = ValueIncTax_ToPay
        Me.iClosed = Closed
        Me.iCurrencyDefault = CurrencyDefault
        Me.iCurrencyOfPayment = CurrencyOfPayment
        Me.iPaymentType = PaymentType
        iList = New Dictionary(Of String, DeliveryAdviceItem)
    End Sub

    Public ReadOnly Property ID() As Long
        Get
            Return Me.iID
        End Get
    End Property

    ''' <summary>
    ''' The getter hands out the live dictionary, so lines added through it show up in the next
    ''' SaveToXML. The setter swaps in a whole new dictionary, replacing all lines at once.
    ''' </summary>
    Public Property Items() As Dictionary(Of String, DeliveryAdviceItem)
        Get
            Return iList
        End Get
        Set(ByVal value As Dictionary(Of String, DeliveryAdviceItem))
            iList = value
        End Set
    End Property

    Public ReadOnly Property IDTyp() As Integer
        Get
            Return Me.iIDTyp
        End Get
    End Property

    Public ReadOnly Property Number() As String
        Get
            Return Me.iNumber
        End Get
    End Property

    Public ReadOnly Property DateCreated() As Date
        Get
            Return Me.iDateCreated
        End Get
    End Property

    Public ReadOnly Property TransportType() As String
        Get
            Return Me.iTransportType
        End Get
    End Property

    Public ReadOnly Property RecipientName() As String
        Get
            Return Me.iRecipientName
        End Get
    End Property

    Public ReadOnly Property Value() As Double
        Get
            Return Me.iValue
        End Get
    End Property

    Public ReadOnly Property ValueIncTax() As Double
        Get
            Return Me.iValueIncTax
        End Get
    End Property

    Public ReadOnly Property ValueIncTax_Payed() As Double
        Get
            Return Me.iValueIncTax_Payed
        End Get
    End Property

    Public ReadOnly Property ValueIncTax_ToPay() As Double
        Get
            Return Me.iValueIncTax_ToPay
        End Get
    End Property

    Public ReadOnly Property CurrencyDefault() As String
        Get
            Return Me.iCurrencyDefault
        End Get
    End Property

    Public ReadOnly Property CurrencyOfPayment() As String
        Get
            Return Me.iCurrencyOfPayment
        End Get
    End Property

    Public ReadOnly Property Closed() As Boolean
        Get
            Return Me.iClosed
        End Get
    End Property

    Public ReadOnly Property PaymentType() As String
        Get
            Return Me.iPaymentType
        End Get
    End Property

    ''' <summary>
    ''' Builds the document in one pass: the declaration, then the root, then one DeliveryAdvice
    ''' element carrying the header attributes, then an InvoiceItems element with one Item child per
    ''' line. Any exception is rethrown to the caller, so no partial document is returned.
    ''' </summary>
    Public Function SaveToXML() As XmlDocument
        Dim iDoc As XmlDocument
        Dim iRoot As XmlElement
        Dim iObject As XmlElement
        Dim iNode As XmlNode
        Dim iSubNode As XmlNode
        Dim iAttribute As XmlAttribute
        Dim iDec As XmlDeclaration
        Dim iInvoiceItem As DeliveryAdviceItem

        Try
            With Me
                iDoc = New XmlDocument()
                ' Version "1.0" with no encoding or standalone value, so the declaration carries
                ' only the version.
                iDec = iDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)
                iDoc.AppendChild(iDec)

                iRoot = iDoc.CreateElement("ixleza.xmlservice")
                iDoc.AppendChild(iRoot)
                iAttribute = iDoc.CreateAttribute("Version")
                ' Taken from the running application's assembly info, not from this object, so the
                ' attribute changes when the program version changes.
                iAttribute.Value = My.Application.Info.Version.ToString
                iRoot.Attributes.Append(iAttribute)

                iObject = iDoc.CreateElement("DeliveryAdvice")
                iRoot.AppendChild(iObject)

                iAttribute = iDoc.CreateAttribute("ID")
                ' Trim applies VB string conversion to the Long, so an ID of 42 is written as
                ' "42".
                iAttribute.Value = Trim(.ID)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("DocTypeID")
                iAttribute.Value = Trim(.IDTyp)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("Number")
                iAttribute.Value = Trim(.Number)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("DateCreated")
                ' The Date is converted with the current culture's general date format, and a
                ' value whose time part is midnight is written as the date alone.
                iAttribute.Value = Trim(.DateCreated)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("CurrencyDefault")
                iAttribute.Value = Trim(.CurrencyDefault)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("CurrencyOfPayment")
                iAttribute.Value = Trim(.CurrencyOfPayment)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("PaymentType")
                iAttribute.Value = Trim(.PaymentType)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("RecipientName")
                iAttribute.Value = Trim(.RecipientName)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("TransportType")
                iAttribute.Value = Trim(.TransportType)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("Value")
                ' Doubles convert with the current culture's decimal separator, so 12.5 may be
                ' written as "12.5" or "12,5" depending on the machine running this.
                iAttribute.Value = Trim(.Value)
                iObject.Attributes.Append(iAttribute)

                iAttribute = iDoc.CreateAttribute("ValueWithVAT")
                ' The attribute is named ValueWithVAT but carries ValueIncTax.
                iAttribute.Value = Trim(.ValueIncTax)
                iObject.Attributes.Append(iAttribute)

                ' The element is named InvoiceItems even though it holds DeliveryAdviceItem lines.
                ' An empty dictionary still produces this element, with no children.
                iNode = iDoc.CreateElement("InvoiceItems")
                iObject.AppendChild(iNode)

                ' Lines come out in whatever order the dictionary enumerates them; nothing here
                ' sorts them.
                For Each iInvoiceItem In .iList.Values
                    iSubNode = iDoc.CreateElement("Item")
                    iNode.AppendChild(iSubNode)

                    iAttribute = iDoc.CreateAttribute("ID")
                    iAttribute.Value = Trim(iInvoiceItem.ID)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("ItemTypeID")
                    iAttribute.Value = Trim(iInvoiceItem.IDItemType)
                    iSubNode.Attributes.Append(iAttribute)

                    ' IDSkupina and IDProdukt of each line are not written; ProductKey and
                    ' GroupKey carry the string codes instead.
                    iAttribute = iDoc.CreateAttribute("ProductKey")
                    iAttribute.Value = Trim(iInvoiceItem.KodProduktu)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("GroupKey")
                    iAttribute.Value = Trim(iInvoiceItem.KodSkupiny)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("Mark")
                    iAttribute.Value = Trim(iInvoiceItem.Znacka)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("Quantity")
                    ' Quantity, the discount and both totals are Doubles and follow the same
                    ' culture-dependent formatting as the header values.
                    iAttribute.Value = Trim(iInvoiceItem.Mnozstvi)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("DiscountPercent")
                    iAttribute.Value = Trim(iInvoiceItem.Sleva)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("TotalPriceAfterDiscount")
                    iAttribute.Value = Trim(iInvoiceItem.Cena_Celkem_PoSleve)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("TotalPriceAfterDiscountWithVAT")
                    iAttribute.Value = Trim(iInvoiceItem.Cena_Celkem_PoSleve_sDPH)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("Text")
                    iAttribute.Value = Trim(iInvoiceItem.Text)
                    iSubNode.Attributes.Append(iAttribute)

                    iAttribute = iDoc.CreateAttribute("ItemType")
                    ' TypPolozky is written as ItemType, separately from the numeric IDItemType
                    ' written as ItemTypeID.
                    iAttribute.Value = Trim(iInvoiceItem.TypPolozky)
                    iSubNode.Attributes.Append(iAttribute)
                Next
            End With

            ' The caller owns the returned document; nothing here saves it or keeps a reference to
            ' it.
            Return iDoc
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function
End Class
End Namespace
