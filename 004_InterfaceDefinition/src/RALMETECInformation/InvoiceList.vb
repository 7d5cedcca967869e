' Holds Invoice objects in a VB Collection keyed "KEY_" plus the invoice ID, skipping repeats. It
' offers 1-based positional access and an ID lookup that returns Nothing when the ID is absent.
Namespace RALMETECInformation
''' <summary>
''' Typed collection of Invoice items
''' </summary>
<Serializable()> _
Public Class InvoiceList
    Private iList As New Collection

    Public ReadOnly Property Count()
        Get
            Return iList.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal Index As Integer) As Invoice
        Get
            Return iList.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' ID is an Integer while Invoice.ID is a Long, so only invoices whose ID fits in an Integer
    ''' can be found here. The key text, for example "KEY_300", is the same for both types.
    ''' </summary>
    Public ReadOnly Property ItemById(ByVal ID As Integer) As Invoice
        Get
            If iList.Contains("KEY_" & ID.ToString) Then
                Return iList.Item("KEY_" & ID.ToString)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub Add(ByVal Item As InterfaceDefinition.RALMETECInformation.Invoice)
        If Not iList.Contains("KEY_" & Item.ID) Then
            iList.Add(Item, "KEY_" & Item.ID)
        End If
    End Sub

End Class
End Namespace
