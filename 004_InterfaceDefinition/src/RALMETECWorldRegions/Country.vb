Namespace RALMETECWorldRegions
''' <summary>
''' Kolekce Stav
''' </summary>
''' <remarks></remarks>
Public Class CountryList

    ''' <summary>
    ''' Keyed by the ID converted to text. Adding an ID that is already present is ignored, so the
    ''' first country stays.
    ''' </summary>
    Private iList As New Collection

    ''' <summary>
    ''' Prida prvek do kolekce Zeme
    ''' </summary>
    ''' <param name="Item">Pridany prvek</param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal Item As RALMETECWorldRegions.Country)
        If Not iList.Contains(CStr(Item.ID)) Then
            iList.Add(Item, CStr(Item.ID))
        End If
    End Sub

    ''' <summary>
    ''' Vraci pocet prvku v kolekci Zeme
    ''' </summary>
    ''' <value>Pocet prvku v kolekci Zeme</value>
    ''' <returns>Integer - pocet</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    ''' <summary>
    ''' Index is the 1-based position in insertion order, not the country ID. An Integer argument
    ''' never looks up by key.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As RALMETECWorldRegions.Country
        Get
            Return CType(iList(Index), RALMETECWorldRegions.Country)
        End Get
    End Property

End Class

''' <summary>
''' Polozka kolekce Zeme
''' </summary>
''' <remarks></remarks>
Public Class Country

    Private iID As Integer = -1
    Private iNazev As String = ""

    Public Sub New(ByVal ID As Integer, ByVal Nazev As String)
        iID = ID
        iNazev = Nazev
    End Sub

    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ReadOnly Property Nazev() As String
        Get
            Return iNazev
        End Get
    End Property

End Class
End Namespace
