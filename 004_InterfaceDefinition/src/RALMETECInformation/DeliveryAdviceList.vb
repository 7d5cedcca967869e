' Holds DeliveryAdvice objects in a VB Collection under string keys made of "KEY_" plus the ID.
' They can be fetched by 1-based position or by ID, and a second advice with the same ID is
' ignored.
Namespace RALMETECInformation
<Serializable()> _
    Public Class DeliveryAdviceList
    Private iList As Microsoft.VisualBasic.Collection


    Public Sub New()
        iList = New Microsoft.VisualBasic.Collection()
    End Sub

    Public ReadOnly Property Count()
        Get
            Return iList.Count()
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As DeliveryAdvice
        Get
            Return CType(iList.Item(Index), DeliveryAdvice)
        End Get
    End Property

    Public ReadOnly Property ItemById(ByVal ID As Integer) As DeliveryAdvice
        Get
            ' An ID of 7 becomes the key "KEY_7", matching Add; a missing key returns Nothing
            ' instead of throwing.
            If iList.Contains("KEY_" & ID) Then Return CType(iList.Item("KEY_" & ID), DeliveryAdvice) Else Return Nothing
        End Get
    End Property

    Public Sub Add(ByVal Item As DeliveryAdvice)
        If Not iList.Contains("KEY_" & Item.ID) Then iList.Add(Item, "KEY_" & Item.ID)
    End Sub

End Class
End Namespace
