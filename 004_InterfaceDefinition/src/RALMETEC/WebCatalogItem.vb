' Wraps one catalog hit that can come from several sources. It combines a TecDoc item, a system
' catalog item and a cross item, plus optional detail, technical information and a parent link.
' The source type set at construction decides which of those parts Number, Brand and Name read.
' For some sources, a PriorizedInformationSources argument chooses between the system catalog
' value and the TecDoc value. Parts that a constructor does not receive keep default-constructed
' objects, so the readers can reach their members unless a caller passes or sets Nothing.
#Region " Imports "

Imports Microsoft.VisualBasic

#End Region

Namespace RALMETEC

    <Serializable()> Public Class WebCatalogItem

        Enum WebCatalogItemSourceType
            _NA = -1
            TecDoc = 1
            System = 2
            SystemCross = 3
            ACI = 4
            Polcar = 5
        End Enum

#Region " Private "

        ''' <summary>
        ''' _NA marks an item whose source is unknown. Number and Name then fall to their Case Else
        ''' branches, and Brand returns an empty string.
        ''' </summary>
        Private iItemSourceType As WebCatalogItemSourceType = WebCatalogItemSourceType._NA
        ''' <summary>
        ''' These initialisers give every constructor default-constructed parts. A constructor that
        ''' takes only a catalog item therefore still leaves TecDocItem and CrossItem non-null,
        ''' unless Nothing is passed in.
        ''' </summary>
        Private iTecDocItem As New TecDocItem
        Private iCatalogItem As New CatalogItem
        Private iCatalogItemDetail As New CatalogItemDetail
        Private iWebCatalogDetail As New WebCatalogItemDetail
        Private iCrossItem As New CrossItem
        Private iParentItem As WebCatalogItem = Nothing
        Private iTailGorupsCount As Integer = 0
        ''' <summary>
        ''' Detailni and the end-customer price view are the defaults until a caller sets
        ''' ViewTypeItem or ViewTypePrice.
        ''' </summary>
        Private iViewTypeItem As Enums.ItemViewTypes = Enums.ItemViewTypes.Detailni
        Private iViewTypePrice As Enums.PriceViewTypes = Enums.PriceViewTypes.View_End_Customer


#End Region

        ''' <summary>
        ''' Builds a composite key from three parts: ArticleID 100, IDSkupina 5 and IDOem 7 give
        ''' "ID_100_5_7". A part that was never supplied contributes whatever its
        ''' default-constructed object reports.
        ''' </summary>
        Public ReadOnly Property ID() As String
            Get
                Return "ID_" & iTecDocItem.ArticleID & "_" & Me.CatalogItem.IDSkupina & "_" & Me.CrossItem.IDOem
            End Get
        End Property

        ''' <summary>
        ''' This is the only constructor that takes a TecDoc item. The other overloads keep the
        ''' default-constructed one.
        ''' </summary>
        Public Sub New(ByVal iTecDoc As TecDocItem, ByVal iCatalog As CatalogItem, ByVal ItemType As WebCatalogItemSourceType)
            iTecDocItem = iTecDoc
            iCatalogItem = iCatalog
            iCatalogItemDetail = New CatalogItemDetail
            iItemSourceType = ItemType
        End Sub

        ''' <summary>
        ''' The source type stays _NA, so Number returns the catalog KodSkupiny and Brand returns an
        ''' empty string.
        ''' </summary>
        Public Sub New(ByVal iCatalog As CatalogItem)
            iCatalogItem = iCatalog
            iItemSourceType = WebCatalogItemSourceType._NA
        End Sub

        Public Sub New(ByVal iCatalog As CatalogItem, ByVal ItemType As WebCatalogItemSourceType)
            iCatalogItem = iCatalog
            iItemSourceType = ItemType
        End Sub

        ''' <summary>
        ''' With ItemType SystemCross, Number and Brand prefer this cross item whenever it is Valid.
        ''' </summary>
        Public Sub New(ByVal iCatalog As CatalogItem, ByVal iCross As CrossItem, ByVal ItemType As WebCatalogItemSourceType)
            iCatalogItem = iCatalog
            iCrossItem = iCross
            iItemSourceType = ItemType
        End Sub

        Public Property ItemSourceType() As WebCatalogItemSourceType
            Get
                Return iItemSourceType
            End Get
            Set(ByVal value As WebCatalogItemSourceType)
                iItemSourceType = value
            End Set
        End Property

        Public ReadOnly Property TecDocItem() As TecDocItem
            Get
                Return iTecDocItem
            End Get
        End Property

        Public ReadOnly Property CatalogItem() As CatalogItem
            Get
                Return iCatalogItem
            End Get
        End Property

        Public Property CrossItem() As CrossItem
            Get
                Return iCrossItem
            End Get
            Set(ByVal value As CrossItem)
                iCrossItem = value
            End Set
        End Property

        Public Property CatalogItemDetail() As CatalogItemDetail
            Get
                Return iCatalogItemDetail
            End Get
            Set(ByVal value As CatalogItemDetail)
                iCatalogItemDetail = value
            End Set
        End Property

        Public Property TechnicalInformations() As WebCatalogItemDetail
            Get
                Return iWebCatalogDetail
            End Get
            Set(ByVal value As WebCatalogItemDetail)
                iWebCatalogDetail = value
            End Set
        End Property


        ''' <summary>
        ''' Nothing by default. It is filled only through this setter, since no constructor sets it.
        ''' </summary>
        Public Property ParentItem() As WebCatalogItem
            Get
                Return iParentItem
            End Get
            Set(ByVal value As WebCatalogItem)
                iParentItem = value
            End Set
        End Property


        ''' <summary>
        ''' Picks the part number by source. TecDoc returns the catalog KodSkupiny only when Type is
        ''' SystemIfExistElseTecDoc and the catalog item is Valid, and otherwise the TecDoc
        ''' ArticleNo. Polcar prefers a Valid catalog item regardless of Type. SystemCross prefers
        ''' the KodOem of a Valid cross item. System and _NA return KodSkupiny. Because this
        ''' property is the Default, item(Type) makes the same call.
        ''' </summary>
        Default Public ReadOnly Property Number(ByVal Type As InterfaceDefinition.Enums.PriorizedInformationSources) As String
            Get
                Select Case iItemSourceType
                    Case WebCatalogItemSourceType.TecDoc
                        If Type = Enums.PriorizedInformationSources.SystemIfExistElseTecDoc Then
                            If iCatalogItem.Valid = True Then
                                Return Trim(iCatalogItem.KodSkupiny)
                            Else
                                Return Trim(Me.TecDocItem.ArticleNo)
                            End If
                        Else
                            Return Trim(Me.TecDocItem.ArticleNo)
                        End If
                    ' This branch returns ArticleNo without trimming, so any surrounding spaces
                    ' reach the caller.
                    Case WebCatalogItemSourceType.ACI
                        Return Me.TecDocItem.ArticleNo
                    Case WebCatalogItemSourceType.Polcar
                        If iCatalogItem.Valid = True Then
                            Return Trim(iCatalogItem.KodSkupiny)
                        Else
                            Return Trim(Me.TecDocItem.ArticleNo)
                        End If
                    Case WebCatalogItemSourceType.SystemCross
                        If Me.CrossItem.Valid = True Then
                            Return Trim(Me.CrossItem.KodOem)
                        Else
                            Return Trim(Me.CatalogItem.KodSkupiny)
                        End If
                    Case Else
                        Return Trim(iCatalogItem.KodSkupiny)
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Follows the same source rules as Number. For TecDoc and Polcar, however, the catalog
        ''' Znacka is used only when it is also non-empty: a Valid catalog item with Znacka "" falls
        ''' back to the TecDoc BrandName. Type only matters for TecDoc.
        ''' </summary>
        Public ReadOnly Property Brand(ByVal Type As InterfaceDefinition.Enums.PriorizedInformationSources) As String
            Get
                Select Case iItemSourceType
                    Case WebCatalogItemSourceType.TecDoc
                        If Type = Enums.PriorizedInformationSources.SystemIfExistElseTecDoc Then
                            ' And evaluates both sides, so Znacka must not be Nothing even when
                            ' the catalog item is not Valid.
                            If Me.CatalogItem.Valid = True And Me.CatalogItem.Znacka.Length > 0 Then
                                Return Trim(Me.CatalogItem.Znacka)
                            Else
                                Return Trim(Me.TecDocItem.BrandName)
                            End If
                        Else
                            Return Trim(Me.TecDocItem.BrandName)
                        End If
                    Case WebCatalogItemSourceType.ACI
                        Return Trim(Me.TecDocItem.BrandName)
                    Case WebCatalogItemSourceType.Polcar
                        If Me.CatalogItem.Valid = True And Me.CatalogItem.Znacka.Length > 0 Then
                            Return Trim(Me.CatalogItem.Znacka)
                        Else
                            Return Trim(Me.TecDocItem.BrandName)
                        End If
                    Case WebCatalogItemSourceType.SystemCross
                        If Me.CrossItem.Valid = True Then
                            Return Trim(iCrossItem.Znacka)
                        Else
                            Return Trim(Me.CatalogItem.Znacka)
                        End If
                    Case WebCatalogItemSourceType.System
                        Return Trim(Me.CatalogItem.Znacka)
                    ' _NA falls into this branch and yields an empty brand.
                    Case Else
                        Return ""
                End Select
            End Get
        End Property

        ''' <summary>
        ''' For TecDoc, the catalog Nazev is chosen only when the TecDoc and catalog items are both
        ''' Valid, Type is SystemIfExistElseTecDoc and Nazev is non-empty; otherwise a Valid TecDoc
        ''' item gives its ArticleName. SystemCross reverses the preference used by Number and
        ''' Brand, taking a Valid catalog item's Nazev before the cross item's.
        ''' </summary>
        Public ReadOnly Property Name(ByVal Type As InterfaceDefinition.Enums.PriorizedInformationSources) As String
            Get
                Select Case iItemSourceType
                    Case WebCatalogItemSourceType.TecDoc
                        If Me.TecDocItem.Valid = True Then
                            If Me.CatalogItem.Valid = True Then
                                If Type = Enums.PriorizedInformationSources.SystemIfExistElseTecDoc Then
                                    If iCatalogItem.Nazev.Length > 0 Then
                                        Return Trim(Me.CatalogItem.Nazev)
                                    Else
                                        Return Trim(Me.TecDocItem.ArticleName)
                                    End If
                                Else
                                    Return Trim(Me.TecDocItem.ArticleName)
                                End If
                            Else
                                Return Trim(Me.TecDocItem.ArticleName)
                            End If
                        Else
                            ' When the TecDoc item is not Valid, Type and the catalog Valid flag
                            ' are ignored: a non-empty Nazev is returned trimmed, and otherwise an
                            ' empty string.
                            If iCatalogItem.Nazev.Length > 0 Then
                                Return Trim(Me.CatalogItem.Nazev)
                            Else
                                Return ""
                            End If
                        End If
                    Case WebCatalogItemSourceType.ACI
                        Return Me.TecDocItem.ArticleName
                    ' ACI and Polcar return names without trimming. Polcar takes the catalog Nazev
                    ' whenever the catalog item is Valid, even if that Nazev is empty.
                    Case WebCatalogItemSourceType.Polcar
                        If iCatalogItem.Valid = True Then
                            Return Me.CatalogItem.Nazev
                        Else
                            Return Me.TecDocItem.ArticleName
                        End If
                    Case WebCatalogItemSourceType.SystemCross
                        If Me.CatalogItem.Valid = True Then
                            Return Trim(Me.CatalogItem.Nazev)
                        Else
                            Return Trim(Me.CrossItem.Nazev)
                        End If
                    Case WebCatalogItemSourceType.System
                        Return Trim(Me.CatalogItem.Nazev)

                    ' _NA lands in this branch and returns the catalog Nazev without trimming.
                    Case Else
                        Return Me.CatalogItem.Nazev

                End Select
            End Get
        End Property

        Public Property TailGorupsCount() As Integer
            Get
                Return iTailGorupsCount
            End Get
            Set(ByVal value As Integer)
                iTailGorupsCount = value
            End Set
        End Property


        Public Property ViewTypeItem() As Enums.ItemViewTypes
            Get
                Return iViewTypeItem
            End Get
            Set(ByVal value As Enums.ItemViewTypes)
                iViewTypeItem = value
            End Set
        End Property

        Public Property ViewTypePrice() As Enums.PriceViewTypes
            Get
                Return iViewTypePrice
            End Get
            Set(ByVal value As Enums.PriceViewTypes)
                iViewTypePrice = value
            End Set
        End Property

    End Class

#Region " Finalni cena a dostupnost "


#End Region


End Namespace
