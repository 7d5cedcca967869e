Imports System.Collections.ObjectModel

Namespace RALMETECNews
<Serializable()> _
Public Class NewsList

    ''' <summary>
    ''' Kolekce položek banneru
    ''' </summary>
    ''' <remarks></remarks>
    Private iList As New Collection

    ''' <summary>
    ''' Vrací velikost kolekce položek banneru
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Položka banneru podle indexu
    ''' </summary>
    ''' <param name="Index">index položky</param>
    ''' <value></value>
    ''' <returns>Položka banneru</returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETECNews.NewsItem
        Get
            Return CType(iList(Index), RALMETECNews.NewsItem)
        End Get
    End Property

    ''' <summary>
    ''' Přidá položku banneru do kolekce
    ''' </summary>
    ''' <param name="Item">Položka banneru</param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal Item As RALMETECNews.NewsItem)
        ' Duplicate IDs are ignored, so the first item with that ID stays.
        If Not iList.Contains(CStr(Item.ID)) Then
            iList.Add(Item, CStr(Item.ID))
        End If
    End Sub

    ''' <summary>
    ''' Vrací filtrovanou kolekci položek banneru
    ''' </summary>
    ''' <param name="Filter"></param>
    ''' <param name="OrFilter"></param>
    ''' <param name="ViewOpts"></param>
    ''' <value></value>
    ''' <returns>Kolekce RALMETECNews.NewsList</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FilteredList(ByVal Filter As RALMETECNews.NewsItemType, ByVal OrFilter As RALMETECNews.NewsItemType, ByVal ViewOpts As RALMETECNews.NewsItemViewOptions)
        Get
            ' Builds a new NewsList holding the same item objects, not copies, in source order.
            ' The property is declared without a type, so callers receive Object.
            Dim Nl As New NewsList
            For i As Integer = 1 To iList.Count
                ' An item passes when its Type equals either filter. Pass the same value twice to
                ' filter on a single type.
                If Me(i).Type = Filter Or Me(i).Type = OrFilter Then
                    ' JustInside and JustOnLogin each also let Everywhere items through. Any other
                    ' option, including Everywhere, keeps every type-matched item.
                    Select Case ViewOpts
                        Case RALMETECNews.NewsItemViewOptions.JustInside
                            If Me(i).InfoType = RALMETECNews.NewsItemViewOptions.Everywhere Or Me(i).InfoType = RALMETECNews.NewsItemViewOptions.JustInside Then
                                Nl.Add(Me(i))
                            End If
                        Case RALMETECNews.NewsItemViewOptions.JustOnLogin
                            If Me(i).InfoType = RALMETECNews.NewsItemViewOptions.Everywhere Or Me(i).InfoType = RALMETECNews.NewsItemViewOptions.JustOnLogin Then
                                Nl.Add(Me(i))
                            End If
                        Case Else
                            Nl.Add(Me(i))
                    End Select

                End If
            Next

            Return Nl
        End Get
    End Property

End Class

''' <summary>
''' Položka banneru
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class NewsItem

    Private iID As Integer = -1
    Private iType As RALMETECNews.NewsItemType = RALMETECNews.NewsItemType._NA
    ''' <summary>
    ''' Nothing here means Date.MinValue until the constructor sets the dates.
    ''' </summary>
    Private iDateStart As Date = Nothing
    Private iDateEnd As Date = Nothing
    Private iName As String = ""
    Private iDescription As String = ""
    ''' <summary>
    ''' The constructor does not set this, so it starts as an empty result until assigned.
    ''' </summary>
    Private iActionItems As New InterfaceDefinition.RALMETEC.WebCatalogResult()
    Private iInfoType As RALMETECNews.NewsItemViewOptions = RALMETECNews.NewsItemViewOptions.Everywhere
    Private iBannerImage As New RALMETEC.CatalogItemImage(-1)
    Private iBannerImageSmall As New RALMETEC.CatalogItemImage(-1)

    Public Sub New(ByVal ID As Integer, ByVal Type As RALMETECNews.NewsItemType, ByVal InfoType As RALMETECNews.NewsItemViewOptions, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal Name As String, ByVal Description As String, ByVal BannerImage As RALMETEC.CatalogItemImage, ByVal BannerImageSmall As RALMETEC.CatalogItemImage)
        iID = ID
        iType = Type
        iDateStart = DateStart
        iDateEnd = DateEnd
        iName = Name
        iDescription = Description
        iInfoType = InfoType
        iBannerImage = BannerImage
        iBannerImageSmall = BannerImageSmall
    End Sub

    ''' <summary>
    ''' Vrací ID položky
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ''' <summary>
    ''' Vrací typ banneru
    ''' </summary>
    ''' <value></value>
    ''' <returns>RALMETECNews.NewsItemType</returns>
    ''' <remarks></remarks>
    ReadOnly Property Type() As RALMETECNews.NewsItemType
        Get
            Return iType
        End Get
    End Property

    ''' <summary>
    ''' Vrací možnosti zobrazení
    ''' </summary>
    ''' <returns>RALMETECNews.NewsItemViewOptions</returns>
    ''' <remarks></remarks>
    ReadOnly Property InfoType() As RALMETECNews.NewsItemViewOptions
        Get
            Return iInfoType
        End Get
    End Property

    ''' <summary>
    ''' Vrací datum začátku platnosti položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>
    ReadOnly Property DateStart() As Date
        Get
            Return iDateStart
        End Get
    End Property

    ''' <summary>
    ''' Vrací datum konce platnosti položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>
    ReadOnly Property DateEnd() As Date
        Get
            Return iDateEnd
        End Get
    End Property

    ''' <summary>
    ''' Vrací název položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>string</returns>
    ''' <remarks></remarks>
    ReadOnly Property Name() As String
        Get
            Return iName
        End Get
    End Property

    ''' <summary>
    ''' Vrací popis položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    ReadOnly Property Description() As String
        Get
            Return iDescription
        End Get
    End Property

    ''' <summary>
    ''' Vrací obrázek položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>RALMETEC.CatalogItemImage</returns>
    ''' <remarks></remarks>
    ReadOnly Property BannerImage() As InterfaceDefinition.RALMETEC.CatalogItemImage
        Get
            Return iBannerImage
        End Get
    End Property

    ''' <summary>
    ''' Vrací malý obrázek položky
    ''' </summary>
    ''' <value></value>
    ''' <returns>RALMETEC.CatalogItemImage</returns>
    ''' <remarks></remarks>
    ReadOnly Property BannerImageSmall() As InterfaceDefinition.RALMETEC.CatalogItemImage
        Get
            Return iBannerImageSmall
        End Get
    End Property

    Property ActionItems() As InterfaceDefinition.RALMETEC.WebCatalogResult
        Get
            Return iActionItems
        End Get
        Set(ByVal Value As InterfaceDefinition.RALMETEC.WebCatalogResult)
            iActionItems = Value
        End Set
    End Property

    ReadOnly Property DaysToEnd() As Integer
        Get
            Try
                ' Whole days left until DateEnd, truncated toward zero. For example, 36 hours left
                ' gives 1 and 20 hours gives 0. After the end date the count goes negative, and an
                ' unset DateEnd (Date.MinValue) gives a large negative count.
                Dim CurrentTimeSpan As TimeSpan = New TimeSpan(iDateEnd.Ticks - Now.Ticks)
                Return CurrentTimeSpan.Days
            Catch
                ' Any exception while computing the span yields 0.
                Return 0
            End Try
        End Get
    End Property
End Class
End Namespace
