' Carries one order: header values fixed by the constructor, OrderItem lines keyed "KEY_" plus
' their ID, and a second collection of history descriptors that groups the lines. Add fills both
' collections at once, registering a line's HistoryInfo under its HistoryKey only the first time
' that key appears. Groups therefore list the distinct keys in order of first appearance.
' DescriptionGroup reads a group back and labels the no-group bucket with text from the caller.
' SaveToXML writes the header and the lines, but not the groups, to a new XmlDocument.
Namespace RALMETECInformation
''' <summary>
''' Class containing Order information
''' </summary>
<Serializable()> _
Public Class Order
    ''' <summary>
    ''' Order lines keyed "KEY_" plus the line ID; the constructor creates the collection.
    ''' </summary>
    Private iList As Collection
    ''' <summary>
    ''' One history descriptor per distinct HistoryKey, filled only by Add. Its count can be smaller
    ''' than Count when lines share a key.
    ''' </summary>
    Private iListHistoryGroups As Collection
    Private iID As Integer = -1
    Private iNumber As String = ""
    Private iDateCreated As Date = Nothing
    Private iRecipientName As String = ""
    Private iTransportType As String = ""
    Private iValue As Double = 0
    Private iValueIncTax As Double = 0
    Private iCurrencyDefault As String = ""

    ''' <summary>
    ''' Copies the header values and creates both empty collections. Without them, Add and the count
    ''' properties would hit Nothing.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Number As String, ByVal DateCreated As Date, _
                   ByVal RecipientName As String, ByVal TransportType As String, _
                   ByVal Value As Double, ByVal ValueIncTax As Double, ByVal CurrencyDefault As String)
        iID = ID
        iNumber = Number
        iDateCreated = DateCreated
        iRecipientName = RecipientName
        iTransportType = TransportType
        iValue = Value
        iValueIncTax = ValueIncTax
        iCurrencyDefault = CurrencyDefault
        iList = New Collection
        iListHistoryGroups = New Collection
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ''' <summary>
    ''' Returns AlternateText when the stored number, once trimmed, is empty or "0"; otherwise it
    ''' returns the stored number untrimmed. Example: " 0 " gives "waitingorder" with the default
    ''' argument, while "A17 " comes back as "A17 " with its space.
    ''' </summary>
    Public ReadOnly Property Number(Optional ByVal AlternateText As String = "waitingorder") As String
        Get
            ' IIf evaluates both branches and returns Object, which the property converts back to
            ' String. Both branches here are plain strings, so evaluating both has no side
            ' effects.
            Return IIf(iNumber.Trim.Length = 0 Or iNumber.Trim.Equals("0"), AlternateText, iNumber)
        End Get
    End Property

    Public ReadOnly Property DateCreated() As Date
        Get
            Return iDateCreated
        End Get
    End Property

    Public ReadOnly Property RecipientName() As String
        Get
            Return iRecipientName
        End Get
    End Property

    Public ReadOnly Property TransportType() As String
        Get
            Return iTransportType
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

    Public ReadOnly Property CurrencyDefault() As String
        Get
            Return iCurrencyDefault
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Takes a 1-based position, in the order Add accepted the lines; SaveToXML walks positions 1
    ''' to Count.
    ''' </summary>
    Public ReadOnly Property Item(ByVal Index As Integer) As OrderItem
        Get
            Return iList.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' Builds the same key as Add; for example, ID 42 gives "KEY_42". Returns Nothing when the ID
    ''' is absent, rather than letting the Collection raise an error.
    ''' </summary>
    Public ReadOnly Property ItemById(ByVal ID As Integer) As OrderItem
        Get
            If iList.Contains("KEY_" & ID.ToString) Then
                Return iList.Item("KEY_" & ID.ToString)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' A line whose ID is already stored is ignored entirely, and its HistoryInfo is not looked at
    ''' either.
    ''' </summary>
    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECInformation.OrderItem)
        'add History information group
        If Not iList.Contains("KEY_" & Item.ID) Then
            iList.Add(Item, "KEY_" & Item.ID)

            ' Only the first descriptor seen for a HistoryKey is stored; later lines with the same
            ' key join that group without adding theirs. Example: lines with keys A, B, A give
            ' DescriptionGroupsCount 2.
            If Not iListHistoryGroups.Contains(Item.HistoryInfo.HistoryKey) Then
                iListHistoryGroups.Add(Item.HistoryInfo, Item.HistoryInfo.HistoryKey)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Number of distinct history keys among the lines accepted so far.
    ''' </summary>
    Public ReadOnly Property DescriptionGroupsCount() As Integer
        Get
            Return iListHistoryGroups.Count
        End Get
    End Property

    ''' <summary>
    ''' Picks a group by 1-based position. When the descriptor reports IsNoGroup, its HistoryDesc is
    ''' set to NoGroupText before it is returned, so the caller chooses the no-group label on every
    ''' read.
    ''' </summary>
    Public ReadOnly Property DescriptionGroup(ByVal Index As Integer, ByVal NoGroupText As String) As RALMETEC.SearchHistoryItemDescriptor
        Get
            If DirectCast(iListHistoryGroups.Item(Index), InterfaceDefinition.RALMETEC.SearchHistoryItemDescriptor).IsNoGroup Then
                DirectCast(iListHistoryGroups.Item(Index), InterfaceDefinition.RALMETEC.SearchHistoryItemDescriptor).HistoryDesc = NoGroupText
            End If
            Return iListHistoryGroups.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' Works like the positional form but looks the group up by HistoryKey. There is no Contains
    ''' check here, unlike ItemById, so an unknown key makes the Collection raise an error.
    ''' </summary>
    Public ReadOnly Property DescriptionGroup(ByVal HistoryKey As String, ByVal NoGroupText As String) As RALMETEC.SearchHistoryItemDescriptor
        Get
            If DirectCast(iListHistoryGroups.Item(HistoryKey), InterfaceDefinition.RALMETEC.SearchHistoryItemDescriptor).IsNoGroup Then
                DirectCast(iListHistoryGroups.Item(HistoryKey), InterfaceDefinition.RALMETEC.SearchHistoryItemDescriptor).HistoryDesc = NoGroupText
            End If
            Return iListHistoryGroups.Item(HistoryKey)
        End Get
    End Property

#Region "IXMLSerializer"

    ''' <summary>
    ''' Save object information to XML DOM tree (System.XML.XmlDocument)
    ''' </summary>
    Public Function SaveToXML() As System.Xml.XmlDocument
        ' Builds a fresh XmlDocument on each call, with the same layout as the invoice export: a
        ' declaration, a versioned root, and one Order element holding header attributes and
        ' OrderItems. On any exception the half-built document is dropped and a new empty
        ' XmlDocument is returned. Callers therefore see a document with no root element instead
        ' of an exception.
        Try
            'Create new XML DOM document
            Dim writer As New System.Xml.XmlDocument
            With Me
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
                xmlAttribute.Value = My.Application.Info.Version.ToString
                xmlRoot.Attributes.Append(xmlAttribute)

                'create info node
                xmlInfo = writer.CreateElement("Order")
                xmlRoot.AppendChild(xmlInfo)

                'save info attributes
                xmlAttribute = writer.CreateAttribute("ID")
                xmlAttribute.Value = Trim(.ID)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("Number")
                ' Number() uses its default AlternateText, so an order whose number is empty or
                ' "0" is written as "waitingorder".
                xmlAttribute.Value = Trim(.Number())
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("DateCreated")
                xmlAttribute.Value = Trim(.DateCreated)
                xmlInfo.Attributes.Append(xmlAttribute)

                xmlAttribute = writer.CreateAttribute("Name")
                ' These attribute names differ from the invoice export: RecipientName is written
                ' as Name, and CurrencyDefault as Currency.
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

                xmlAttribute = writer.CreateAttribute("Currency")
                xmlAttribute.Value = Trim(.CurrencyDefault)
                xmlInfo.Attributes.Append(xmlAttribute)

                'create OrderItems list node and save items
                xmlNode = writer.CreateElement("OrderItems")
                ' OrderItems is appended even for an order with no lines. The history groups are
                ' not written anywhere in this document.
                xmlInfo.AppendChild(xmlNode)

                Dim oItem As OrderItem
                ' Runs over positions 1 to Count; an order with no lines gets no Item elements.
                For f As Integer = 1 To .Count
                    oItem = DirectCast(.Item(f), OrderItem)
                    With oItem
                        xmlSubnode = writer.CreateElement("Item")
                        xmlNode.AppendChild(xmlSubnode)

                        xmlAttribute = writer.CreateAttribute("ID")
                        xmlAttribute.Value = Trim(.ID)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("ProductID")
                        ' Order lines carry ProductID and GroupID, which the invoice line export
                        ' does not write.
                        xmlAttribute.Value = Trim(.IDProdukt)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("GroupID")
                        xmlAttribute.Value = Trim(.IDSkupina)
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

                        xmlAttribute = writer.CreateAttribute("DateReceived")
                        ' DateReceived comes from a string property, so its text is whatever was
                        ' stored, unlike the Date-typed header values.
                        xmlAttribute.Value = Trim(.DatumPrijeti)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("Quantity")
                        xmlAttribute.Value = Trim(.Mnozstvi)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("State")
                        xmlAttribute.Value = Trim(.Stav)
                        xmlSubnode.Attributes.Append(xmlAttribute)

                        xmlAttribute = writer.CreateAttribute("Discount")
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
                    End With
                    oItem = Nothing
                Next
            End With
            Return writer
        Catch exptn As Exception
            ' An empty document carries no error details; a caller can test DocumentElement for
            ' Nothing to detect a failed export.
            Return New System.Xml.XmlDocument
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Populate object information from XML DOM tree (System.XML.XmlDocument)
    ''' </summary>
    Public Function LoadFromXML(ByVal Doc As System.Xml.XmlDocument) As Order
        Return Nothing
    End Function

#End Region

End Class
End Namespace
