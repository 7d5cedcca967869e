' Holds the items of a web catalog search in two keyed collections: every accepted item, and a
' working list that the filter methods shrink and Sort reorders. Add and AddOem fill both lists.
' FilterApply and FilterDorvonia first restore the working list from the full one through
' FilterReset, which re-sorts it with the last order and mode given to Sort, and then remove the
' items that fail their criteria. Count, Item, the paging members and the view-type setters read
' only the working list, so they reflect the current filter and sort. Sort, FilterReset and the
' filters find items by their ID, so each item's ID must be its key in the working list.
Imports InterfaceDefinition.Enums.PriceViewTypes
Imports InterfaceDefinition.Enums.ItemViewTypes
Imports InterfaceDefinition.Enums

Namespace RALMETEC
    <Serializable()> Public Class WebCatalogResult
        ''' <summary>
        ''' Working list: the items left after filtering, in the current sort order.
        ''' </summary>
        Private iList As Collection
        ''' <summary>
        ''' Every item accepted by Add or AddOem. FilterReset copies it back into iList, so a filter
        ''' never removes an item for good.
        ''' </summary>
        Private iListUnfiltered As Collection

        ''' <summary>
        ''' Only stored and returned through its property; nothing in this class reads it.
        ''' </summary>
        Private iUseTecDocOtherAlternateFullView As Boolean = False

        Private iPageSize As Integer = 20
        ''' <summary>
        ''' Page numbers are 1-based: page 1 covers items 1 to iPageSize.
        ''' </summary>
        Private iPageIndex As Integer = 1
        ''' <summary>
        ''' Kept up to date by Sort so that FilterReset and FilterApply can sort again with the
        ''' caller's last choice.
        ''' </summary>
        Private iSortOrder As WebCatalogItemSortOrder = WebCatalogItemSortOrder.Ascending
        Private iSortMode As WebCatalogItemSortMode = WebCatalogItemSortMode.VazbaSystemu_StavSkladu_KodTecDoc
        Public Enum WebCatalogItemSortOrder
            ''' <summary>
            ''' Sort treats every value other than Ascending, this one included, as descending.
            ''' </summary>
            _none = -1
            Ascending = 1
            Descending = 2
        End Enum
        ''' <summary>
        ''' Each mode names the parts of the string key that Sort builds, in order. A mode missing
        ''' from Sort's Select Case adds no keys.
        ''' </summary>
        Public Enum WebCatalogItemSortMode
            VazbaSystemu_StavSkladu_KodPolozky = 1
            VazbaSystemu_KodPolozky = 2
            VazbaSystemu_StavSkladu_KodTecDoc = 3
            VazbaSystemu_KodTecDoc = 4
            Znacka = 5
            Znacka_KodPolozky = 6

            KodTecDoc = 8

            StavSkladu_KodTecDoc = 31
            StavSkladu_KodPolozky = 33
        End Enum

        ''' <summary>
        ''' Page size only affects PageCount and Page; the other constructor keeps the default of
        ''' 20.
        ''' </summary>
        Public Sub New(ByVal PageSize As Integer)
            iList = New Collection
            iListUnfiltered = New Collection
            iPageSize = PageSize
        End Sub
        Public Sub New()
            iList = New Collection
            iListUnfiltered = New Collection
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Count = iList.Count
            End Get
        End Property
        Public ReadOnly Property CountTecDocItems() As Integer
            Get
                CountTecDocItems = 0
                Dim i As Integer
                ' Collection indexes run from 1 to Count.
                For i = 1 To Count
                    If Me.Item(i).TecDocItem.Valid Then
                        CountTecDocItems = CountTecDocItems + 1
                    End If
                Next
            End Get
        End Property
        Public ReadOnly Property CountCatalogItems() As Integer
            Get
                CountCatalogItems = 0
                Dim i As Integer
                For i = 1 To Count
                    If Me.Item(i).CatalogItem.Valid Then
                        CountCatalogItems = CountCatalogItems + 1
                    End If
                Next
            End Get
        End Property

        Public Property UseTecDocOtherAlternateFullView() As Boolean
            Get
                UseTecDocOtherAlternateFullView = iUseTecDocOtherAlternateFullView
            End Get
            Set(ByVal value As Boolean)
                iUseTecDocOtherAlternateFullView = value
            End Set
        End Property
        ''' <summary>
        ''' Two checks keep duplicates out. First, if both the new item and an item already in iList
        ''' have a valid catalog item with the same IDSkupina, the new item is dropped without
        ''' notice. Otherwise the key ID_&lt;ArticleID&gt;_&lt;IDSkupina&gt;_&lt;IDOem&gt; decides,
        ''' and a key already present is skipped. For example ArticleID 5, IDSkupina 12 and IDOem -1
        ''' give ID_5_12_-1, the key that ItemByID_TecDocMode(5, 12) looks for.
        ''' </summary>
        Public Sub Add(ByVal Item As WebCatalogItem)
            For Each x As WebCatalogItem In iList
                If x.CatalogItem.Valid And Item.CatalogItem.Valid Then _
                If x.CatalogItem.IDSkupina = Item.CatalogItem.IDSkupina Then Exit Sub
            Next
            ' Each list is checked on its own, because after filtering iList can hold fewer keys
            ' than iListUnfiltered.
            If Not iList.Contains("ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.CrossItem.IDOem) Then iList.Add(Item, "ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.CrossItem.IDOem)
            If Not iListUnfiltered.Contains("ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.CrossItem.IDOem) Then iListUnfiltered.Add(Item, "ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.CrossItem.IDOem)
        End Sub
        ''' <summary>
        ''' Same as Add, but the third key part is TecDocItem.Oem instead of CrossItem.IDOem.
        ''' </summary>
        Public Sub AddOem(ByVal Item As WebCatalogItem)
            For Each x As WebCatalogItem In iList
                If x.CatalogItem.Valid And Item.CatalogItem.Valid Then _
                If x.CatalogItem.IDSkupina = Item.CatalogItem.IDSkupina Then Exit Sub
            Next
            If Not iList.Contains("ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.TecDocItem.Oem) Then iList.Add(Item, "ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.TecDocItem.Oem)
            If Not iListUnfiltered.Contains("ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.TecDocItem.Oem) Then iListUnfiltered.Add(Item, "ID_" & Item.TecDocItem.ArticleID & "_" & Item.CatalogItem.IDSkupina & "_" & Item.TecDocItem.Oem)
        End Sub
        ''' <summary>
        ''' Index is a 1-based position in the filtered, sorted list.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As WebCatalogItem
            Get
                Item = CType(iList.Item(Index), WebCatalogItem)
            End Get
        End Property
        ''' <summary>
        ''' Finds only items whose key ends in -1, that is items added with an OEM part of -1.
        ''' Returns Nothing when the key is absent instead of throwing.
        ''' </summary>
        Public ReadOnly Property ItemByID_TecDocMode(ByVal TecDocArticleID As Integer, ByVal IDSkupina As Integer) As WebCatalogItem
            Get
                If iList.Contains("ID_" & TecDocArticleID & "_" & IDSkupina & "_-1") Then
                    ItemByID_TecDocMode = CType(iList.Item("ID_" & TecDocArticleID & "_" & IDSkupina & "_-1"), WebCatalogItem)
                Else
                    ItemByID_TecDocMode = Nothing
                End If
            End Get
        End Property
        ''' <summary>
        ''' Mirror of ItemByID_TecDocMode with the article part fixed at -1. For example IDOem 7 and
        ''' IDSkupina 12 look up ID_-1_12_7.
        ''' </summary>
        Public ReadOnly Property ItemByID_CrossMode(ByVal IDOem As Integer, ByVal IDSkupina As Integer) As WebCatalogItem
            Get
                If iList.Contains("ID_" & "-1" & "_" & IDSkupina & "_" & IDOem) Then
                    ItemByID_CrossMode = CType(iList.Item("ID_" & "-1" & "_" & IDSkupina & "_" & IDOem), WebCatalogItem)
                Else
                    ItemByID_CrossMode = Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Searches only the filtered list, so an item that a filter removed gives Nothing here
        ''' until FilterReset runs.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal ID As String) As WebCatalogItem
            Get
                If iList.Contains(ID) Then
                    ItemByID = CType(iList.Item(ID), WebCatalogItem)
                Else
                    ItemByID = Nothing
                End If
            End Get
        End Property

        Public Property PageSize() As Integer
            Get
                PageSize = iPageSize
            End Get
            Set(ByVal value As Integer)
                iPageSize = value
            End Set
        End Property
        Public Property PageIndex() As Integer
            Get
                PageIndex = iPageIndex
            End Get
            Set(ByVal value As Integer)
                iPageIndex = value
            End Set
        End Property
        ''' <summary>
        ''' Rounds up. For 45 items at page size 20, 45 \ 20 = 2 with remainder 5, so there are 3
        ''' pages, while 40 items give exactly 2. An empty list, or one no longer than a page, still
        ''' counts as one page. PageSize must be positive once the list has more items than that,
        ''' since Mod and \ by zero throw.
        ''' </summary>
        Public ReadOnly Property PageCount() As Integer
            Get
                If iList.Count <= iPageSize Then
                    PageCount = 1
                ElseIf iList.Count Mod iPageSize = 0 Then
                    PageCount = iList.Count \ iPageSize
                Else
                    PageCount = iList.Count \ iPageSize + 1
                End If
            End Get
        End Property
        ''' <summary>
        ''' Rebuilds the page at the stored index on every read.
        ''' </summary>
        Public ReadOnly Property Page() As WebCatalogResult
            Get
                Page = Page(iPageIndex)
            End Get
        End Property
        ''' <summary>
        ''' Reading this property also stores Index as the current page. It copies positions (Index
        ''' - 1) * PageSize + 1 through Index * PageSize: with size 20, page 2 takes items 21 to 40,
        ''' and an index past the last page gives an empty result. The copy goes through Add, so it
        ''' gets its own keys, the default page size and sort settings, and a page index of 1.
        ''' </summary>
        Public ReadOnly Property Page(ByVal Index As Integer) As WebCatalogResult
            Get
                iPageIndex = Index
                Dim x As Integer
                Page = New WebCatalogResult
                For x = 1 To iList.Count
                    If x >= ((Index * iPageSize) - iPageSize + 1) And x <= (Index * iPageSize) Then
                        Page.Add(CType(iList.Item(x), WebCatalogItem))
                    End If
                Next
            End Get
        End Property

        ''' <summary>
        ''' True when a filter has removed at least one item from the working list.
        ''' </summary>
        Public ReadOnly Property FiltersEnabled() As Boolean
            Get
                FiltersEnabled = IIf(iListUnfiltered.Count <> iList.Count, True, False)
            End Get
        End Property
        ''' <summary>
        ''' Gathers the distinct, non-empty names from the filtered list, in list order, as filter
        ''' choices. Each name is also its own Collection key, so Contains skips repeats. Collection
        ''' keys compare without regard to case, so names that differ only in case collapse to the
        ''' first one seen.
        ''' </summary>
        Public Function FilterList_Names(ByVal InfoSrcPriority As PriorizedInformationSources) As Collection
            FilterList_Names = New Collection
            For Each x As WebCatalogItem In iList
                If Not FilterList_Names.Contains(x.Name(InfoSrcPriority)) And x.Name(InfoSrcPriority).Length > 0 Then FilterList_Names.Add(x.Name(InfoSrcPriority), x.Name(InfoSrcPriority))
            Next
        End Function
        ''' <summary>
        ''' Same approach as FilterList_Names, using the brand chosen by InfoSrcPriority.
        ''' </summary>
        Public Function FilterList_Brands(ByVal InfoSrcPriority As PriorizedInformationSources) As Collection
            FilterList_Brands = New Collection
            For Each x As WebCatalogItem In iList
                If Not FilterList_Brands.Contains(x.Brand(InfoSrcPriority)) And x.Brand(InfoSrcPriority).Length > 0 Then FilterList_Brands.Add(x.Brand(InfoSrcPriority), x.Brand(InfoSrcPriority))
            Next
        End Function

        ''' <summary>
        ''' Same distinct, non-empty gathering, over the additional technical information text.
        ''' </summary>
        Public Function FilterList_AdditionalInfo() As Collection
            FilterList_AdditionalInfo = New Collection
            For Each x As WebCatalogItem In iList
                If Not FilterList_AdditionalInfo.Contains(x.TechnicalInformations.AdditionalInfo) And x.TechnicalInformations.AdditionalInfo.Length > 0 Then FilterList_AdditionalInfo.Add(x.TechnicalInformations.AdditionalInfo, x.TechnicalInformations.AdditionalInfo)
            Next
        End Function
        ''' <summary>
        ''' Starts again from the full list, so filters never build up across calls. Within one call
        ''' the criteria combine with And: an item must pass every enabled criterion. Inside the
        ''' name and brand lists, matching any one Like pattern keeps the item, and an empty list
        ''' turns that criterion off.
        ''' </summary>
        Public Sub FilterApply(ByVal FilterBrands As Collection, ByVal FilterNames As Collection, ByVal OnlyInSystem As Boolean, ByVal OnlyOnStock As Boolean, ByVal cf As WEB2Configuration)
            Me.PageIndex = 1
            FilterReset(cf)
            For Each x As WebCatalogItem In iList
                'Filtrovaci kriterium podle nazvu
                If FilterNames.Count > 0 Then
                    For Each y As String In FilterNames
                        If x.Name(cf.InformationSourcePriorityNames) Like y Then
                            ' Jumping to the label skips the removal below.
                            GoTo ItemOK_NAME
                        End If
                    Next
                    If iList.Contains(x.ID) Then iList.Remove(x.ID)
ItemOK_NAME:        End If

                'Filtrovaci kriterium podle znacky
                If FilterBrands.Count > 0 Then
                    For Each y As String In FilterBrands
                        If x.Brand(cf.InformationSourcePriorityBrands) Like y Then
                            GoTo ItemOK_BRAND
                        End If
                    Next
                    ' The Contains guard matters from here on: the name criterion may already have
                    ' removed this item, and removing an absent key throws.
                    If iList.Contains(x.ID) Then iList.Remove(x.ID)
ItemOK_BRAND:       End If

                'Filtrovaci kriterium podle priznaku, ze se k polozce vaze polozka z naseho sortimentu
                If OnlyInSystem = True Then
                    If Not x.CatalogItem.Valid Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If

                'Filtrovaci kriterium podle priznaku, ze polozka je skladem
                If OnlyOnStock = True Then
                    ' An item counts as out of stock only when all five availability figures are
                    ' below 0.1. A figure of 0.1 or more at any single warehouse or the supplier
                    ' keeps it.
                    If x.CatalogItem.StavySkladu.Sklad_Hlavni_Dispozice < 0.1 _
                    And x.CatalogItem.StavySkladu.Sklad_1_Dispozice < 0.1 _
                    And x.CatalogItem.StavySkladu.Sklad_2_Dispozice < 0.1 _
                    And x.CatalogItem.StavySkladu.Sklad_3_Dispozice < 0.1 _
                    And x.CatalogItem.StavySkladu.Sklad_Dodavatel_Dispozice < 0.1 Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If
            Next
            ' Sorts with the order and mode stored by the last Sort call.
            Me.Sort(iSortOrder, iSortMode, cf)
        End Sub
        ''' <summary>
        ''' Each criterion here is a single Like pattern switched on by its flag, and an item must
        ''' pass all enabled ones. Unlike the other overload, stock is judged by
        ''' StavySkladu.IsOnStock(True) instead of fixed thresholds.
        ''' </summary>
        Public Sub FilterApply(ByVal FilterName As Boolean, ByVal Name As String, ByVal FilterBrand As Boolean, ByVal Brand As String, ByVal FilterAdditionalInfo As Boolean, ByVal AdditionalInfo As String, ByVal FilterOnStockOnly As Boolean, ByVal cf As WEB2Configuration)
            Me.PageIndex = 1
            FilterReset(cf)
            For Each x As WebCatalogItem In iList

                'Filtrovaci kriterium podle nazvu
                If FilterName = True Then
                    If Not x.Name(cf.InformationSourcePriorityNames) Like Name Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If

                'Filtrovaci kriterium podle znacky
                If FilterBrand = True Then
                    If Not x.Brand(cf.InformationSourcePriorityBrands) Like Brand Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If

                'Filtrovaci kriterium podle doplnujicich informaci
                If FilterAdditionalInfo = True Then
                    If Not x.TechnicalInformations.AdditionalInfo Like AdditionalInfo Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If

                'Filtrovaci kriterium podle priznaku, ze polozka je skladem
                If FilterOnStockOnly = True Then
                    If Not x.CatalogItem.StavySkladu.IsOnStock(True) Then
                        If iList.Contains(x.ID) Then iList.Remove(x.ID)
                    End If
                End If

            Next
            Me.Sort(iSortOrder, iSortMode, cf)
        End Sub
        ''' <summary>
        ''' Starts from the full list sorted by FilterReset and then only removes items. It does not
        ''' sort again, and removal keeps the remaining order.
        ''' </summary>
        Public Sub FilterDorvonia(ByVal cf As WEB2Configuration)
            Dim StockOK As Boolean
            Me.PageIndex = 1
            FilterReset(cf)
            For Each x As WebCatalogItem In iList
                If Not x.TecDocItem.HideWhenOutOfStock Then
                    GoTo FilterOK
                Else
                    ' An item marked HideWhenOutOfStock is removed only if neither own stock nor
                    ' DorvoniaStockState shows stock and it has no partlist groups.
                    StockOK = x.CatalogItem.StavySkladu.IsOnStock(True) Or x.TecDocItem.DorvoniaStockState > 0
                    If Not StockOK And x.TecDocItem.PartlistGroups.Count = 0 Then
                        ' No Contains check is needed: this is the only criterion, so the item is
                        ' still present after FilterReset.
                        iList.Remove(x.ID)
                    End If
                End If
FilterOK:
            Next
        End Sub
        ''' <summary>
        ''' Clears the working list and refills it from iListUnfiltered, keyed by x.ID, so any
        ''' earlier filter is dropped. It then sorts with the stored order and mode.
        ''' </summary>
        Public Sub FilterReset(ByVal cf As WEB2Configuration)
            iList.Clear()
            For Each x As WebCatalogItem In iListUnfiltered
                iList.Add(x, x.ID)
            Next
            Me.Sort(iSortOrder, iSortMode, cf)
        End Sub


        ''' <summary>
        ''' Each item gets a composite string key in a SortedList whose values are item IDs, and
        ''' iList is rebuilt in key order. Order and Mode are stored first, so later filters reuse
        ''' them even if sorting fails. An exception is shown in a message box, and iList keeps its
        ''' old contents because it is replaced only at the end.
        ''' </summary>
        Public Sub Sort(ByVal Order As WebCatalogItemSortOrder, ByVal Mode As WebCatalogItemSortMode, ByVal cf As WEB2Configuration)
            Try
                iSortOrder = Order
                iSortMode = Mode

                Dim s As String
                Dim sOrderPreviousItem As String
                Dim cResult As Collection
                Dim slMapa As New SortedList
                For Each x As WebCatalogItem In iList
                    Select Case Mode
                        Case WebCatalogItemSortMode.VazbaSystemu_StavSkladu_KodPolozky
                            ' A leading 0 for items with a catalog group (IDSkupina > 0) and 1 for
                            ' the rest puts linked items first. The trailing __ and ID make each
                            ' key unique, which matters because SortedList.Add throws on a
                            ' duplicate key. All parts are compared as text.
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.CatalogItem.StavySkladu.OnStockSortValue & "_" & x.CatalogItem.KodSkupiny & "_" & "__" & x.ID, x.ID)
                        Case WebCatalogItemSortMode.StavSkladu_KodPolozky
                            ' Builds exactly the same key as the case above, so both modes give
                            ' the same order.
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.CatalogItem.StavySkladu.OnStockSortValue & "_" & x.CatalogItem.KodSkupiny & "_" & "__" & x.ID, x.ID)
                        Case WebCatalogItemSortMode.VazbaSystemu_KodPolozky
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.CatalogItem.KodSkupiny & "_" & "__" & x.ID, x.ID)

                        Case WebCatalogItemSortMode.VazbaSystemu_StavSkladu_KodTecDoc
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.CatalogItem.StavySkladu.OnStockSortValue & "_" & x.TecDocItem.ArticleNo & "_" & "__" & x.ID, x.ID)
                        Case WebCatalogItemSortMode.StavSkladu_KodTecDoc
                            ' Same key as VazbaSystemu_StavSkladu_KodTecDoc, so these two modes
                            ' also sort alike.
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.CatalogItem.StavySkladu.OnStockSortValue & "_" & x.TecDocItem.ArticleNo & "_" & "__" & x.ID, x.ID)
                        Case WebCatalogItemSortMode.VazbaSystemu_KodTecDoc
                            slMapa.Add(IIf(x.CatalogItem.IDSkupina > 0, 0, 1) & "_" & x.TecDocItem.ArticleNo & "_" & "__" & x.ID, x.ID)

                        Case WebCatalogItemSortMode.Znacka
                            ' Spaces are removed from the brand, so differences in spacing do not
                            ' change the order.
                            slMapa.Add(Replace(x.Brand(cf.InformationSourcePriorityBrands), " ", "") & "___" & x.ID, x.ID)

                        Case WebCatalogItemSortMode.Znacka_KodPolozky
                            slMapa.Add(Replace(x.Brand(cf.InformationSourcePriorityBrands), " ", "") & "_" & x.CatalogItem.KodSkupiny & "___" & x.ID, x.ID)

                        Case WebCatalogItemSortMode.KodTecDoc
                            slMapa.Add(x.TecDocItem.ArticleNo & "___" & x.ID, x.ID)

                    End Select
                Next

                cResult = New Collection
                sOrderPreviousItem = ""
                ' SortedList returns values in ascending key order.
                For Each s In slMapa.Values
                    If Order = WebCatalogItemSortOrder.Ascending Then
                        ' ItemByID reads the old iList, which is still in place, so each ID must
                        ' already be a key there.
                        cResult.Add(Me.ItemByID(s), s)
                    Else
                        'Desc
                        If sOrderPreviousItem.Length > 0 Then
                            ' The third argument of Collection.Add is Before, so each item goes in
                            ' front of the one added just before it. Keys A, B, C give A, then B
                            ' A, then C B A.
                            cResult.Add(Me.ItemByID(s), s, sOrderPreviousItem)
                        Else
                            cResult.Add(Me.ItemByID(s), s)
                        End If
                    End If
                    sOrderPreviousItem = s
                Next

                iList = cResult

            Catch ex As Exception
                MsgBox(Err.Description)
            End Try

        End Sub


        ''' <summary>
        ''' Timing values for the separate data sources; this class only stores them for callers.
        ''' </summary>
        Private iResultTimeTecDoc As Long
        Private iResultTimeTecDocAdditional As Long
        Private iResultTimeSystem As Long
        Private iResultTimeSystemAdditional As Long
        Private iResultTimeCross As Long
        Public Property ResultTimeTecDoc() As Long
            Get
                ResultTimeTecDoc = iResultTimeTecDoc
            End Get
            Set(ByVal value As Long)
                iResultTimeTecDoc = value
            End Set
        End Property
        Public Property ResultTimeTecDocAdditional() As Long
            Get
                ResultTimeTecDocAdditional = iResultTimeTecDocAdditional
            End Get
            Set(ByVal value As Long)
                iResultTimeTecDocAdditional = value
            End Set
        End Property
        Public Property ResultTimeSystem() As Long
            Get
                ResultTimeSystem = iResultTimeSystem
            End Get
            Set(ByVal value As Long)
                iResultTimeSystem = value
            End Set
        End Property
        Public Property ResultTimeSystemAdditional() As Long
            Get
                ResultTimeSystemAdditional = iResultTimeSystemAdditional
            End Get
            Set(ByVal value As Long)
                iResultTimeSystemAdditional = value
            End Set
        End Property
        Public Property ResultTimeCross() As Long
            Get
                ResultTimeCross = iResultTimeCross
            End Get
            Set(ByVal value As Long)
                iResultTimeCross = value
            End Set
        End Property

        ''' <summary>
        ''' Visits only the items in the current filtered list.
        ''' </summary>
        Public Sub AlternateViewTypePrice(ByVal Type As PriceViewTypes)
            For x As Integer = 1 To Me.Count
                Me.Item(x).ViewTypePrice = Type
            Next
        End Sub
        ''' <summary>
        ''' Same as AlternateViewTypePrice, for the item view type.
        ''' </summary>
        Public Sub AlternateViewTypeItem(ByVal Type As ItemViewTypes)
            For x As Integer = 1 To Me.Count
                Me.Item(x).ViewTypeItem = Type
            Next
        End Sub
    End Class
End Namespace
