' Holds CustomerListItem objects in a Microsoft.VisualBasic.Collection keyed by each item's ID, so
' adding an item whose ID is already present does nothing.
Namespace RALMETECAdministrator
<Serializable()>
Public Class CustomerList
    Private iList As Microsoft.VisualBasic.Collection

    Public Sub New()
        iList = New Microsoft.VisualBasic.Collection()
    End Sub


    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count()
        End Get
    End Property

    Public Sub Add(ByVal Item As CustomerListItem)
        If Not iList.Contains(Item.ID) Then iList.Add(Item, Item.ID)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As CustomerListItem
        Get
            ' Index is 1-based, as for any VB Collection, and an out-of-range index throws.
            Return CType(iList.Item(Index), CustomerListItem)
        End Get
    End Property
End Class
End Namespace
