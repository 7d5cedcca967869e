' Holds main groups of adjustment data in a VB Collection keyed by group ID, so each ID is stored
' once and items keep insertion order. The list implements both IEnumerable and IEnumerator. For
' Each goes through GetEnumerator, which hands out the Collection's own enumerator. The position
' field is used only when MoveNext, Reset and Current are called directly.
Namespace RALMETEC
<Serializable()> Public Class AIS_AdjustmentData_MainGroupList
    Implements System.Collections.IEnumerator, System.Collections.IEnumerable
    Private iList As New Collection
    Private position As Integer = -1

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property


    Public Sub Add(ByVal Item As AIS_AdjustmentData_MainGroupItem)
        ' The integer ID becomes the string key, so a second item with the same ID is dropped
        ' without notice and the first one stays.
        If Not iList.Contains(Item.MainGroupID) Then
            iList.Add(Item, Item.MainGroupID)
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_AdjustmentData_MainGroupItem
        Get
            ' Index is 1-based, as Collection positions are, and an index outside 1..Count throws.
            Return iList.Item(Index)
        End Get
    End Property


    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        position = position + 1
        Return (position < iList.Count())
    End Function


    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        position = -1
    End Sub


    Public ReadOnly Property Current() As Object Implements _
            System.Collections.IEnumerator.Current
        Get
            ' After the first MoveNext, position is 0, and adding 1 maps it to the Collection's
            ' 1-based position, so the first call returns item 1.
            Return iList.Item(position + 1)
        End Get
    End Property


    Public Function GetEnumerator() As System.Collections.IEnumerator _
                Implements System.Collections.IEnumerable.GetEnumerator
        Return iList.GetEnumerator
    End Function

End Class


<Serializable()> Public Class AIS_AdjustmentData_MainGroupItem
    Private iMainGroupID As String = ""
    Private iMainGroupDesc As String = ""

    Public Sub New(ByVal MainGroupID As Integer, _
                   ByVal MainGroupDesc As String)
        ' The ID is kept in a String field and turned back into an Integer by the MainGroupID
        ' getter.
        iMainGroupID = MainGroupID
        iMainGroupDesc = MainGroupDesc
    End Sub

    Public ReadOnly Property MainGroupID() As Integer
        Get
            Return iMainGroupID
        End Get
    End Property

    Public ReadOnly Property MainGroupDesc() As String
        Get
            Return iMainGroupDesc
        End Get
    End Property
End Class
End Namespace
