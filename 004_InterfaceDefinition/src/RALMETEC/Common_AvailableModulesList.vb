' Lists the available modules, keyed by module key so each key appears once, with items kept in
' insertion order. For Each uses the Collection's enumerator returned by GetEnumerator. MoveNext,
' Reset and Current keep a separate position that is used only when they are called directly.
Namespace RALMETEC
<Serializable()> Public Class AIS_Common_AvailableModulesList
    Implements System.Collections.IEnumerator, System.Collections.IEnumerable
    Private iList As New Collection
    Private position As Integer = -1

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property


    Public Sub Add(ByVal Item As AIS_Commnon_AvailableModuleItem)
        ' Keys arrive already upper-cased from the item, so "abc" and "ABC" map to one entry and
        ' the second Add is ignored.
        If Not iList.Contains(Item.ModuleKey) Then
            iList.Add(Item, Item.ModuleKey)
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_Commnon_AvailableModuleItem
        Get
            ' The index is 1-based, and an index outside 1..Count throws.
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
            ' After the first MoveNext, position is 0, and adding 1 gives the Collection's 1-based
            ' position of the first item.
            Return iList.Item(position + 1)
        End Get
    End Property


    Public Function GetEnumerator() As System.Collections.IEnumerator _
                Implements System.Collections.IEnumerable.GetEnumerator
        Return iList.GetEnumerator
    End Function

End Class


<Serializable()> Public Class AIS_Commnon_AvailableModuleItem
    Private iModuleKey As String = ""
    Private iModuleDescription As String = ""

    Public Sub New(ByVal ModulKey As String, _
                   ByVal ModuleDesc As String)
        ' ToUpper uses the current culture, and a Nothing key throws a NullReferenceException
        ' here.
        iModuleKey = ModulKey.ToUpper()
        iModuleDescription = ModuleDesc
    End Sub

    Public ReadOnly Property ModuleKey() As String
        Get
            Return iModuleKey
        End Get
    End Property
    Public ReadOnly Property ModuleDescription() As String
        Get
            Return iModuleDescription
        End Get
    End Property

End Class
End Namespace
