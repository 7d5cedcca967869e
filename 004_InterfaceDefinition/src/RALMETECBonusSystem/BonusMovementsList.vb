' Keeps BonusMovement records in a VB Collection keyed by the ID's text, skipping repeats. It
' exposes the count and 1-based positional access.
Namespace RALMETECBonusSystem
<Serializable()> _
Public Class BonusMovementsList
    Private iList As New Collection

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECBonusSystem.BonusMovement)
        ' A movement whose ID is already stored is silently dropped, so the first one added wins.
        If Not iList.Contains(Item.ID) Then
            iList.Add(Item, Item.ID)
        End If
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal Index As Integer) As BonusMovement
        Get
            Return iList.Item(Index)
        End Get
    End Property
End Class
End Namespace
