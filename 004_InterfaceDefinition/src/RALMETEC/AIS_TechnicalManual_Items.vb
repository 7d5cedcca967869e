' Models a three-level technical manual tree: the list holds manual groups, each group holds
' subgroups, and each subgroup holds manual items. Each level keys a child as "KEY_" plus the
' child's ID, so Add ignores a repeated ID. Children are reached by 1-based position or by ID, and
' an ID that is absent raises an error from the Collection. Each container class also implements
' IEnumerator with its own position cursor. For Each, however, goes through GetEnumerator, which
' returns the inner Collection's enumerator, so only direct calls to MoveNext and Reset move that
' cursor.
#Region " Imports "

Imports Microsoft.VisualBasic

#End Region

Namespace RALMETEC

#Region " AIS_TechnicalManual_List   ==>  List of ManualGroup"

    ''' <summary>
    ''' Top level of the tree, holding manual groups keyed by ManualGroupID.
    ''' </summary>
    <Serializable()> Public Class AIS_TechnicalManual_List
        Implements System.Collections.IEnumerator, System.Collections.IEnumerable

        Private iList As Microsoft.VisualBasic.Collection
        ''' <summary>
        ''' Cursor for the hand-written IEnumerator members, where -1 means before the first item.
        ''' The cursor is a field of the list itself, so every caller of MoveNext on the same
        ''' instance moves the same cursor.
        ''' </summary>
        Private position As Integer = -1

        Sub New()
            iList = New Collection
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        ''' <summary>
        ''' Skips a group whose ManualGroupID is already keyed. The first instance added stays the
        ''' one that ItemByID and the indexer return.
        ''' </summary>
        Public Sub Add(ByVal Item As AIS_TechnicalManuals_ManualGroups)
            If iList.Contains("KEY_" & Item.ManualGroupID) = False Then
                iList.Add(Item, "KEY_" & Item.ManualGroupID)
            End If
        End Sub
        ''' <summary>
        ''' Access is 1-based: Index 0 or an Index above Count raises an error.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_TechnicalManuals_ManualGroups
            Get
                Return iList.Item(Index)
            End Get
        End Property
        ''' <summary>
        ''' GroupID 3 looks up "KEY_3". An unknown ID raises an error instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal GroupID As Integer) As AIS_TechnicalManuals_ManualGroups
            Get
                Return iList.Item("KEY_" & GroupID)
            End Get
        End Property

        ''' <summary>
        ''' Advances the zero-based cursor and reports whether it still points at an item. With 2
        ''' items, the calls return True, True, then False as position goes 0, 1, 2.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        ''' <summary>
        ''' Adds 1 to turn the zero-based cursor into the Collection's 1-based index, so position 0
        ''' yields the first item. Read before the first MoveNext, at position -1, it asks for index
        ''' 0 and raises an error.
        ''' </summary>
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return iList.Item(position + 1)
            End Get
        End Property
        ''' <summary>
        ''' For Each uses this method. It returns the Collection's own enumerator, which leaves the
        ''' position field above untouched.
        ''' </summary>
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " Technical Manual  ==>  ManualGroups"

    ''' <summary>
    ''' Middle level: a named group that owns subgroups keyed by ManualSubGroupID. It follows the
    ''' same add, lookup and enumeration rules as the list.
    ''' </summary>
    <Serializable()> Public Class AIS_TechnicalManuals_ManualGroups
        Implements System.Collections.IEnumerator, System.Collections.IEnumerable

        ''' <summary>
        ''' Set once in the constructor. ManualGroupID is the key the parent list files this group
        ''' under.
        ''' </summary>
        Private iManualGroupID As Integer
        Private iManualGroupName As String

        Private iList As Microsoft.VisualBasic.Collection
        Private position As Integer = -1

        Public Sub New(ByVal GroupID As Integer, ByVal GroupName As String)
            iManualGroupID = GroupID
            iManualGroupName = GroupName
            iList = New Collection
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        Public ReadOnly Property ManualGroupName() As String
            Get
                Return iManualGroupName
            End Get
        End Property
        Public ReadOnly Property ManualGroupID() As Integer
            Get
                Return iManualGroupID
            End Get
        End Property

        ''' <summary>
        ''' A repeated ManualSubGroupID is ignored, and the first subgroup is kept.
        ''' </summary>
        Public Sub Add(ByVal Item As AIS_TechnicalManuals_ManualSubGroups)
            If iList.Contains("KEY_" & Item.ManualSubGroupID) = False Then
                iList.Add(Item, "KEY_" & Item.ManualSubGroupID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_TechnicalManuals_ManualSubGroups
            Get
                Return iList.Item(Index)
            End Get
        End Property
        Public ReadOnly Property ItemByID(ByVal SubGroupID As Integer) As AIS_TechnicalManuals_ManualSubGroups
            Get
                Return iList.Item("KEY_" & SubGroupID)
            End Get
        End Property

        ''' <summary>
        ''' Uses the same cursor scheme as the list: a zero-based position, read through Current as
        ''' position + 1.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return iList.Item(position + 1)
            End Get
        End Property
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " Technical Manual  ==>  ManualSubGroups"

    ''' <summary>
    ''' Bottom container: a named subgroup that owns manual items keyed by ManualID.
    ''' </summary>
    <Serializable()> Public Class AIS_TechnicalManuals_ManualSubGroups
        Implements System.Collections.IEnumerator, System.Collections.IEnumerable

        Private iManualSubGroupID As Integer = -1
        Private iManualSubGroupName As String = ""

        Private iList As Microsoft.VisualBasic.Collection
        Private position As Integer = -1

        Public Sub New(ByVal SubGroupID As Integer, ByVal SubGroupName As String)
            iManualSubGroupID = SubGroupID
            iManualSubGroupName = SubGroupName
            iList = New Collection
        End Sub

        Public ReadOnly Property ManualSubGroupID() As Integer
            Get
                Return iManualSubGroupID
            End Get
        End Property
        Public ReadOnly Property ManualSubGroupName() As String
            Get
                Return iManualSubGroupName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>
        ''' A repeated ManualID is skipped silently.
        ''' </summary>
        Public Sub Add(ByVal Item As AIS_TechnicalManuals_ManualItem)
            If iList.Contains("KEY_" & Item.ManualID) = False Then
                iList.Add(Item, "KEY_" & Item.ManualID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_TechnicalManuals_ManualItem
            Get
                Return iList.Item(Index)
            End Get
        End Property
        Public ReadOnly Property ItemByID(ByVal ManualID As Integer) As AIS_TechnicalManuals_ManualItem
            Get
                Return iList.Item("KEY_" & ManualID)
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        ''' <summary>
        ''' Position + 1 maps to the 1-based Collection index, so this needs a prior True from
        ''' MoveNext.
        ''' </summary>
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return iList.Item(position + 1)
            End Get
        End Property
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " AIS_TechnicalManuals_ManualItem"

    ''' <summary>
    ''' Leaf of the tree. ManualID is the key its subgroup stores it under, and the constructor
    ''' always replaces the -1 and empty-string initialisers.
    ''' </summary>
    <Serializable()> Public Class AIS_TechnicalManuals_ManualItem

        Private iManualID As Integer = -1
        Private iManualName As String = ""
        Private iManualDescription As String = ""

        Public Sub New(ByVal ManualID As Integer, ByVal ManualName As String, ByVal ManualDescription As String)
            iManualID = ManualID
            iManualName = ManualName
            iManualDescription = ManualDescription
        End Sub

        Public ReadOnly Property ManualID() As Integer
            Get
                Return iManualID
            End Get
        End Property
        Public ReadOnly Property ManualName() As String
            Get
                Return iManualName
            End Get
        End Property
        Public ReadOnly Property ManualDescription() As String
            Get
                Return iManualDescription
            End Get
        End Property

    End Class

#End Region

End Namespace
