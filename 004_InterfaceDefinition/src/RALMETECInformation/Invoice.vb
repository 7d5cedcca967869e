' Carries one issued invoice: header values fixed by the constructor, plus a keyed collection of
' InvoiceItem lines filled through Add. Lines are stored under "KEY_" plus their ID, so Add skips
' repeats, ItemById returns a line or Nothing, and Item and Count give positional access.
' SaveToXML reads the header properties, then walks the lines from position 1 to Count, writing
' each one as an Item element. While doing so it gathers the distinct stock documents those lines
' reference into a second list. Add every line before calling SaveToXML, because the XML reflects
' only what the collection holds at that moment.
Namespace RALMETECInformation
''' <summary>
''' Class contains information about Issuing document
''' </summary>
<Serializable()> _
Public Class Invoice
    ''' <summary>
    ''' Invoice lines keyed by "KEY_" plus the line ID. The field has no initializer; the
    ''' constructor creates it.
    ''' </summary>
    Private iList As Collection
    Private iID As Long = -1
    Private iIDTyp As Integer = -1
    Private iNumber As String = ""
    Private iDateCreated As Date = Nothing
    Private iDatePayment As Date = Nothing
    Private iDateUZP As Date = Nothing
    Private iInvoiceType As String = ""
    Private iTransportType As String = ""
    Private iRecipientName As String = ""
    Private iValue As Double = 0
    Private iValueIncTax As Double = 0
    ''' <summary>
    ''' ValueIncTax_Payed, ValueIncTax_ToPay and Closed are exposed as properties, but SaveToXML
    ''' does not write them.
    ''' </summary>
    Private iValueIncTax_Payed As Double = 0
    Private iValueIncTax_ToPay As Double = 0
    Private iClosed As Boolean = False
    Private iCurrencyDefault As String = ""
    Private iCurrencyOfPayment As String = ""
    Private iPaymentType As String = ""

    ''' <summary>
    ''' Copies every argument as given, with no checks or arithmetic. ValueIncTax_ToPay is not
    ''' derived from ValueIncTax and ValueIncTax_Payed here, so the caller must supply consistent
    ''' figures.
    ''' </summary>
    Public Sub New(ByVal ID As Long, ByVal IDTyp As Integer, ByVal Number As String, ByVal DateCreated As Date, _
                   ByVal DatePayment As Date, ByVal DateUZP As Date, ByVal InvoiceType As String, _
                   ByVal TransportType As String, ByVal RecipientName As String, _
                   ByVal Value As Double, ByVal ValueIncTax As Double, ByVal ValueIncTax_Payed As Double, _
                   ByVal ValueIncTax_ToPay As Double, ByVal Closed As Boolean, ByVal CurrencyDefault As String, _
                   ByVal CurrencyOfPayment As String, ByVal PaymentType As String)
        iID = ID
        iIDTyp = IDTyp
        iNumber = Number
        iDateCreated = DateCreated
        iDatePayment = DatePayment
        iDateUZP = DateUZP
        iInvoiceType = InvoiceType
        iTransportType = TransportType
        iRecipientName = RecipientName
        iValue = Value
        iValueIncTax = ValueIncTax
        iValueIncTax_Payed = ValueIncTax_Payed
        iValueIncTax_ToPay = ValueIncTax_ToPay
        iClosed = Closed
        iCurrencyDefault = CurrencyDefault
        iCurrencyOfPayment = CurrencyOfPayment
        iPaymentType = PaymentType
        ' Each invoice gets a fresh empty collection. Without this line, Count, Add and SaveToXML
        ' would hit a Nothing reference.
        iList = New Collection
    End Sub

    Public ReadOnly Property ID() As Long
        Get
            Return iID
        End Get
    End Property

    Public ReadOnly Property IDTyp() As Integer
        Get
            Return iIDTyp
        End Get
    End Property

    Public ReadOnly Property Number() As String
        Get
            Return iNumber
        End Get
    End Property

    Public ReadOnly Property DateCreated() As Date
        Get
            Return iDateCreated
        End Get
    End Property

    Public ReadOnly Property DatePayment() As Date
        Get
            Return iDatePayment
        End Get
    End Property

    Public ReadOnly Property DateUZP() As Date
        Get
            Return iDateUZP
        End Get
    End Property

    Public ReadOnly Property InvoiceType() As String
        Get
            Return iInvoiceType
        End Get
    End Property

    Public ReadOnly Property TransportType() As String
        Get
            Return iTransportType
        End Get
    End Property

    Public ReadOnly Property RecipientName() As String
        Get
            Return iRecipientName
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

    Public ReadOnly Property ValueIncTax_Payed() As Double
        Get
            Return iValueIncTax_Payed
        End Get
    End Property

    Public ReadOnly Property ValueIncTax_ToPay() As Double
        Get
            Return iValueIncTax_ToPay
        End Get
    End Property

    Public ReadOnly Property CurrencyDefault() As String
        Get
            Return iCurrencyDefault
        End Get
    End Property

    Public ReadOnly Property CurrencyOfPayment() As String
        Get
            Return iCurrencyOfPayment
        End Get
    End Property

    Public ReadOnly Property Closed() As Boolean
        Get
            Return iClosed
        End Get
    End Property

    Public ReadOnly Property PaymentType() As String
        Get
            Return iPaymentType
        End Get
    End Property

    ''' <summary>
    ''' Number of lines accepted by Add so far; SaveToXML uses it as the upper bound of its 1-based
    ''' loop.
    ''' </summary>
    Public ReadOnly Property Count()
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' SaveToXML calls this with positions 1 to Count and gets the lines in the order Add accepted
    ''' them.
    ''' </summary>
    Public ReadOnly Property Item(ByVal Index As Long) As InvoiceItem
        Get
            Return iList.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' Builds the same key as Add; for example, ID 15 gives "KEY_15". Returns Nothing when no line
    ''' has that ID, instead of letting the Collection raise an error.
    ''' </summary>
    Public ReadOnly Property ItemById(ByVal ID As Long) As InvoiceItem
        Get
            If iList.Contains("KEY_" & ID.ToString) Then
                Return iList.Item("KEY_" & ID.ToString)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECInformation.InvoiceItem)
        ' The "KEY_" key format must match ItemById exactly. A line whose ID is already present is
        ' skipped, so the first line with a given ID wins.
        If Not iList.Contains("KEY_" & Item.ID) Then
            iList.Add(Item, "KEY_" & Item.ID)
        End If
    End Sub

#Region "IXMLSerializer"

    ''' <summary>
    ''' Save object information to XML DOM tree (System.XML.XmlDocument)
    ''' </summary>
    Public Function SaveToXML() As System.Xml.XmlDocument
        ' Builds a new XmlDocument on every call. It contains an XML 1.0 declaration, an
        ' "ixleza.xmlservice" root carrying a Version attribute, and one Invoice element holding
        ' header attributes and the InvoiceItems and StockDocumentsList children. Any exception is
        ' thrown on to the caller; Order.SaveToXML instead returns an empty document.
        Try
            Dim writer As New System.Xml.XmlDocument
            With Me
                ' The declaration is created with no encoding and no standalone value, so only the
                ' version appears in it.
                Dim xmlHeader As System.Xml.XmlDeclaration = writer.CreateXmlDeclaration("1.0", Nothing, Nothing)
                Dim xmlRoot As System.Xml.XmlElement
                Dim xmlInfo As System.Xml.XmlElement
                Dim xmlNode As System.Xml.XmlNode
                Dim xmlSubnode As System.Xml.XmlNode
                Dim xmlAttribute As System.Xml.XmlAttribute

                'write header to XML doc
                writer.AppendChild(xmlHeader)

                'create root node with version info
                xmlRoot = writer.CreateElement("ixleza.xmlservice")
                writer.AppendChild(xmlRoot)
                xmlAttribute = writer.CreateAttribute("Version")
                ' Version is the one reported by My.Application.Info, not a value taken from the
                ' invoice.
                xmlAttribute.Value = My.Application.Info.Version.ToString
                xmlRoot.Attributes.Append(xmlAttribute)

                'create info node
                xmlInfo = writer.CreateElement("Invoice")
                xmlRoot.AppendChild(xmlInfo)

                'save info attributes
                xmlAttribute = writer.CreateAttribute("ID")
                ' Trim turns each number or date into text through Visual Basic's implicit string
                ' conversion before trimming. Dates and Doubles are therefore formatted by the
                ' current culture, so the same invoice can give different attribute text on
                ' differently configured machines.
                xmlAttribute.Value = Trim(.ID)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("DocTypeID")
                ' The attribute names do not always match the property names: IDTyp is written as
                ' DocTypeID and, below, ValueIncTax as ValueWithVAT. Readers of the XML must use
                ' the attribute names.
                xmlAttribute.Value = Trim(.IDTyp)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("Number")
                ' The number is written trimmed, so leading or trailing spaces in the stored value
                ' do not reach the XML.
                xmlAttribute.Value = Trim(.Number())
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("DateCreated")
                ' There is no check for unset dates, so a date left at its default is written as
                ' the text of the default Date.
                xmlAttribute.Value = Trim(.DateCreated)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("DatePayment")
                xmlAttribute.Value = Trim(.DatePayment)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("DateUZP")
                xmlAttribute.Value = Trim(.DateUZP)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("CurrencyDefault")
                xmlAttribute.Value = Trim(.CurrencyDefault)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("CurrencyOfPayment")
                xmlAttribute.Value = Trim(.CurrencyOfPayment)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("InvoiceType")
                xmlAttribute.Value = Trim(.InvoiceType)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("PaymentType")
                xmlAttribute.Value = Trim(.PaymentType)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("RecipientName")
                xmlAttribute.Value = Trim(.RecipientName)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("TransportType")
                xmlAttribute.Value = Trim(.TransportType)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("Value")
                xmlAttribute.Value = Trim(.Value)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("ValueWithVAT")
                xmlAttribute.Value = Trim(.ValueIncTax)
                xmlInfo.Attributes.Append(xmlAttribute)

                'create InvoiceItems item list node and save items
                xmlNode = writer.CreateElement("InvoiceItems")
                ' InvoiceItems is appended even when there are no lines, so an empty invoice still
                ' gets an empty InvoiceItems child.
                xmlInfo.AppendChild(xmlNode)

                'create StockDocuments list and save StockDocument items
                Dim colStockDocs As New Collection

                ' colStockDocs, declared just above, collects stock documents keyed by their ID
                ' while the lines are written. It keeps only the first number seen for each ID, in
                ' order of first appearance, and feeds the StockDocumentsList written after the
                ' loop.
                Dim oItem As InvoiceItem
                ' Positions start at 1 because Collection is 1-based. With no lines, the loop body
                ' never runs.
                For f As Integer = 1 To .Count
                    oItem = DirectCast(.Item(f), InvoiceItem)
                    With oItem
                        'save stockdocument if not saved yet
                        If Not colStockDocs.Contains(.IDDodaciList) Then
                            colStockDocs.Add(.DodaciList, .IDDodaciList)
                        End If

                        ' Each line becomes its own Item element under InvoiceItems, in collection
                        ' order.
                        xmlSubnode = writer.CreateElement("Item")
                        xmlNode.AppendChild(xmlSubnode)

                        xmlAttribute = writer.CreateAttribute("ID")
                        xmlAttribute.Value = Trim(.ID)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("ItemTypeID")
                        xmlAttribute.Value = Trim(.IDItemType)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("ProductKey")
                        xmlAttribute.Value = Trim(.KodProduktu)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("GroupKey")
                        xmlAttribute.Value = Trim(.KodSkupiny)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("Mark")
                        xmlAttribute.Value = Trim(.Znacka)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("Quantity")
                        ' Quantity, discount and price attributes are converted to text the same
                        ' way as the header values.
                        xmlAttribute.Value = Trim(.Mnozstvi)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("DiscountPercent")
                        xmlAttribute.Value = Trim(.Sleva)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("TotalPriceAfterDiscount")
                        xmlAttribute.Value = Trim(.Cena_Celkem_PoSleve)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("TotalPriceAfterDiscountWithVAT")
                        xmlAttribute.Value = Trim(.Cena_Celkem_PoSleve_sDPH)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("Text")
                        xmlAttribute.Value = Trim(.Text)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("ItemType")
                        xmlAttribute.Value = Trim(.TypPolozky)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("StockDocumentNumber")
                        ' Each line repeats its stock document number and ID, even though the same
                        ' document also appears once in StockDocumentsList.
                        xmlAttribute.Value = Trim(.DodaciList)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("StockDocumentID")
                        xmlAttribute.Value = Trim(.IDDodaciList)
                        xmlSubnode.Attributes.Append(xmlAttribute)
                    End With
                    oItem = Nothing
                Next

                'create StockDocument item list node and save items
                xmlNode = writer.CreateElement("StockDocumentsList")
                ' Written after the loop so that it lists only documents found among the lines.
                ' Each Item holds just the number, not the ID.
                xmlInfo.AppendChild(xmlNode)

                For f As Integer = 1 To colStockDocs.Count
                    xmlSubnode = writer.CreateElement("Item")
                    xmlNode.AppendChild(xmlSubnode)
                    xmlAttribute = writer.CreateAttribute("StockDocumentNumber")
                    ' Item(f) returns the number stored as the value by colStockDocs.Add, not the
                    ' ID used as its key.
                    xmlAttribute.Value = Trim(colStockDocs.Item(f))
                    xmlSubnode.Attributes.Append(xmlAttribute)
                Next
            End With
            Return writer
        Catch exptn As Exception
            ' The exception is thrown again, so a failing property read or conversion stops the
            ' export and no partial document reaches the caller.
            Throw exptn
        Finally
        End Try
    End Function

#End Region

End Class
End Namespace
