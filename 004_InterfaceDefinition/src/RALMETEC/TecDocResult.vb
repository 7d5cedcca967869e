' Holds the in-memory model for article search results. TecDocItem describes one article with its
' part-list groups and technical values. TecDocResult gathers items in a keyed collection, and
' each add it accepts also feeds a TecDocArticleSelectorList that keeps one entry per generic
' article and brand pair. Separate selector lists gather manufacturers and car types, keyed by
' "KEY_" strings so that repeated IDs are skipped or, in one manufacturer overload, merged. All
' lists use Microsoft.VisualBasic.Collection, so index access starts at 1 and string keys ignore
' case.
Namespace RALMETEC
    ''' <summary>
    ''' Every class here is marked Serializable, so any field added to them must also have a
    ''' serializable type, or serializing a containing object fails.
    ''' </summary>
    <Serializable()> _
    Public Class PartlistGroupItem
        Private _nazev As String = ""
        Private _id As Integer = -1
        Private _kod As String = ""
        Public Sub New(ByVal id As Integer, ByVal kod As String, ByVal nazev As String)
            _id = id
            _kod = kod
            _nazev = nazev
        End Sub
        Public ReadOnly Property ID() As Integer
            Get
                Return _id
            End Get
        End Property
        Public ReadOnly Property Kod() As String
            Get
                Return _kod
            End Get
        End Property
        Public ReadOnly Property Nazev() As String
            Get
                Return _nazev
            End Get
        End Property
    End Class
    <Serializable()> _
    Public Class PartlistGroup
        Private _id As Integer = -1
        Private _oem As String = ""
        Private _nazev As String = ""
        Private _vyskyt As Integer = 1
        Private _partlistGroupItems As New Dictionary(Of String, PartlistGroupItem)
        ''' <summary>
        ''' Resets to the same defaults the field initializers already give, so a parameterless
        ''' instance has ID -1, empty strings, Vyskyt 1 and an empty dictionary.
        ''' </summary>
        Public Sub New()
            _id = -1
            _oem = ""
            _nazev = ""
            _vyskyt = 1
            _partlistGroupItems = New Dictionary(Of String, PartlistGroupItem)
        End Sub

        ''' <summary>
        ''' Vyskyt always starts at 1 here as well; callers adjust it through the Vyskyt setter.
        ''' </summary>
        Public Sub New(ByVal id As Integer, ByVal nazev As String, ByVal oem As String)
            _id = id
            _oem = oem
            _nazev = nazev
            _vyskyt = 1
            _partlistGroupItems = New Dictionary(Of String, PartlistGroupItem)
        End Sub
        Public ReadOnly Property Nazev() As String
            Get
                Return _nazev
            End Get
        End Property
        Public ReadOnly Property Oem() As String
            Get
                Return _oem
            End Get
        End Property
        Public ReadOnly Property ID() As Integer
            Get
                Return _id
            End Get
        End Property
        ''' <summary>
        ''' Writable counter that starts at 1 in both constructors; nothing in this class changes
        ''' it.
        ''' </summary>
        Public Property Vyskyt() As Integer
            Get
                Return _vyskyt
            End Get
            Set(ByVal value As Integer)
                _vyskyt = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the live dictionary, so callers add items to it directly; the string
        ''' key is chosen by the caller, and Dictionary.Add throws on a duplicate key. The setter
        ''' replaces the whole dictionary.
        ''' </summary>
        Public Property PartlistGroupItems() As Dictionary(Of String, PartlistGroupItem)
            Get
                Return _partlistGroupItems
            End Get
            Set(ByVal value As Dictionary(Of String, PartlistGroupItem))
                _partlistGroupItems = value
            End Set
        End Property
    End Class
    <Serializable()> _
    Public Class TechnicalItem
        Public Property Nazev() As String
            Get
                Return _nazev
            End Get
            Set(ByVal value As String)
                _nazev = value
            End Set
        End Property

        Public Property Hodnota() As String
            Get
                Return _hodnota
            End Get
            Set(ByVal value As String)
                _hodnota = value
            End Set
        End Property

        Public Property Jednotka() As String
            Get
                Return _jednotka
            End Get
            Set(ByVal value As String)
                _jednotka = value
            End Set
        End Property
        Private _nazev As String
        Private _hodnota As String
        Private _jednotka As String
        ''' <summary>
        ''' Assigns through the property setters rather than the fields; both paths store the value
        ''' unchanged.
        ''' </summary>
        Public Sub New(ByVal nazev As String, ByVal hodnota As String, ByVal jednotka As String)
            Me.Nazev = nazev
            Me.Hodnota = hodnota
            Me.Jednotka = jednotka
        End Sub
    End Class

    <Serializable()> _
    Public Class TecDocItem
        Private iArticleNo As String = ""
        Private iArticleSearchNo As String = ""
        Private iArticleName As String = ""
        Private iArticleID As Integer = -1
        Private iArticleLinkID As Integer = -1
        Private iBrandID As Integer = -1
        Private iBrandName As String = ""
        Private iManufactID As Integer = -1
        Private iModelID As Integer = -1
        Private iMotorID As Integer = -1
        Private iValid As Boolean = False
        Private iTecDocHasPartList As Boolean = False
        Private iTecDocHasCsGraphics As Boolean = False
        Private iGenericArticleID As Integer = -1
        Private iUsageNumber As String = ""
        Private iImageUrl As String = ""
        Private iThumbnailUrl As String = ""
        Private iOnStock As Boolean = False
        Private iDorvoniaStockState As Decimal = 0D
        Private iOem As String = ""
        Private iOemZnacka As String = ""
        ''' <summary>
        ''' Public field, unlike the backing-field properties around it; it is not set by any
        ''' constructor.
        ''' </summary>
        Public Znacka As String = ""
        ''' <summary>
        ''' Part-list groups and technical items start as empty lists, so readers can iterate
        ''' without a null check unless a setter later assigns Nothing.
        ''' </summary>
        Private iPartlistGroups As New List(Of PartlistGroup)
        ''' <summary>
        ''' Public image lists that callers fill directly; no constructor touches them.
        ''' </summary>
        Public ImagesBig As New List(Of String)
        Public ImagesSmall As New List(Of String)
        Private iTechnicalItems As New List(Of TechnicalItem)
        Private iHideWhenOutOfStock As Boolean = False

        ''' <summary>
        ''' Vehicle-linked form: it sets manufacturer, model and motor IDs and marks the item Valid.
        ''' Image, stock and search-number fields keep their defaults.
        ''' </summary>
        Public Sub New(ByVal ArticleNo As String, ByVal ArticleName As String, ByVal ArticleID As Integer, ByVal ArticleLinkID As Integer, ByVal BrandID As Integer, ByVal BrandName As String, ByVal ManufactID As Integer, ByVal ModelID As Integer, ByVal MotorID As Integer, ByVal GenericArticleID As Integer)
            iArticleNo = ArticleNo
            iArticleName = ArticleName
            iArticleID = ArticleID
            iArticleLinkID = ArticleLinkID
            iBrandID = BrandID
            iBrandName = BrandName
            iManufactID = ManufactID
            iModelID = ModelID
            iMotorID = MotorID
            iValid = True
            iGenericArticleID = GenericArticleID
        End Sub

        ''' <summary>
        ''' Stock form: it records images and stock state and explicitly sets link, manufacturer,
        ''' model, motor and generic article IDs to -1.
        ''' </summary>
        Public Sub New(ByVal ArticleNo As String, ByVal ArticleName As String, ByVal ArticleID As Integer, ByVal BrandID As Integer, ByVal BrandName As String, ByVal ImageUrl As String, ByVal ThumbnailUrl As String, ByVal OnStock As Boolean, ByVal DorvoniaStockState As Decimal)
            iArticleNo = ArticleNo
            iArticleName = ArticleName
            iArticleID = ArticleID
            iArticleLinkID = -1
            iBrandID = BrandID
            iBrandName = BrandName
            iManufactID = -1
            iModelID = -1
            iMotorID = -1
            iValid = True
            iGenericArticleID = -1
            iImageUrl = ImageUrl
            iThumbnailUrl = ThumbnailUrl
            iOnStock = OnStock
            iDorvoniaStockState = DorvoniaStockState
        End Sub

        ''' <summary>
        ''' Leaves every field at its initializer, so Valid stays False; this is the only
        ''' constructor that does not set it to True.
        ''' </summary>
        Public Sub New()
        End Sub

        Public ReadOnly Property Valid() As Boolean
            Get
                Return iValid
            End Get
        End Property

        ''' <summary>
        ''' Search form: ArticleLinkID is copied from ArticleID, and ManufactID, ModelID and MotorID
        ''' stay -1 from their initializers.
        ''' </summary>
        Public Sub New(ByVal ArticleNo As String, ByVal ArticleName As String, ByVal ArticleID As Integer, ByVal BrandID As Integer, ByVal BrandName As String, ByVal GenericArticleID As Integer, ByVal ArticleSearchNo As String)
            iArticleNo = ArticleNo
            iArticleName = ArticleName
            iArticleID = ArticleID
            iArticleLinkID = ArticleID
            iBrandID = BrandID
            iBrandName = BrandName
            iValid = True
            iGenericArticleID = GenericArticleID
            iArticleSearchNo = ArticleSearchNo
        End Sub
        Public ReadOnly Property GenericArticleID() As Integer
            Get
                Return iGenericArticleID
            End Get
        End Property
        Public ReadOnly Property ArticleNo() As String
            Get
                Return iArticleNo
            End Get
        End Property
        Public ReadOnly Property ArticleSearchNo() As String
            Get
                Return iArticleSearchNo
            End Get
        End Property
        Public ReadOnly Property ArticleName() As String
            Get
                Return iArticleName
            End Get
        End Property
        Public ReadOnly Property ArticleID() As Integer
            Get
                Return iArticleID
            End Get
        End Property
        Public ReadOnly Property ArticleLinkID() As Integer
            Get
                Return iArticleLinkID
            End Get
        End Property
        ''' <summary>
        ''' BrandID is writable, unlike the other IDs. Changing it after the item was added to a
        ''' TecDocResult does not update the selector entry already created from the old value.
        ''' </summary>
        Public Property BrandID() As Integer
            Get
                Return iBrandID
            End Get
            Set(ByVal value As Integer)
                iBrandID = value
            End Set
        End Property
        Public ReadOnly Property BrandName() As String
            Get
                Return iBrandName
            End Get
        End Property
        Public ReadOnly Property ManufactID() As Integer
            Get
                Return iManufactID
            End Get
        End Property
        Public ReadOnly Property ModelID() As Integer
            Get
                Return iModelID
            End Get
        End Property
        Public ReadOnly Property MotorID() As Integer
            Get
                Return iMotorID
            End Get
        End Property

        Public ReadOnly Property ImageUrl() As String
            Get
                Return iImageUrl
            End Get
        End Property
        Public ReadOnly Property ThumbnailUrl() As String
            Get
                Return iThumbnailUrl
            End Get
        End Property
        Public ReadOnly Property OnStock() As Boolean
            Get
                Return iOnStock
            End Get
        End Property
        Public ReadOnly Property DorvoniaStockState() As Decimal
            Get
                Return iDorvoniaStockState
            End Get
        End Property
        Public Property Oem() As String
            Get
                Return iOem
            End Get
            Set(ByVal value As String)
                iOem = value
            End Set
        End Property
        Public Property OemZnacka() As String
            Get
                Return iOemZnacka
            End Get
            Set(ByVal value As String)
                iOemZnacka = value
            End Set
        End Property
        Public Property PartlistGroups() As List(Of PartlistGroup)
            Get
                Return iPartlistGroups
            End Get
            Set(ByVal value As List(Of PartlistGroup))
                iPartlistGroups = value
            End Set
        End Property
        Public Property TecDocHasPartList() As Boolean
            Get
                Return iTecDocHasPartList
            End Get
            Set(ByVal value As Boolean)
                iTecDocHasPartList = value
            End Set
        End Property
        Public Property TecDocHasCsGraphics() As Boolean
            Get
                Return iTecDocHasCsGraphics
            End Get
            Set(ByVal value As Boolean)
                iTecDocHasCsGraphics = value
            End Set
        End Property
        Public Property UsageNumber() As String
            Get
                Return iUsageNumber
            End Get
            Set(ByVal value As String)
                iUsageNumber = value
            End Set
        End Property
        Public Property TechnicalItems() As List(Of TechnicalItem)
            Get
                Return iTechnicalItems
            End Get
            Set(ByVal value As List(Of TechnicalItem))
                iTechnicalItems = value
            End Set
        End Property
        Public Property HideWhenOutOfStock() As Boolean
            Get
                Return iHideWhenOutOfStock
            End Get
            Set(ByVal value As Boolean)
                iHideWhenOutOfStock = value
            End Set
        End Property
    End Class

    <Serializable()> _
    Public Class TecDocResult
        Private iList As Collection
        ''' <summary>
        ''' The constructor replaces this instance with an equal one; either way the selector list
        ''' always reports AssemblyGroupID and LinkingTargetID as -1.
        ''' </summary>
        Private iArticleSelectorList As New TecDocArticleSelectorList(-1, -1)
        Private iGenericArticleID As Integer = -1
        ''' <summary>
        ''' Caller-set value; nothing in this class measures or reads it.
        ''' </summary>
        Private iResultTime As Long = 0
        Public Sub New()
            iList = New Collection
            iArticleSelectorList = New TecDocArticleSelectorList(-1, -1)
        End Sub

        ''' <summary>
        ''' Keys by ArticleID alone, so a second item with the same ID is dropped from both the list
        ''' and the selector. For example, two default items with ArticleID -1 both map to "KEY_-1"
        ''' and only the first is kept.
        ''' </summary>
        Public Sub Add(ByVal Item As TecDocItem)
            Dim key As String = "KEY_" & CStr(Item.ArticleID)
            If iList.Contains(key) = False Then
                iList.Add(Item, key)
                iArticleSelectorList.Add(Item.GenericArticleID, Item.BrandID, Item.ArticleName, Item.BrandName)
            End If
        End Sub

        ''' <summary>
        ''' The key gets a fresh GUID suffix, so it is new on each call and repeated ArticleIDs are
        ''' all stored. The selector list still collapses equal generic article and brand pairs.
        ''' </summary>
        Public Sub Add2(ByVal Item As TecDocItem)
            Dim key As String = "KEY_" & CStr(Item.ArticleID) & "_" & Guid.NewGuid().ToString()
            If iList.Contains(key) = False Then
                iList.Add(Item, key)
                iArticleSelectorList.Add(Item.GenericArticleID, Item.BrandID, Item.ArticleName, Item.BrandName)
            End If
        End Sub

        ''' <summary>
        ''' Keys by ArticleID plus Oem, so one article can appear once per Oem value. Collection
        ''' keys ignore case, so Oem values differing only by letter case count as the same key.
        ''' </summary>
        Public Sub AddOem(ByVal Item As TecDocItem)
            ' Because the key carries this suffix, ItemByArticleID cannot find items added this
            ' way.
            If iList.Contains("KEY_" & CStr(Item.ArticleID) & "_" & Item.Oem) = False Then
                iList.Add(Item, "KEY_" & CStr(Item.ArticleID) & "_" & Item.Oem)
                iArticleSelectorList.Add(Item.GenericArticleID, Item.BrandID, Item.ArticleName, Item.BrandName)
            End If
        End Sub

        Public Property GenericArticleID() As Integer
            Get
                Return iGenericArticleID
            End Get
            Set(ByVal value As Integer)
                iGenericArticleID = value
            End Set
        End Property

        ''' <summary>
        ''' Counts every stored item, including repeated ArticleIDs kept by Add2 or AddOem.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access starts at 1, as with any VB Collection. Index 0 or an index above
        ''' Count fails rather than returning Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocItem
            Get
                Return CType(iList(Index), TecDocItem)
            End Get
        End Property

        ''' <summary>
        ''' Looks up only the plain "KEY_" &amp; ArticleID key, so it finds items stored through Add
        ''' and returns Nothing for items stored through Add2 or AddOem, whose keys carry suffixes.
        ''' </summary>
        Public ReadOnly Property ItemByArticleID(ByVal ArticleID As Integer) As TecDocItem
            Get
                If iList.Contains("KEY_" & CStr(ArticleID)) = True Then
                    Return CType(iList.Item("KEY_" & CStr(ArticleID)), TecDocItem)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Property ResultTime() As Long
            Get
                Return iResultTime
            End Get
            Set(ByVal value As Long)
                iResultTime = value
            End Set
        End Property

        ''' <summary>
        ''' Counts distinct article names by using each name as a key in a scratch Collection. Keys
        ''' ignore case, so "Filter" and "FILTER" count once. Names A, B, A give 2.
        ''' </summary>
        Public ReadOnly Property ArticleNamesCount() As Integer
            Get
                Dim T As New Collection
                For i As Integer = 1 To Count
                    If T.Contains(Item(i).ArticleName) = False Then
                        T.Add(Item(i).ArticleName, Item(i).ArticleName)
                    End If
                Next
                Return T.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the live selector list, filled as a side effect of every accepted Add, Add2 or
        ''' AddOem.
        ''' </summary>
        Public ReadOnly Property ArticleList() As TecDocArticleSelectorList
            Get
                Return iArticleSelectorList
            End Get
        End Property

        ''' <summary>
        ''' Builds a new result through Add, so items sharing an ArticleID collapse to the first
        ''' even if this result kept them apart. For example, two AddOem items with ArticleID 10,
        ''' Oem X and Y and generic ID 3 give a result of Count 1. The new result's GenericArticleID
        ''' and ResultTime stay at their defaults.
        ''' </summary>
        Public ReadOnly Property ResultByGenericArticleID(ByVal TecDocNameID As Integer) As TecDocResult
            Get
                Dim Result As New TecDocResult
                For i As Integer = 1 To Count
                    If Item(i).GenericArticleID = TecDocNameID Then
                        Result.Add(Item(i))
                    End If
                Next
                Return Result
            End Get
        End Property
    End Class

    <Serializable()> _
    Public Class TecDocArticleSelectorList
        Private iList As Collection
        Private iAssemblyGroupID As Integer = -1
        Private iLinkingTargetID As Integer = -1

        Public Sub New(ByVal AssemblyGroupID As Integer, ByVal LinkingTargetID As Integer)
            iList = New Collection
            iAssemblyGroupID = AssemblyGroupID
            iLinkingTargetID = LinkingTargetID
        End Sub

        ''' <summary>
        ''' The first pair wins. Adding (5, 7) twice stores one entry, while (5, 7) and (5, 9) are
        ''' two entries. A later call with a different name for an existing pair does not update
        ''' that name.
        ''' </summary>
        Public Sub Add(ByVal ArticleID As Integer, ByVal BrandID As Integer, ByVal ArticleName As String, ByVal BrandName As String)
            Dim AA As New TecDocArticleSelectorListItem(ArticleID, BrandID, ArticleName, BrandName)
            If iList.Contains(AA.ID) = False Then
                iList.Add(AA, AA.ID)
            End If
        End Sub

        Public ReadOnly Property AssemblyGroupID() As Integer
            Get
                Return iAssemblyGroupID
            End Get
        End Property

        Public ReadOnly Property LinkingTargetID() As Integer
            Get
                Return iLinkingTargetID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocArticleSelectorListItem
            Get
                Return CType(iList(Index), TecDocArticleSelectorListItem)
            End Get
        End Property

        ''' <summary>
        ''' Returns a new list holding only entries with the given ArticleID; the copy keeps this
        ''' list's AssemblyGroupID and LinkingTargetID.
        ''' </summary>
        Public ReadOnly Property ListByArticleID(ByVal ArticleID As Integer) As TecDocArticleSelectorList
            Get
                Dim M As New TecDocArticleSelectorList(AssemblyGroupID, LinkingTargetID)
                For i As Integer = 1 To iList.Count
                    If Item(i).ArticleID = ArticleID Then M.Add(Item(i).ArticleID, Item(i).BrandID, Item(i).ArticleName, Item(i).BrandName)
                Next
                Return M
            End Get
        End Property

        ''' <summary>
        ''' Counts distinct ArticleID values across entries. Entries KEY_5_7, KEY_5_9 and KEY_6_7
        ''' give Count 3 but ArticlesCount 2.
        ''' </summary>
        Public ReadOnly Property ArticlesCount() As Integer
            Get
                Dim T As New Collection
                For i As Integer = 1 To iList.Count
                    If T.Contains(CStr(Item(i).ArticleID)) = False Then
                        T.Add(Item(i).ArticleID, CStr(Item(i).ArticleID))
                    End If
                Next
                Return T.Count
            End Get
        End Property
    End Class

    <Serializable()> _
    Public Class TecDocArticleSelectorListItem
        Private iArticleID As Integer = -1
        Private iBrandID As Integer = -1
        Private iArticleName As String = ""
        Private iBrandName As String = ""
        Public Sub New(ByVal ArticleID As Integer, ByVal BrandID As Integer, ByVal ArticleName As String, ByVal BrandName As String)
            iArticleID = ArticleID
            iBrandID = BrandID
            iBrandName = BrandName
            iArticleName = ArticleName
        End Sub

        Public ReadOnly Property ArticleID() As Integer
            Get
                Return iArticleID
            End Get
        End Property

        Public ReadOnly Property BrandID() As Integer
            Get
                Return iBrandID
            End Get
        End Property

        Public ReadOnly Property ArticleName() As String
            Get
                Return iArticleName
            End Get
        End Property
        Public ReadOnly Property BrandName() As String
            Get
                Return iBrandName
            End Get
        End Property
        Public ReadOnly Property ID() As String
            Get
                Return "KEY_" & CStr(iArticleID) & "_" & CStr(iBrandID)
            End Get
        End Property
    End Class

    <Serializable()> _
    Public Class TecDocManufactSelectorList
        Private iList As Collection
        ''' <summary>
        ''' The initializer of 1 is always overwritten by the constructor argument.
        ''' </summary>
        Private iCarTypeID As Integer = 1
        Public Sub New(ByVal CarTypeID As Integer)
            iList = New Collection
            iCarTypeID = CarTypeID
        End Sub
        ''' <summary>
        ''' Keeps the first item for a given ID and ignores later adds with the same ID, including a
        ''' different name or Favored flag.
        ''' </summary>
        Public Sub Add(ByVal ManuID As Integer, ByVal ManuName As String, ByVal Favored As Boolean)
            Dim iTecDocManufactSelectorListItem As New TecDocManufactSelectorListItem(ManuID, ManuName, Favored, iCarTypeID)
            If iList.Contains(iTecDocManufactSelectorListItem.ID) = False Then
                iList.Add(iTecDocManufactSelectorListItem, iTecDocManufactSelectorListItem.ID)
            End If
        End Sub

        ''' <summary>
        ''' On a repeated ID the new item replaces the stored one. The names are joined as "new -
        ''' old" unless one contains the other; the check is case-sensitive. For example, stored
        ''' "VW" plus new "Volkswagen" gives "Volkswagen - VW", while stored "BMW" plus new "BMW
        ''' Motorrad" keeps "BMW Motorrad".
        ''' </summary>
        Public Sub Add(ByVal ManuID As Integer, ByVal ManuName As String, ByVal Favored As Boolean, ByVal ImageUrl As String, ByVal ThumbnailUrl As String)
            Dim iTecDocManufactSelectorListItem As New TecDocManufactSelectorListItem(ManuID, ManuName, Favored, CarTypeID, ImageUrl, ThumbnailUrl)
            If iList.Contains(iTecDocManufactSelectorListItem.ID) = False Then
                iList.Add(iTecDocManufactSelectorListItem, iTecDocManufactSelectorListItem.ID)
            Else
                Dim item As TecDocManufactSelectorListItem = CType(iList.Item(iTecDocManufactSelectorListItem.ID), TecDocManufactSelectorListItem)
                If iTecDocManufactSelectorListItem.ManuName.Contains(item.ManuName) = False And item.ManuName.Contains(iTecDocManufactSelectorListItem.ManuName) = False Then
                    iTecDocManufactSelectorListItem.ManuName = iTecDocManufactSelectorListItem.ManuName & " - " & item.ManuName
                End If
                ' The replacement is removed and re-added, so the merged item moves to the end of
                ' the collection and the positions of later items shift down by one.
                iList.Remove(iTecDocManufactSelectorListItem.ID)
                iList.Add(iTecDocManufactSelectorListItem, iTecDocManufactSelectorListItem.ID)
            End If
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocManufactSelectorListItem
            Get
                Return CType(iList(Index), TecDocManufactSelectorListItem)
            End Get
        End Property

        ''' <summary>
        ''' Scans linearly and returns the first item whose ManuID matches. It never returns
        ''' Nothing: a miss yields a new item with ManuID -1, an empty name and car type 1, whatever
        ''' this list's CarTypeID is.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal ID As Integer) As TecDocManufactSelectorListItem
            Get
                For Each ManuSelectorItem As TecDocManufactSelectorListItem In iList
                    If ManuSelectorItem.ManuID = ID Then
                        Return ManuSelectorItem
                    End If
                Next
                Return New TecDocManufactSelectorListItem(-1, "", False, 1)
            End Get
        End Property

        ''' <summary>
        ''' Same linear scan as ItemByID, but it reports only whether a match exists, so callers can
        ''' tell a miss apart from a real entry.
        ''' </summary>
        Public ReadOnly Property ManuExists(ByVal ManuID As Integer) As Boolean
            Get
                For Each ManuSelectorItem As TecDocManufactSelectorListItem In iList
                    If ManuSelectorItem.ManuID = ManuID Then
                        Return True
                    End If
                Next
                Return False
            End Get
        End Property
        Public ReadOnly Property CarTypeID() As Integer
            Get
                Return iCarTypeID
            End Get
        End Property
    End Class

    <Serializable()> _
    Public Class TecDocCarTypeSelectorListItem
        Private iCarTypeID As Integer = -1
        Private iCarTypeName As String = ""
        Public Sub New(ByVal CarTypeID As Integer, ByVal CarTypeName As String)
            iCarTypeID = CarTypeID
            iCarTypeName = CarTypeName
        End Sub
        Public ReadOnly Property CarTypeID() As Integer
            Get
                Return iCarTypeID
            End Get
        End Property
        ''' <summary>
        ''' Returns the trimmed name, so "  Sedan " reads as "Sedan", while the stored value keeps
        ''' its spaces.
        ''' </summary>
        Public ReadOnly Property CarTypeName() As String
            Get
                Return iCarTypeName.Trim()
            End Get
        End Property
        Public ReadOnly Property ID() As String
            Get
                Return "KEY_" & CStr(iCarTypeID)
            End Get
        End Property
    End Class
    <Serializable()> _
    Public Class TecDocCarTypeSelectorList
        Private iList As Collection

        Public Sub New()
            iList = New Collection
        End Sub

        ''' <summary>
        ''' The first name added for a CarTypeID is kept, and later adds with that ID are ignored.
        ''' </summary>
        Public Sub Add(ByVal CarTypeID As Integer, ByVal CarTypeName As String)
            Dim iTecDocCarTypeSelectorListItem As New TecDocCarTypeSelectorListItem(CarTypeID, CarTypeName)
            If iList.Contains(iTecDocCarTypeSelectorListItem.ID) = False Then
                iList.Add(iTecDocCarTypeSelectorListItem, iTecDocCarTypeSelectorListItem.ID)
            End If
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocCarTypeSelectorListItem
            Get
                Return CType(iList(Index), TecDocCarTypeSelectorListItem)
            End Get
        End Property

        ''' <summary>
        ''' Linear scan by CarTypeID. A miss returns a new entry with ID -1 and an empty name
        ''' instead of Nothing, so callers should check CarTypeID rather than test for Nothing.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal ID As Integer) As TecDocCarTypeSelectorListItem
            Get
                For Each CarTypeSelectorItem As TecDocCarTypeSelectorListItem In iList
                    If CarTypeSelectorItem.CarTypeID = ID Then
                        Return CarTypeSelectorItem
                    End If
                Next
                Return New TecDocCarTypeSelectorListItem(-1, "")
            End Get
        End Property
    End Class
End Namespace
