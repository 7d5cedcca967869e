' Collects sortiment group entries in a 1-based VB Collection keyed by each item's ID string. A
' second collection keeps the distinct group words, so entries can be listed per group. Add
' registers an item and its group word. Group(Index) then rebuilds a filtered list for one word by
' scanning all items in insertion order. The class carries its own IEnumerator cursor, but For
' Each goes through GetEnumerator, which hands out the Collection's enumerator instead.
Imports System.Collections
Imports System.Collections.Generic

Namespace RALMETEC
        
        <Serializable()> _
        Public Class SortimentGroupSelectorList
            Implements IEnumerable, IEnumerator

            ''' <summary>
            ''' Keyed by the item's ID, e.g. "KEY_42"; a second item with the same group ID is
            ''' silently dropped, so the first one added wins.
            ''' </summary>
            Private iList As New Collection
            ''' <summary>
            ''' Holds each group word once, using the word as both value and key, in the order words
            ''' were first seen.
            ''' </summary>
            Private iListGroups As New Collection
            ''' <summary>
            ''' Cursor for the IEnumerator members, shared by every caller of MoveNext, Current and
            ''' Reset on this instance.
            ''' </summary>
            Private position As Integer = 1

            Public Sub New()

            End Sub

            Public Sub Add(ByVal Item As SortimentGroupSelectorListItem)
                ' The duplicate check uses the same key as the Add, so re-adding an ID leaves the
                ' stored item unchanged.
                If Not iList.Contains(Item.ID) Then iList.Add(Item, Item.ID)
                ' Each item is filed under its Group, the first word of its name, which is what
                ' Group(Index) compares.
                If Not iListGroups.Contains(Item.Group) Then iListGroups.Add(Item.Group, Item.Group)
            End Sub

            ''' <summary>
            ''' Builds the item from raw values, then stores it and its group word exactly as
            ''' Add(Item) does.
            ''' </summary>
            Public Sub Add(ByVal SortimentGroupID As Integer, ByVal SortimentGroupName As String, ByVal ImageUrl As String, ByVal ThumbnailUrl As String, ByVal ChildrenCount As Integer, ByVal ItemsCount As Integer)
                Dim I As New SortimentGroupSelectorListItem(SortimentGroupID, SortimentGroupName, ImageUrl, ThumbnailUrl, ChildrenCount, ItemsCount)
                If Not iList.Contains(I.ID) Then iList.Add(I, I.ID)
                If Not iListGroups.Contains(I.Group) Then iListGroups.Add(I.Group, I.Group)
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    Return iList.Count
                End Get
            End Property

            ''' <summary>
            ''' Index is 1-based, from 1 to Count, as in the underlying Collection.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Index As Integer) As SortimentGroupSelectorListItem
                Get
                    Return iList.Item(Index)
                End Get
            End Property

            ''' <summary>
            ''' Scans every item comparing the integer group ID. When none matches it returns a new
            ''' placeholder with ID -1 and empty strings rather than Nothing.
            ''' </summary>
            Public ReadOnly Property ItemByID(ByVal ID As Integer) As SortimentGroupSelectorListItem
                Get
                    Dim L As SortimentGroupSelectorListItem
                    For Each L In iList
                        If L.SortimentGroupID = ID Then Return L
                    Next
                    Return New SortimentGroupSelectorListItem(-1, "", "", "", 0, 0)
                End Get
            End Property

            Public ReadOnly Property GroupCount() As Integer
                Get
                    Return iListGroups.Count
                End Get
            End Property

            ''' <summary>
            ''' Example: items named "Brake pads", "Brake discs" and "Oil filter" give group words
            ''' "Brake" and "Oil", and Group(1) returns a new list with the two Brake items. The
            ''' result is a separate list, so adding to it does not change this one.
            ''' </summary>
            Public ReadOnly Property Group(ByVal Index As Integer) As SortimentGroupSelectorList
                Get
                    Dim GName As String = CStr(iListGroups.Item(Index))
                    Dim GroupList As SortimentGroupSelectorList = New SortimentGroupSelectorList
                    Dim i As Integer
                    For i = 1 To Me.Count
                        If Me.Item(i).Group = GName Then GroupList.Add(Me.Item(i))
                    Next
                    Return GroupList
                End Get
            End Property

            Public ReadOnly Property GroupName(ByVal Index As Integer) As String
                Get
                    Return CStr(iListGroups.Item(Index))
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
                ' Advances first, then reports whether the cursor is still within 1 to Count.
                position += 1
                Return (position <= iList.Count)
            End Function

            Public Sub Reset() Implements System.Collections.IEnumerator.Reset
                ' Setting 0 makes the next MoveNext land on 1, the first position of the 1-based
                ' Collection.
                position = 0
            End Sub

            Public ReadOnly Property Current() As Object Implements IEnumerator.Current
                Get
                    Return iList.Item(position)
                End Get
            End Property

            ''' <summary>
            ''' Returns the Collection's enumerator, so For Each walks items in insertion order
            ''' without touching position.
            ''' </summary>
            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return iList.GetEnumerator
            End Function

        End Class
        End Namespace
