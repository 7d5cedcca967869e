' Keeps price records in a VB Collection keyed by product ID plus the suffix "_KEY". Each product
' has at most one price, and a lookup by an unknown ID falls back to a placeholder.
Namespace RALMETEC
Public Class CatlogItemPriceList
    Private iList As New Collection

    Public Sub Add(ByVal Item As CatalogItemPrice)
        ' Product 42 is stored under "42_KEY". A second price for the same product is ignored and
        ' the first one stays.
        If Not iList.Contains(Item.IDProdukt & "_KEY") Then
            iList.Add(Item, Item.IDProdukt & "_KEY")
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As CatalogItemPrice
        Get
            Return iList.Item(index)
        End Get
    End Property

    Public ReadOnly Property ItemByIDProdukt(ByVal IDProdukt As Integer) As CatalogItemPrice
        Get
            If iList.Contains(IDProdukt & "_KEY") Then
                Return iList.Item(IDProdukt & "_KEY")
            Else
                ' A missing ID yields a new price with IDProdukt -1 rather than an exception, and
                ' that object is not added to the list.
                Return New CatalogItemPrice(-1)
            End If
        End Get
    End Property

    Public ReadOnly Property Count()
        Get
            Return iList.Count
        End Get
    End Property

End Class
End Namespace
