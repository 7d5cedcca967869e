' Collects catalog item prices keyed by IDProdukt followed by "_KEY", keeping only the first price
' added for each product. Looking a price up by product ID never raises an error: a missing ID
' yields a new CatalogItemPrice built with -1.
Namespace RALMETEC

    <Serializable()> Public Class CatalogItemPriceResult

        Private iList As Microsoft.VisualBasic.Collection

        Sub New()
            iList = New Collection
        End Sub

        Public Sub Add(ByVal Item As CatalogItemPrice)
            If iList.Contains(Item.IDProdukt & "_KEY") = False Then
                iList.Add(Item, Item.IDProdukt & "_KEY")
            End If
        End Sub
        ''' <summary>
        ''' Positional access is 1-based, so valid indexes run from 1 to Count.
        ''' </summary>
        Default ReadOnly Property Item(ByVal index As Integer) As CatalogItemPrice
            Get
                Return CType(iList.Item(index), CatalogItemPrice)
            End Get
        End Property

        ReadOnly Property ItemByIDProdukt(ByVal IDProdukt As Integer) As CatalogItemPrice
            Get
                If iList.Contains(IDProdukt & "_KEY") Then
                    Return CType(iList.Item(IDProdukt & "_KEY"), CatalogItemPrice)
                Else
                    Return New CatalogItemPrice(-1)
                End If
            End Get
        End Property


        ReadOnly Property Count
            Get
                Return iList.Count
            End Get
        End Property
    End Class

End Namespace
