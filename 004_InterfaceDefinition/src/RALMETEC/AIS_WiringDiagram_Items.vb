#Region " Imports "

Imports Microsoft.VisualBasic

#End Region

Namespace RALMETEC

#Region " AIS_TechnicalManual_List   ==>  List of ManualGroup"

    ''' <summary>
    ''' Same three-level layout as the technical manual list: diagram groups hold subgroups, and
    ''' subgroups hold diagram items. Each level is keyed by "KEY_" plus the child's ID.
    ''' </summary>
    <Serializable()> Public Class AIS_WiringDiagram_List
        Implements System.Collections.IEnumerator, System.Collections.IEnumerable

        ''' <summary>
        ''' Backing store for the groups, keyed by "KEY_" plus the group ID. Collection positions
        ''' start at 1, so Item(1) is the first group added.
        ''' </summary>
        Private iList As Microsoft.VisualBasic.Collection
        ''' <summary>
        ''' Zero-based cursor used only by MoveNext, Reset and Current. The value -1 means before
        ''' the first element, and Current adds 1 to reach the Collection's 1-based position.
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
        ''' A group whose WiringDiagramGroupID is already stored is dropped without error, and the
        ''' first one is kept.
        ''' </summary>
        Public Sub Add(ByVal Item As AIS_WiringDiagram_DiagramGroups)
            ' The Contains test comes first because Collection.Add raises an error when the key
            ' already exists. Example: adding group 7 twice stores one entry under "KEY_7", and
            ' that entry is the first instance.
            If iList.Contains("KEY_" & Item.WiringDiagramGroupID) = False Then
                ' The key is a string built from the ID. This keeps lookup by ID apart from the
                ' Integer overload of Collection.Item, which reads its argument as a position.
                iList.Add(Item, "KEY_" & Item.WiringDiagramGroupID)
            End If
        End Sub
        ''' <summary>
        ''' Position is 1-based. ItemByID takes an ID instead and throws for an ID that was never
        ''' added.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_WiringDiagram_DiagramGroups
            Get
                ' Index goes straight to the Collection, so 0 or a value above Count raises an
                ' error instead of returning Nothing.
                Return iList.Item(Index)
            End Get
        End Property
        Public ReadOnly Property ItemByID(ByVal GroupID As Integer) As AIS_WiringDiagram_DiagramGroups
            Get
                ' Builds the same key string that Add used, so GroupID 12 looks up "KEY_12".
                Return iList.Item("KEY_" & GroupID)
            End Get
        End Property

        ''' <summary>
        ''' Only direct callers advance position. For Each uses the enumerator returned by
        ''' GetEnumerator.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The first call moves position from -1 to 0. With 3 groups, calls return True, True,
            ' True, then False once position reaches 3.
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                ' Converts the 0-based cursor to the 1-based Collection position: after the first
                ' MoveNext, position 0 reads item 1. If read before any MoveNext, it asks the
                ' Collection for position 0, which the Collection rejects.
                Return iList.Item(position + 1)
            End Get
        End Property
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Hands out the Collection's own enumerator. Each For Each loop therefore walks the
            ' groups in insertion order, independently of position and of other loops.
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " Technical Manual  ==>  ManualGroups"

    ''' <summary>
    ''' One diagram group. The same duplicate and key rules apply one level down, keyed by
    ''' WiringDiagramSubGroupID.
    ''' </summary>
    <Serializable()> Public Class AIS_WiringDiagram_DiagramGroups
        Implements System.Collections.IEnumerator, System.Collections.IEnumerable

        ''' <summary>
        ''' Identity of the group. The parent list builds this group's key from it, and no member
        ''' changes it after construction.
        ''' </summary>
        Private iWiringDiagramGroupID As Integer
        Private iWiringDiagramGroupName As String

        ''' <summary>
        ''' Holds subgroups keyed by "KEY_" plus WiringDiagramSubGroupID, in the order they were
        ''' added.
        ''' </summary>
        Private iList As Microsoft.VisualBasic.Collection
        Private position As Integer = -1

        ''' <summary>
        ''' There are no field defaults here, unlike in the subgroup and item classes, so both
        ''' values come only from the arguments.
        ''' </summary>
        Public Sub New(ByVal WiringDiagramGroupID As Integer, ByVal WiringDiagramGroupName As String)
            iWiringDiagramGroupID = WiringDiagramGroupID
            iWiringDiagramGroupName = WiringDiagramGroupName
            iList = New Collection
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        Public ReadOnly Property WiringDiagramGroupName() As String
            Get
                Return iWiringDiagramGroupName
            End Get
        End Property
        Public ReadOnly Property WiringDiagramGroupID() As Integer
            Get
                Return iWiringDiagramGroupID
            End Get
        End Property

        Public Sub Add(ByVal Item As AIS_WiringDiagram_DiagramSubGroups)
            ' Same guard as at the list level: a later subgroup whose ID is already present is
            ' skipped without error.
            If iList.Contains("KEY_" & Item.WiringDiagramSubGroupID) = False Then
                iList.Add(Item, "KEY_" & Item.WiringDiagramSubGroupID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_WiringDiagram_DiagramSubGroups
            Get
                ' This is a 1-based position in insertion order, and out-of-range values raise an
                ' error from the Collection.
                Return iList.Item(Index)
            End Get
        End Property
        Public ReadOnly Property ItemByID(ByVal SubGroupID As Integer) As AIS_WiringDiagram_DiagramSubGroups
            Get
                ' Collection.Item raises an error for a missing key, so an ID that was never added
                ' throws here.
                Return iList.Item("KEY_" & SubGroupID)
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' Same cursor rules as the list: it starts at -1 and returns True while position is
            ' below Count.
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                ' Same +1 conversion from the 0-based cursor to the 1-based Collection position.
                Return iList.Item(position + 1)
            End Get
        End Property
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each uses this separate enumerator, not the MoveNext and Current members above.
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " Technical Manual  ==>  DiagramSubGroups"

    ''' <summary>
    ''' Leaf container of the diagram tree. A diagram whose WiringDiagramID is already present is
    ''' ignored.
    ''' </summary>
    <Serializable()> Public Class AIS_WiringDiagram_DiagramSubGroups
        Implements System.Collections.IEnumerable, System.Collections.IEnumerator

        ''' <summary>
        ''' The constructor overwrites these -1 and empty defaults with its arguments.
        ''' </summary>
        Private iWiringDiagramSubGroupID As Integer = -1
        Private iWiringDiagramSubGroupName As String = ""

        ''' <summary>
        ''' Holds diagram items keyed by "KEY_" plus WiringDiagramID, in the order they were added.
        ''' </summary>
        Private iList As Microsoft.VisualBasic.Collection
        Private position As Integer = -1

        Public Sub New(ByVal WiringDiagramSubGroupID As Integer, ByVal WiringDiagramSubGroupName As String)
            iWiringDiagramSubGroupID = WiringDiagramSubGroupID
            iWiringDiagramSubGroupName = WiringDiagramSubGroupName
            iList = New Collection
        End Sub

        Public ReadOnly Property WiringDiagramSubGroupID() As Integer
            Get
                Return iWiringDiagramSubGroupID
            End Get
        End Property
        Public ReadOnly Property WiringDiagramSubGroupName() As String
            Get
                Return iWiringDiagramSubGroupName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Public Sub Add(ByVal Item As AIS_WiringDiagram_DiagramItem)
            ' An item with a repeated WiringDiagramID is skipped, so the first name and
            ' description stay.
            If iList.Contains("KEY_" & Item.WiringDiagramID) = False Then
                iList.Add(Item, "KEY_" & Item.WiringDiagramID)
            End If
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_WiringDiagram_DiagramItem
            Get
                ' Positions are 1-based, so Item(Count) is the most recently added diagram.
                Return iList.Item(Index)
            End Get
        End Property
        ''' <summary>
        ''' The parameter is named ManualID, but it is matched against the WiringDiagramID key that
        ''' Add uses.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal ManualID As Integer) As AIS_WiringDiagram_DiagramItem
            Get
                ' Example: ManualID 42 looks up "KEY_42", which is the key of the diagram added
                ' with WiringDiagramID 42.
                Return iList.Item("KEY_" & ManualID)
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The cursor walks from -1 toward Count. After Reset, the next MoveNext starts again
            ' at the first diagram.
            position += 1
            Return (position < iList.Count)
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            position = -1
        End Sub
        Readonly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                ' Same 0-based to 1-based conversion as in the other containers.
                Return iList.Item(position + 1)
            End Get
        End Property
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Returns a fresh enumerator over the diagrams on each call.
            Return iList.GetEnumerator()
        End Function
    End Class

#End Region

#Region " AIS_TechnicalManuals_ManualItem"

    ''' <summary>
    ''' Record at the bottom of the tree. Its ID becomes its key in the owning subgroup, and no
    ''' member changes its fields after construction.
    ''' </summary>
    <Serializable()> Public Class AIS_WiringDiagram_DiagramItem

        ''' <summary>
        ''' The constructor overwrites these defaults with its arguments.
        ''' </summary>
        Private iWiringDiagramID As Integer = -1
        Private iWiringDiagramName As String = ""
        Private iWiringDiagramDescription As String = ""

        ''' <summary>
        ''' Arguments are stored as given. Names and descriptions are not trimmed or checked for
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal WirinDiagramID As Integer, ByVal WiringDiagramName As String, ByVal WiringDiagramlDescription As String)
            ' The ID is stored unchanged. Zero or a negative ID is accepted and still becomes a
            ' key such as "KEY_0" or "KEY_-1".
            iWiringDiagramID = WirinDiagramID
            iWiringDiagramName = WiringDiagramName
            iWiringDiagramDescription = WiringDiagramlDescription
        End Sub

        Public ReadOnly Property WiringDiagramID() As Integer
            Get
                Return iWiringDiagramID
            End Get
        End Property
        Public ReadOnly Property WiringDiagramName() As String
            Get
                Return iWiringDiagramName
            End Get
        End Property
        Public ReadOnly Property WiringDiagramDescription() As String
            Get
                Return iWiringDiagramDescription
            End Get
        End Property

    End Class

#End Region

End Namespace
