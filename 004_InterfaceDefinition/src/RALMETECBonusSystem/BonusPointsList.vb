' Keeps BonusPoint entries in a VB Collection keyed by the ID's text, so each ID appears once.
' Entries are read back by 1-based position.
Namespace RALMETECBonusSystem
<Serializable()> _
Public Class BonusPointsList
    Private iList As New Collection

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECBonusSystem.BonusPoint)
        ' Adding an entry whose ID is already stored does nothing, and the earlier entry stays.
        If Not iList.Contains(Item.ID) Then
            iList.Add(Item, Item.ID)
        End If
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal Index As Integer) As BonusPoint
        Get
            Return iList.Item(Index)
        End Get
    End Property
End Class
End Namespace
