' Holds Order objects in a VB Collection keyed "KEY_" plus the order ID, skipping repeats. It
' offers 1-based positional access and an ID lookup that returns Nothing when the ID is absent.
Namespace RALMETECInformation
''' <summary>
''' Typed collection containint list of Order items
''' </summary>
<Serializable()> _
Public Class OrderList
    Private iList As New Collection

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal Index As Integer) As Order
        Get
            Return iList.Item(Index)
        End Get
    End Property

    Public ReadOnly Property ItemById(ByVal ID As Integer) As Order
        Get
            If iList.Contains("KEY_" & ID.ToString) Then
                Return iList.Item("KEY_" & ID.ToString)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECInformation.Order)
        ' An order whose ID is already present is ignored, so the first one added stays in the
        ' list.
        If Not iList.Contains("KEY_" & Item.ID) Then
            iList.Add(Item, "KEY_" & Item.ID)
        End If
    End Sub

End Class
End Namespace
