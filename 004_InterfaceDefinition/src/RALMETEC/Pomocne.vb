' Holds serializable data-carrier classes for catalog results. These include technical parameters,
' per-group and per-product detail lists with stock filtering, image lists, tail groups, search
' history with a composite string key, analytics order records, and plate lists with text
' filtering. Most list classes wrap a VB Collection, so positional access is 1-based and a string
' key rejects duplicates by skipping the later Add. Several types encode identifiers into
' underscore-separated keys that other members split back apart by position.
' SearchHistoryItem.HistoryKey writes such a key and SearchHistoryItemDescriptor reads its parts
' by index.
Imports System
Namespace RALMETEC

#Region "    ##### Web Catalog Item Detail "
    ''' <summary>
    ''' Holds an ordered list of technical parameters plus image document IDs and two feature flags
    ''' for one catalog item. The ID fields start at -1 and stay there until a caller sets them.
    ''' </summary>
    <Serializable()> _
    Public Class WebCatalogItemDetail
        ''' <summary>
        ''' Unkeyed Collection, so Add never rejects a parameter: adding the same name twice stores
        ''' two entries.
        ''' </summary>
        Private iParams As Collection
        Private iAdditionalInfo As String = ""
        Private iTecDocImageDocumentID As Integer = -1
        Private iCatalogImageDocumentID As Integer = -1
        Private iTecDocHasPartList As Boolean = False
        Private iTecDocHasCsGraphics As Boolean = False

        Sub New()
            iParams = New Collection
        End Sub
        ''' <summary>
        ''' Wraps the four values in a new parameter object and appends it, so the list order
        ''' matches the call order.
        ''' </summary>
        Public Sub Add(ByVal Name As String, ByVal Value As String, ByVal Unit As String, ByVal SourceType As WebCatalogItem.WebCatalogItemSourceType)
            Dim oParam As New WebCatalogItemTechnicalParameter(Name, Value, Unit, SourceType)
            iParams.Add(oParam)
        End Sub
        ReadOnly Property Count() As Integer
            Get
                Return iParams.Count
            End Get
        End Property
        ''' <summary>
        ''' Index is a 1-based position into the Collection; 1 returns the first parameter added.
        ''' </summary>
        Default ReadOnly Property Item(ByVal Index As Integer) As WebCatalogItemTechnicalParameter
            Get
                Return CType(iParams.Item(Index), WebCatalogItemTechnicalParameter)
            End Get
        End Property
        ''' <summary>
        ''' Removes only the parameters; AdditionalInfo, the image IDs and the flags keep their
        ''' values.
        ''' </summary>
        Public Sub Clear()
            iParams.Clear()
        End Sub

        Property AdditionalInfo() As String
            Get
                Return iAdditionalInfo
            End Get
            Set(ByVal Value As String)
                iAdditionalInfo = Value
            End Set
        End Property

        Property TecDocImageDocumentID() As Integer
            Get
                Return iTecDocImageDocumentID
            End Get
            Set(ByVal Value As Integer)
                iTecDocImageDocumentID = Value
            End Set
        End Property

        Property CatalogImageDocumentID() As Integer
            Get
                Return iCatalogImageDocumentID
            End Get
            Set(ByVal Value As Integer)
                iCatalogImageDocumentID = Value
            End Set
        End Property

        Property TecDocHasPartList() As Boolean
            Get
                Return iTecDocHasPartList
            End Get
            Set(ByVal Value As Boolean)
                iTecDocHasPartList = Value
            End Set
        End Property

        Property TecDocHasCsGraphics() As Boolean
            Get
                Return iTecDocHasCsGraphics
            End Get
            Set(ByVal Value As Boolean)
                iTecDocHasCsGraphics = Value
            End Set
        End Property

        ''' <summary>
        ''' One name/value/unit row tagged with where it came from; all strings default to empty and
        ''' the source type to _NA.
        ''' </summary>
        <Serializable()> _
        Public Class WebCatalogItemTechnicalParameter
            Private iName As String = ""
            Private iValue As String = ""
            Private iUnit As String = ""
            Private iSourceType As WebCatalogItem.WebCatalogItemSourceType = InterfaceDefinition.RALMETEC.WebCatalogItem.WebCatalogItemSourceType._NA

            Sub New(ByVal Name As String, ByVal Value As String, ByVal Unit As String, ByVal SourceType As WebCatalogItem.WebCatalogItemSourceType)
                iName = Name
                iValue = Value
                iUnit = Unit
                iSourceType = SourceType
            End Sub
            Property Name() As String
                Get
                    Return iName
                End Get
                Set(ByVal Value As String)
                    iName = Value
                End Set
            End Property
            Property Value() As String
                Get
                    Return iValue
                End Get
                Set(ByVal Value As String)
                    iValue = Value
                End Set
            End Property
            Property Unit() As String
                Get
                    Return iUnit
                End Get
                Set(ByVal Value As String)
                    iUnit = Value
                End Set
            End Property
            Property SourceType() As WebCatalogItem.WebCatalogItemSourceType
                Get
                    Return iSourceType
                End Get
                Set(ByVal Value As WebCatalogItem.WebCatalogItemSourceType)
                    iSourceType = Value
                End Set
            End Property
        End Class
    End Class
#End Region

#Region "    ##### Priorized Subcats Result"
    ''' <summary>
    ''' Keeps at most one CatalogItemDetail per IDSkupina, keyed by the group ID as a string.
    ''' </summary>
    <Serializable()> _
      Public Class CatalogItemDetailResult_Priorized
        Private iList As Collection
        Sub New()
            iList = New Collection
        End Sub

        Public Sub Add(ByVal Item As CatalogItemDetail)
            ' The first item added for a group wins; later items with the same IDSkupina are
            ' silently ignored. For example, IDSkupina 12 gives key "12_KEY".
            If Not iList.Contains(Item.IDSkupina.ToString() & "_KEY") Then
                iList.Add(Item, Item.IDSkupina.ToString() & "_KEY")
            End If
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        ''' <summary>
        ''' Positional, 1-based access in insertion order; this is not a lookup by group ID.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal Index As Integer) As CatalogItemDetail
            Get
                Return CType(iList.Item(Index), CatalogItemDetail)
            End Get
        End Property
        ''' <summary>
        ''' On a miss this returns a fresh CatalogItemDetail instead of Nothing, so callers can read
        ''' it without a null check but must tell it apart from a real hit themselves.
        ''' </summary>
        Public ReadOnly Property ItemByIDSkupina(ByVal IDSkupina As Integer) As CatalogItemDetail
            Get
                If iList.Contains(IDSkupina.ToString() & "_KEY") Then
                    Return CType(iList.Item(IDSkupina.ToString() & "_KEY"), CatalogItemDetail)
                Else
                    Return New CatalogItemDetail
                End If
            End Get
        End Property

    End Class
#End Region

#Region "    ##### SubCategory Item Detail (Full List Includes Pcos)"
    ''' <summary>
    ''' Keeps CatalogItemDetail entries unique per group and product pair, so the same product may
    ''' appear once under each group.
    ''' </summary>
    <Serializable()> _
    Public Class CatalogItemDetailResult_FullList
        Private iList As Collection
        Sub New()
            iList = New Collection
        End Sub

        Public Sub Add(ByVal Item As CatalogItemDetail)
            ' Composite key, for example IDSkupina 12 and IDProdukt 345 give "12_KEY_345"; a
            ' repeated pair is skipped and the first item stays.
            If Not iList.Contains(Item.IDSkupina.ToString() & "_KEY_" & Item.IDProdukt.ToString()) Then
                iList.Add(Item, Item.IDSkupina.ToString() & "_KEY_" & Item.IDProdukt.ToString())
            End If
        End Sub
        ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        ''' <summary>
        ''' 1-based position in insertion order.
        ''' </summary>
        ReadOnly Property Item(ByVal Index As Integer) As CatalogItemDetail
            Get
                Return CType(iList.Item(Index), CatalogItemDetail)
            End Get
        End Property
        ''' <summary>
        ''' Unlike ItemByIDSkupina in the priorized list, a miss here returns Nothing, so callers
        ''' must check before use.
        ''' </summary>
        Public ReadOnly Property ItemByID( _
                   ByVal IDSkupina As Integer, _
                   ByVal IDProdukt As Integer _
                         ) As CatalogItemDetail
            Get
                If iList.Contains(IDSkupina.ToString() & "_KEY_" & IDProdukt.ToString()) Then
                    Return CType(iList.Item(IDSkupina.ToString() & "_KEY_" & IDProdukt.ToString()), CatalogItemDetail)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Builds a new list holding only the items of one group, keeping their original order.
        ''' Items whose SkrytPokudNeniSkladem flag is set must also show stock above zero in at
        ''' least one of the five stock fields.
        ''' </summary>
        Public ReadOnly Property SubList(ByVal IDSkupina As Integer) As CatalogItemDetailResult_FullList
            Get
                Dim i As Integer
                Dim oResult As New CatalogItemDetailResult_FullList
                Dim oItem As CatalogItemDetail
                ' Collection positions run from 1 to Count, hence the loop bounds.
                For i = 1 To iList.Count
                    oItem = CType(iList.Item(i), CatalogItemDetail)
                    ' Items without the flag pass on the group test alone, whatever their stock.
                    If Not oItem.SkrytPokudNeniSkladem Then
                        'pokud není skladem tak se nezobrazi v seznamu
                        If oItem.IDSkupina = IDSkupina Then
                            oResult.Add(oItem)
                        End If
                    Else
                        ' Any one of the five stock fields above zero counts as in stock. For
                        ' example, main 0, supplier 3 and the rest 0 gives True.
                        Dim jeSkladem As Boolean = (oItem.StavySkladu.Sklad_Hlavni_Dispozice > 0 Or _
                                                    oItem.StavySkladu.Sklad_Dodavatel_Dispozice > 0 Or _
                                                    oItem.StavySkladu.Sklad_1_Dispozice > 0 Or _
                                                    oItem.StavySkladu.Sklad_2_Dispozice > 0 Or _
                                                    oItem.StavySkladu.Sklad_3_Dispozice > 0 _
                                                    )
                        ' Both conditions are needed, so a flagged item in the right group with
                        ' all five fields at zero or below is left out.
                        If (jeSkladem AndAlso oItem.IDSkupina = IDSkupina) Then
                            oResult.Add(oItem)
                        End If
                    End If
                Next
                Return oResult
            End Get
        End Property

        ''' <summary>
        ''' Default property: reports whether any item in the whole list (all groups) has stock,
        ''' stopping at the first match. When the loop finds nothing, the getter ends without a
        ''' Return and so yields False, the Boolean default; an empty list also gives False.
        ''' </summary>
        Default ReadOnly Property OnStock(ByVal UseSupplierStockState As Boolean) As Boolean
            Get
                Dim i As Integer
                Dim oItem As CatalogItemDetail
                Dim oItemSupplier As CatalogItemDetail
                For i = 1 To iList.Count
                    ' The True branch also counts supplier stock; the False branch looks only at
                    ' warehouses 1 to 3 and the main one. So an item with only supplier stock 5
                    ' returns True when UseSupplierStockState is True and is skipped otherwise.
                    If UseSupplierStockState Then
                        oItemSupplier = CType(iList.Item(i), CatalogItemDetail)
                        If oItemSupplier.StavySkladu.Sklad_1_Dispozice > 0 Or _
                        oItemSupplier.StavySkladu.Sklad_2_Dispozice > 0 Or _
                        oItemSupplier.StavySkladu.Sklad_3_Dispozice > 0 Or _
                        oItemSupplier.StavySkladu.Sklad_Hlavni_Dispozice > 0 Or _
                        oItemSupplier.StavySkladu.Sklad_Dodavatel_Dispozice > 0 Then
                            ' Short-circuits on the first item in stock; the remaining items are
                            ' not examined.
                            Return True
                        Else
                            Continue For
                        End If
                    Else
                        oItem = CType(iList.Item(i), CatalogItemDetail)
                        If oItem.StavySkladu.Sklad_1_Dispozice > 0 Or _
                        oItem.StavySkladu.Sklad_2_Dispozice > 0 Or _
                        oItem.StavySkladu.Sklad_3_Dispozice > 0 Or _
                        oItem.StavySkladu.Sklad_Hlavni_Dispozice > 0 Then
                            Return True
                        Else
                            Continue For
                        End If
                    End If
                Next
            End Get
        End Property
    End Class
#End Region

#Region "    ##### Full Product list Item"
    ''' <summary>
    ''' Flat, mostly read-only record of one product in a group. All values come from the
    ''' constructor except the price, which is settable through Cena.
    ''' </summary>
    <Serializable()> _
    Public Class FullListProduct
        Private iIDSkupina As Integer = -1
        Private iZnacka As String = ""
        Private iDPHSazba As Double = 0.0
        Private iKodSkupiny As String = ""
        Private iKodProduktu As String = ""
        Private iZkratkaDodavatele As String = ""
        Private iSkrytPokudNeniSkladem As Boolean = False
        ''' <summary>
        ''' These three fields are Public, so unlike the others they can be changed directly even
        ''' though their properties are read-only.
        ''' </summary>
        Public iIDProdukt As Integer = -1
        Public iIDDodavatel As Integer = -1
        Public iStavSkladu As CatalogItemStockStates
        ''' <summary>
        ''' Each instance starts with its own price object built with -1, so Cena is never Nothing
        ''' unless a caller assigns Nothing.
        ''' </summary>
        Private iCena As New CatalogItemPrice(-1)
        ReadOnly Property IDSkupina() As Integer
            Get
                Return iIDSkupina
            End Get
        End Property

        ''' <summary>
        ''' Copies every argument into its field; nothing is validated, and the price is not a
        ''' parameter and must be set through Cena afterwards.
        ''' </summary>
        Public Sub New(ByVal IDSkupina As Integer, ByVal IDProdukt As Integer, ByVal IDDodavatel As Integer, ByVal StavSkladu As CatalogItemStockStates, ByVal ZkratkaDodavatele As String, ByVal SkrytPokudNeniSkladem As Boolean, ByVal DPHSazba As Double, ByVal KodSkupiny As String, ByVal KodProduktu As String, ByVal Znacka As String)
            iIDSkupina = IDSkupina
            iIDProdukt = IDProdukt
            iIDDodavatel = IDDodavatel
            iStavSkladu = StavSkladu
            iDPHSazba = DPHSazba
            iKodSkupiny = KodSkupiny
            iKodProduktu = KodProduktu
            iZkratkaDodavatele = ZkratkaDodavatele
            iSkrytPokudNeniSkladem = SkrytPokudNeniSkladem
            iZnacka = Znacka
        End Sub

        ReadOnly Property Znacka() As String
            Get
                Return iZnacka
            End Get
        End Property

        ReadOnly Property DPHSazba() As Double
            Get
                Return iDPHSazba
            End Get
        End Property

        ReadOnly Property KodSkupiny() As String
            Get
                Return iKodSkupiny
            End Get
        End Property

        ReadOnly Property KodProduktu() As String
            Get
                Return iKodProduktu
            End Get
        End Property

        ReadOnly Property ZkratkaDodavatele() As String
            Get
                Return iZkratkaDodavatele
            End Get
        End Property

        ReadOnly Property SkrytPokudNeniSkladem() As Boolean
            Get
                Return iSkrytPokudNeniSkladem
            End Get
        End Property

        ReadOnly Property IDProdukt() As Integer
            Get
                Return iIDProdukt
            End Get
        End Property
        ReadOnly Property IDDodavatel() As Integer
            Get
                Return iIDDodavatel
            End Get
        End Property
        ReadOnly Property StavSkladu() As CatalogItemStockStates
            Get
                Return iStavSkladu
            End Get
        End Property

        Public Property Cena() As CatalogItemPrice
            Get
                Return iCena
            End Get
            Set(ByVal value As CatalogItemPrice)
                iCena = value
            End Set
        End Property
    End Class
#End Region

#Region "    ##### Images "

    ''' <summary>
    ''' Ordered set of image IDs belonging to one group, with duplicates skipped.
    ''' </summary>
    <Serializable()> _
    Public Class CatalogItemImageList
        Dim iIDSkupina As Integer = -1
        ''' <summary>
        ''' Keys are the IDs converted to strings, which is what makes Contains detect repeats.
        ''' </summary>
        Dim iList As Collection

        Sub New(ByVal IDSkupina As Integer)
            iIDSkupina = IDSkupina
            iList = New Collection
        End Sub

        ''' <summary>
        ''' Adding the same ID twice keeps a single entry at its first position.
        ''' </summary>
        Public Sub Add(ByVal ID As Integer)
            If Not iList.Contains(ID) Then
                iList.Add(ID, ID)
            End If
        End Sub

        ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        ''' <summary>
        ''' Index is a 1-based position, not an image ID: Item(1) is the first ID added, whatever
        ''' its value.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Integer
            Get
                Return CType(iList.Item(Index), Integer)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Describes one image file by ID, with absolute and relative paths, display name, position,
    ''' pixel size and an error text.
    ''' </summary>
    <Serializable()> _
    Public Class CatalogItemImage
        Dim iID As Integer = -1
        Dim iAbsPath As String = ""
        Dim iRelPath As String = ""
        Dim iName As String = ""
        Dim iIndex As Integer = 0
        Dim iWidth As Integer = 0
        Dim iHeight As Integer = 0
        Dim iErrText As String = ""

        Sub New(ByVal ID As Integer)
            iID = ID
        End Sub

        ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get
        End Property

        Property AbsPath() As String
            Get
                Return iAbsPath
            End Get
            Set(ByVal value As String)
                iAbsPath = value
            End Set
        End Property
        Property RelPath() As String
            Get
                Return iRelPath
            End Get
            Set(ByVal value As String)
                iRelPath = value
            End Set
        End Property

        Property Name() As String
            Get
                Return iName
            End Get
            Set(ByVal value As String)
                iName = value
            End Set
        End Property

        Property Index() As Integer
            Get
                Return iIndex
            End Get
            Set(ByVal value As Integer)
                iIndex = value
            End Set
        End Property

        Property Width() As Integer
            Get
                Return iWidth
            End Get
            Set(ByVal value As Integer)
                iWidth = value
            End Set
        End Property

        Property Height() As Integer
            Get
                Return iHeight
            End Get
            Set(ByVal value As Integer)
                iHeight = value
            End Set
        End Property

        Property ErrText() As String
            Get
                Return iErrText
            End Get
            Set(ByVal value As String)
                iErrText = value
            End Set
        End Property

        ''' <summary>
        ''' True only when both paths are non-empty; Width, Height, Name and ErrText play no part.
        ''' Because And does not short-circuit, both lengths are always read.
        ''' </summary>
        ReadOnly Property Valid() As Boolean
            Get
                If iRelPath.Length > 0 And Me.AbsPath.Length > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
    End Class

#End Region

#Region "    ##### Tail Group Result"

    ''' <summary>
    ''' Collection of tail groups that can be keyed two ways, by numeric ID through Add or by name
    ''' through Add2.
    ''' </summary>
    <Serializable()> _
    Public Class CatalogItemTailGroupsResult
        Private iList As Collection
        Sub New()
            iList = New Collection
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>
        ''' 1-based position in insertion order; there is no lookup by key.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As CatalogItemTailGroup
            Get
                Return CType(iList.Item(Index), CatalogItemTailGroup)
            End Get
        End Property

        ''' <summary>
        ''' Key is IDNazev converted to a string; a second group with the same IDNazev is ignored.
        ''' </summary>
        Public Sub Add(ByVal Item As CatalogItemTailGroup)
            If Not iList.Contains(Item.IDNazev) Then
                iList.Add(Item, Item.IDNazev)
            End If
        End Sub
        ''' <summary>
        ''' Keys by the display name instead, so two groups with equal names collapse into one. Both
        ''' Add methods share one key space: a group added by Add2 with the name "15" blocks a later
        ''' Add of a group whose IDNazev is 15, and the reverse also holds.
        ''' </summary>
        Public Sub Add2(ByVal Item As CatalogItemTailGroup)
            If Not iList.Contains(Item.Nazev) Then
                iList.Add(Item, Item.Nazev)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Immutable description of one tail group: ID, name, owning group, OEM ID and how many tails
    ''' it holds, all fixed at construction.
    ''' </summary>
    <Serializable()> _
    Public Class CatalogItemTailGroup
        Private iIDNazev As Integer = -1
        Private iIDSkupina As Integer = -1
        Private iIDOem As Integer = -1
        Private iNazev As String = ""
        Private iTailsCount As Integer = 0

        Sub New(ByVal IDNazev As Integer, ByVal Nazev As String, ByVal IDSkupina As Integer, ByVal IDOem As Integer, ByVal TailsCount As Integer)
            iIDSkupina = IDSkupina
            iIDOem = IDOem
            iIDNazev = IDNazev
            iNazev = Nazev
            iTailsCount = TailsCount
        End Sub

        ReadOnly Property Nazev() As String
            Get
                Return iNazev
            End Get
        End Property

        ReadOnly Property IDOem() As Integer
            Get
                Return iIDOem
            End Get
        End Property

        ReadOnly Property IDSkupina() As Integer
            Get
                Return iIDSkupina
            End Get
        End Property

        ReadOnly Property IDNazev() As Integer
            Get
                Return iIDNazev
            End Get
        End Property

        ReadOnly Property TailsCount() As Integer
            Get
                Return iTailsCount
            End Get
        End Property

    End Class

#End Region

#Region "    ##### Search History"

    ''' <summary>
    ''' Search history entries unique by ID, in insertion order.
    ''' </summary>
    <Serializable()> _
    Public Class SearchHistory
        Dim iList As Collection
        Sub New()
            iList = New Collection
        End Sub

        ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>
        ''' Keyed by Item.ID as a string. Items built with the constructor that takes no ID all have
        ''' ID -1, so only the first of them is kept.
        ''' </summary>
        Public Sub Add(ByVal Item As SearchHistoryItem)
            If Not iList.Contains(Item.ID) Then
                iList.Add(Item, Item.ID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As SearchHistoryItem
            Get
                Return CType(iList.Item(Index), SearchHistoryItem)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One past search, either by vehicle type, manufacturer, model and engine or by part numbers,
    ''' with an optional plate ID. HistoryKey flattens these values into a single comparable key.
    ''' </summary>
    <Serializable()> _
    Public Class SearchHistoryItem
        Private iID As Integer = -1
        Private iIDSPZ As Integer = -1
        Private iType As SearchHistoryType = SearchHistoryType._NA
        Private iCarTypeID As Integer = -1
        Private iCarManuID As Integer = -1
        Private iCarModelID As Integer = -1
        Private iCarEngineID As Integer = -1
        Private iTecDocNumber As String = ""
        Private iSystemNumber As String = ""
        Private iDescription As String = ""
        ''' <summary>
        ''' Assigning Nothing gives DateTime's default value.
        ''' </summary>
        Private iDatum As DateTime = Nothing
        Private iValid As Boolean = False

        ''' <summary>
        ''' Leaves every field at its default, including Valid = False; the plate list item uses
        ''' this as its placeholder history.
        ''' </summary>
        Sub New()

        End Sub
        Sub New(ByVal ID As Integer, ByVal Description As String, ByVal Type As SearchHistoryType, ByVal CarTypeID As Integer, ByVal CarManuID As Integer _
                         , ByVal CarModelID As Integer, ByVal CarEngineID As Integer, ByVal TecDocNumber As String, ByVal SystemNumber As String, ByVal Datum As DateTime)
            iID = ID
            iDescription = Description
            iType = Type
            iCarTypeID = CarTypeID
            iCarManuID = CarManuID
            iCarModelID = CarModelID
            iCarEngineID = CarEngineID
            iTecDocNumber = TecDocNumber
            iSystemNumber = SystemNumber
            iDatum = Datum
            iValid = True
        End Sub

        ''' <summary>
        ''' Here ID and Datum read this object's own properties rather than parameters, so iID keeps
        ''' -1 and iDatum keeps its default until Datum is set. iIDSPZ is filled only by this
        ''' constructor.
        ''' </summary>
        Sub New(ByVal Description As String, ByVal Type As SearchHistoryType, ByVal CarTypeID As Integer, ByVal CarManuID As Integer _
                , ByVal CarModelID As Integer, ByVal CarEngineID As Integer, ByVal TecDocNumber As String, ByVal SystemNumber As String, ByVal IDSPZ As Integer)
            iID = ID
            iDescription = Description
            iType = Type
            iCarTypeID = CarTypeID
            iCarManuID = CarManuID
            iCarModelID = CarModelID
            iCarEngineID = CarEngineID
            iTecDocNumber = TecDocNumber
            iSystemNumber = SystemNumber
            iDatum = Datum
            iIDSPZ = IDSPZ
            iValid = True
        End Sub

        ReadOnly Property Valid() As Boolean
            Get
                Return iValid
            End Get
        End Property

        ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get
        End Property

        ReadOnly Property HistoryKey() As String
            Get

                ' Underscore-joined key with nine parts: index 0 "HKEY", 1 type, 2 car type, 3
                ' manufacturer, 4 model, 5 engine, 6 system number, 7 TecDoc number, 8 plate ID.
                ' SearchHistoryItemDescriptor relies on these positions. Spaces are removed from
                ' both numbers, but an underscore inside them would shift every later part. For
                ' example, type 2, IDs 10, 5, 7 and 3, system "AB 12", empty TecDoc and plate -1
                ' give "HKEY_2_10_5_7_3_AB12__-1".
                Return "HKEY_" & iType & "_" & iCarTypeID & "_" & iCarManuID & "_" & iCarModelID & "_" & iCarEngineID & "_" & Replace(iSystemNumber, " ", "") & "_" & Replace(iTecDocNumber, " ", "") & "_" & iIDSPZ
            End Get
        End Property

        ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property

        ReadOnly Property Type() As SearchHistoryType
            Get
                Return iType
            End Get
        End Property

        ReadOnly Property CarTypeID() As Integer
            Get
                Return iCarTypeID
            End Get
        End Property
        ReadOnly Property CarManuID() As Integer
            Get
                Return iCarManuID
            End Get
        End Property
        ReadOnly Property CarModelID() As Integer
            Get
                Return iCarModelID
            End Get
        End Property
        ReadOnly Property CarEngineID() As Integer
            Get
                Return iCarEngineID
            End Get
        End Property

        ReadOnly Property TecDocNumber() As String
            Get
                Return iTecDocNumber
            End Get
        End Property

        ReadOnly Property SystemNumber() As String
            Get
                Return iSystemNumber
            End Get
        End Property

        ReadOnly Property IDSpz() As Integer
            Get
                Return iIDSPZ
            End Get
        End Property

        Property Datum() As DateTime
            Get
                Return iDatum
            End Get
            Set(ByVal Value As DateTime)
                iDatum = Value
            End Set
        End Property

        ''' <summary>
        ''' Picks the display format by age: time only for today and yesterday, full date for
        ''' anything else.
        ''' </summary>
        ReadOnly Property FormattedDatum() As String
            Get
                ' Compares day, month and year separately against the current clock, which is the
                ' same test as comparing .Date.
                If (iDatum.Day = System.DateTime.Now.Day And iDatum.Month = System.DateTime.Now.Month And iDatum.Year = System.DateTime.Now.Year) Then
                    'z dneska -> zobraz cas
                    Return Format(iDatum, "HH:mm")
                Else
                    If (iDatum.Date = System.DateTime.Now.Date.AddDays(-1)) Then
                        'ze včerejška -> zobraz cas
                        Return Format(iDatum, "HH:mm")
                    Else
                        Return Format(iDatum, "dd.MM.yyyy")
                    End If
                End If
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Pairs a history key with a description and round-trips them through one string joined by
    ''' "_#H#I#_". When no key is given, it falls back to the NOGROUP marker.
    ''' </summary>
    <Serializable()> _
    Public Class SearchHistoryItemDescriptor
        Private iHistoryKey As String = "NOGROUP_KEY"
        Private iHistoryDesc As String = "NOGROUP_KEY_DESC"

        ''' <summary>
        ''' An empty argument keeps the matching default; a Nothing argument throws, because its
        ''' Length is read.
        ''' </summary>
        Public Sub New(ByVal HistoryKey As String, ByVal HistoryDesc As String)
            If HistoryKey.Length > 0 Then
                iHistoryKey = HistoryKey
            End If
            If HistoryDesc.Length > 0 Then
                iHistoryDesc = HistoryDesc
            End If
        End Sub

        ''' <summary>
        ''' Accepts only input that splits into exactly two parts; with no separator or with extra
        ''' separators, both defaults stay. Each part is trimmed of surrounding spaces.
        ''' </summary>
        Public Sub New(ByVal SerializedItem As String)
            Dim s As Array = Split(SerializedItem, "_#H#I#_")
            If s.Length = 2 Then
                iHistoryKey = Trim(s(0) & "")
                iHistoryDesc = Trim(s(1) & "")
            End If
        End Sub

        Public Property HistoryKey() As String
            Get
                Return iHistoryKey
            End Get
            Set(ByVal Value As String)
                iHistoryKey = Value
            End Set
        End Property

        Public Property HistoryDesc() As String
            Get
                Return iHistoryDesc
            End Get
            Set(ByVal value As String)
                iHistoryDesc = value
            End Set
        End Property

        ''' <summary>
        ''' Inverse of the string constructor. The round trip is exact only if neither value
        ''' contains the separator or leading or trailing spaces.
        ''' </summary>
        Public ReadOnly Property SerializedItem() As String
            Get
                Return iHistoryKey & "_#H#I#_" & iHistoryDesc
            End Get
        End Property
        ''' <summary>
        ''' Tests only for the default key text, so a descriptor whose key was explicitly set to
        ''' that same text also counts as ungrouped.
        ''' </summary>
        Public ReadOnly Property IsNoGroup() As Boolean
            Get
                If iHistoryKey = "NOGROUP_KEY" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Reads the parts at the positions HistoryKey writes them. Val turns a non-numeric part
        ''' into 0 and the Double result is converted to Integer. The length guards differ between
        ''' accessors: this one needs more than 4 parts even though it reads index 2.
        ''' </summary>
        Public ReadOnly Property CarTypeID() As Integer
            Get
                Dim s As Array = Split(iHistoryKey, "_")
                If s.Length > 4 Then
                    Return Val(s(2))
                Else
                    Return -1
                End If
            End Get
        End Property
        Public ReadOnly Property CarManuID() As Integer
            Get
                Dim s As Array = Split(iHistoryKey, "_")
                If s.Length > 3 Then
                    Return Val(s(3))
                Else
                    Return -1
                End If
            End Get
        End Property
        Public ReadOnly Property CarModelID() As Integer
            Get
                Dim s As Array = Split(iHistoryKey, "_")
                If s.Length > 4 Then
                    Return Val(s(4))
                Else
                    Return -1
                End If
            End Get
        End Property
        Public ReadOnly Property CarEngineID() As Integer
            Get
                Dim s As Array = Split(iHistoryKey, "_")
                If s.Length > 5 Then
                    Return Val(s(5))
                Else
                    Return -1
                End If
            End Get
        End Property
        ''' <summary>
        ''' Reads index 8, where HistoryKey puts the plate ID, but only checks for more than 4
        ''' parts. A key with 5 to 8 parts makes the index fail, and the Catch turns that into -1,
        ''' as does any other error.
        ''' </summary>
        Public Property SPZId() As Integer
            Get
                Try
                    Dim s As Array = Split(iHistoryKey, "_")
                    If s.Length > 4 Then
                        Return Val(s(8))
                    Else
                        Return -1
                    End If
                Catch
                    Return -1
                End Try
            End Get
            Set(ByVal value As Integer)
                ' With more than 8 parts, the key is rebuilt from parts 0 to 7, each followed by
                ' "_", then the new value, and anything after index 8 is dropped. For example,
                ' "HKEY_2_10_5_7_3_AB12__-1" set to 42 becomes "HKEY_2_10_5_7_3_AB12__42".
                Dim s As Array = Split(iHistoryKey, "_")
                If s.Length > 8 Then
                    ' Goes through the HistoryKey property, so the rebuild writes iHistoryKey on
                    ' every append.
                    HistoryKey = ""
                    For i = 0 To s.Length - 1
                        If i <> 8 Then
                            HistoryKey &= s(i) & "_"
                        Else
                            HistoryKey &= value
                            Exit For
                        End If

                    Next

                Else
                    ' Shorter keys get the value appended with no separator, so "NOGROUP_KEY" set
                    ' to 5 becomes "NOGROUP_KEY5", which IsNoGroup then no longer recognises.
                    HistoryKey &= value
                End If
            End Set
        End Property

    End Class

#End Region

#Region " ##### Google Analytics"
    ''' <summary>
    ''' Order total record for analytics: an order ID and its total amount, both settable.
    ''' </summary>
    <Serializable()> _
    Public Class GAOrderHeader
        Private _id As String
        Private _total As Decimal

        Public Property ID() As String
            Get
                Return _id
            End Get
            Set(ByVal value As String)
                _id = value
            End Set
        End Property
        Public Property Total() As Decimal
            Get
                Return _total
            End Get
            Set(ByVal value As Decimal)
                _total = value
            End Set
        End Property

        Public Sub New(ByVal id As String, ByVal total As Decimal)
            _id = id
            _total = total
        End Sub
    End Class
    ''' <summary>
    ''' One order line for analytics, tied to its order by OrderID, with SKU, name, unit price and
    ''' quantity; quantity is Decimal, so fractional amounts are allowed.
    ''' </summary>
    <Serializable()> _
    Public Class GAOrderItem
        Private _orderId As String
        Private _sku As String
        Private _name As String
        Private _unitPrice As Decimal
        Private _quantity As Decimal

        Public Property OrderID() As String
            Get
                Return _orderId
            End Get
            Set(ByVal value As String)
                _orderId = value
            End Set
        End Property

        Public Property SKU() As String
            Get
                Return _sku
            End Get
            Set(ByVal value As String)
                _sku = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Property UnitPrice() As Decimal
            Get
                Return _unitPrice
            End Get
            Set(ByVal value As Decimal)
                _unitPrice = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Return _quantity
            End Get
            Set(ByVal value As Decimal)
                _quantity = value
            End Set
        End Property

        Public Sub New(ByVal orderId As String, ByVal sku As String, ByVal name As String, ByVal unitPrice As Decimal, ByVal quantity As Decimal)
            _orderId = orderId
            _sku = sku
            _name = name
            _unitPrice = unitPrice
            _quantity = quantity
        End Sub
    End Class
#End Region

#Region " ##### Enhanced Info SPZ list"
    ''' <summary>
    ''' List of plate entries unique by ID, with lookup by ID and a text filter that returns a new
    ''' list.
    ''' </summary>
    <Serializable()> _
    Public Class EnhancedInfo_SPZ_List
        Private iList As Collection
        Sub New()
            iList = New Collection
        End Sub

        ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>
        ''' Keyed by the ID as a string. Entries built without an ID all carry -1, so only the first
        ''' of them is stored.
        ''' </summary>
        Public Sub Add(ByVal Item As EnhancedInfo_SPZ_ListItem)
            If Not iList.Contains(Item.ID) Then
                iList.Add(Item, Item.ID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As EnhancedInfo_SPZ_ListItem
            Get
                Return CType(iList.Item(Index), EnhancedInfo_SPZ_ListItem)
            End Get
        End Property
        ''' <summary>
        ''' Converts the ID with CStr so Item does a key lookup; passing the Integer directly would
        ''' be read as a 1-based position. On a miss it returns an item with Valid = False instead
        ''' of Nothing.
        ''' </summary>
        ReadOnly Property ItemByID(ByVal ID As Integer) As EnhancedInfo_SPZ_ListItem
            Get
                If iList.Contains(ID) Then
                    Return CType(iList.Item(CStr(ID)), EnhancedInfo_SPZ_ListItem)
                Else
                    Return New EnhancedInfo_SPZ_ListItem()
                End If
            End Get

        End Property

        ''' <summary>
        ''' Builds a new list of entries whose plate, description or VIN contains the search text.
        ''' Spaces and hyphens are removed from both sides and case is ignored, so "1ab-2345"
        ''' matches a stored "1AB 2345".
        ''' </summary>
        ReadOnly Property FilteredList(ByVal SPZ As String) As EnhancedInfo_SPZ_List
            Get
                Dim i As Integer
                Dim oResult As New EnhancedInfo_SPZ_List

                ' InStr returns the 1-based match position or 0; Or-ing the three positions is
                ' non-zero when any field matches. An empty search text makes InStr return 1,
                ' which is how every entry passes.
                For i = 1 To Me.Count
                    'pokud není zadáno SPZ zobraz kompletni seznam
                    If (InStr(Me.Item(i).SPZ.Replace(" ", "").Replace("-", ""), SPZ.Replace(" ", "").Replace("-", ""), CompareMethod.Text) Or InStr(Me.Item(i).Description.Replace(" ", "").Replace("-", ""), SPZ.Replace(" ", "").Replace("-", ""), CompareMethod.Text) Or InStr(Me.Item(i).VIN.Replace(" ", "").Replace("-", ""), SPZ.Replace(" ", "").Replace("-", ""), CompareMethod.Text)) Then
                        oResult.Add(Me.Item(i))
                    End If
                Next
                Return oResult
            End Get
        End Property

    End Class

    ''' <summary>
    ''' One plate record with VIN, description and the search history it links to. Valid separates
    ''' real entries from the placeholder returned on a failed lookup.
    ''' </summary>
    <System.Serializable()> _
    Public Class EnhancedInfo_SPZ_ListItem
        Private iID As Integer = -1
        Private iSPZ As String = ""
        Private iVIN As String = ""
        Private iDescription As String = ""
        ''' <summary>
        ''' Defaults to a history item whose own Valid is False, so an entry built without history
        ''' still has a non-Nothing HistoryItem.
        ''' </summary>
        Private iHistoryItem As New SearchHistoryItem
        Private iValid As Boolean = False

        Sub New(ByVal ID As Integer, ByVal SPZ As String, ByVal VIN As String, ByVal Description As String, ByVal HistoryItem As SearchHistoryItem)
            iID = ID
            iSPZ = SPZ
            iVIN = VIN
            iDescription = Description
            iHistoryItem = HistoryItem
            iValid = True
        End Sub

        ''' <summary>
        ''' For records not yet stored: ID is forced to -1, which is also the key used when such an
        ''' entry is added to a list.
        ''' </summary>
        Sub New(ByVal SPZ As String, ByVal VIN As String, ByVal Description As String, ByVal HistoryItem As SearchHistoryItem)
            iID = -1
            iSPZ = SPZ
            iVIN = VIN
            iDescription = Description
            iHistoryItem = HistoryItem
            iValid = True
        End Sub

        Sub New()
            iValid = False
            'vrací objekt v neplatném stavu => sygnalizace neexistence
        End Sub
        ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get

        End Property

        Property SPZ() As String
            Get
                Return iSPZ
            End Get
            Set(ByVal Value As String)
                iSPZ = Value
            End Set
        End Property
        Property VIN() As String
            Get
                Return iVIN
            End Get
            Set(ByVal Value As String)
                iVIN = Value
            End Set
        End Property
        Property Description() As String
            Get
                Return iDescription
            End Get
            Set(ByVal value As String)
                iDescription = value
            End Set
        End Property
        ReadOnly Property HistoryItem() As SearchHistoryItem
            Get
                Return iHistoryItem
            End Get
        End Property

        ReadOnly Property Valid() As Boolean
            Get
                Return iValid
            End Get
        End Property

    End Class


#End Region


End Namespace
