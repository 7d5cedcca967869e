' Collects model entries in a 1-based VB Collection and records the distinct first words of model
' names as groups. Three Add overloads accept a ready item, basic values, or values with image and
' thumbnail URLs. Items are keyed by IDLong, which carries a new GUID on every read, so adds never
' collide and entries sharing a ModelID are all kept. Group(Index) filters by first word into a
' new list. The IEnumerator members use a 0-based cursor offset onto the Collection, while For
' Each uses the Collection's own enumerator.
Imports System.Collections
Imports System.Collections.Generic

Namespace RALMETEC
        
        <Serializable()> _
        Public Class TecDocModelSelectorList
            Implements IEnumerable, IEnumerator

            ''' <summary>
            ''' Keys are IDLong values that cannot be reproduced later, so items are reached by
            ''' position or through ItemByID rather than by key.
            ''' </summary>
            Private iList As New Collection
            Private iListGroups As New Collection
            ''' <summary>
            ''' 0-based cursor starting before the first item; Current adds 1 to reach the
            ''' Collection's 1-based position.
            ''' </summary>
            Private _pos As Integer = -1

            Public Sub New()

            End Sub

            Public Sub Add(ByVal Item As TecDocModelSelectorListItem)
                ' IDLong is read twice here and yields two different GUID keys, so the Contains
                ' check never finds a match and the item is always added.
                If Not iList.Contains(Item.IDLong) Then iList.Add(Item, Item.IDLong)
                Dim ModelNameItems() As String
                ' Uses the trimmed ModelName, giving the same first word Item.Group returns; e.g.
                ' "Alpha II" registers "Alpha".
                ModelNameItems = Strings.Split(Item.ModelName, " ")
                If ModelNameItems.Length > 0 Then
                    If Not iListGroups.Contains(ModelNameItems(0).ToString()) Then
                        iListGroups.Add(ModelNameItems(0).ToString(), ModelNameItems(0).ToString())
                    End If
                End If
            End Sub

            Public Sub Add(ByVal ModelID As Integer, ByVal ModelName As String, ByVal YearFrom As String, ByVal YearTo As String)
                Dim Item As New TecDocModelSelectorListItem(ModelID, ModelName, YearFrom, YearTo)
                If Not iList.Contains(Item.IDLong) Then iList.Add(Item, Item.IDLong)
                Dim ModelNameItems() As String
                ModelNameItems = Strings.Split(ModelName, " ")
                If ModelNameItems.Length > 0 Then
                    If Not iListGroups.Contains(ModelNameItems(0).ToString()) Then
                        iListGroups.Add(ModelNameItems(0).ToString(), ModelNameItems(0).ToString())
                    End If
                End If
            End Sub

            ''' <summary>
            ''' Same as the four-value overload, but the item also carries image and thumbnail URLs.
            ''' </summary>
            Public Sub Add(ByVal ModelID As Integer, ByVal ModelName As String, ByVal YearFrom As String, ByVal YearTo As String, ByVal LogoUrl As String, ByVal ThumbnailUrl As String)
                Dim Item As New TecDocModelSelectorListItem(ModelID, ModelName, YearFrom, YearTo, LogoUrl, ThumbnailUrl)
                If Not iList.Contains(Item.IDLong) Then iList.Add(Item, Item.IDLong)
                Dim ModelNameItems() As String
                ModelNameItems = Strings.Split(ModelName, " ")
                If ModelNameItems.Length > 0 Then
                    If Not iListGroups.Contains(ModelNameItems(0).ToString()) Then
                        iListGroups.Add(ModelNameItems(0).ToString(), ModelNameItems(0).ToString())
                    End If
                End If
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    Return iList.Count
                End Get
            End Property

            Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocModelSelectorListItem
                Get
                    Return iList.Item(Index)
                End Get
            End Property

            ''' <summary>
            ''' Duplicates can exist, so this returns the first item in insertion order with that
            ''' ModelID. On a miss it returns a placeholder with ModelID -1 and empty strings.
            ''' </summary>
            Public ReadOnly Property ItemByID(ByVal ID As Integer) As TecDocModelSelectorListItem
                Get
                    Dim L As TecDocModelSelectorListItem
                    For Each L In iList
                        If L.ModelID = ID Then Return L
                    Next
                    Return New TecDocModelSelectorListItem(-1, "", "", "")
                End Get
            End Property

            Public ReadOnly Property GroupCount() As Integer
                Get
                    Return iListGroups.Count
                End Get
            End Property

            ''' <summary>
            ''' Example: models "Alpha II", "Alpha III" and "Beta S" give groups "Alpha" and "Beta",
            ''' and Group(1) returns a new list with both Alpha models, each re-added under a fresh
            ''' key.
            ''' </summary>
            Public ReadOnly Property Group(ByVal Index As Integer) As TecDocModelSelectorList
                Get
                    Dim GName As String = CStr(iListGroups.Item(Index))
                    Dim GroupList As TecDocModelSelectorList = New TecDocModelSelectorList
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

            Public ReadOnly Property Current() As Object Implements IEnumerator.Current
                Get
                    ' Trace for two items: after Reset, _pos is -1. The first MoveNext sets it to
                    ' 0 and Current reads iList(1); the second sets 1 and reads iList(2). The
                    ' third returns False because 2 is not below 2.
                    Return iList(_pos + 1)
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
                If _pos + 1 < iList.Count Then
                    _pos = _pos + 1
                    Return True
                Else
                    Return False
                End If
            End Function

            Public Sub Reset() Implements System.Collections.IEnumerator.Reset
                ' -1 means before the first item, so Current is only meaningful after MoveNext has
                ' returned True.
                _pos = -1
            End Sub

            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                ' For Each uses this Collection enumerator, not the _pos cursor.
                Return iList.GetEnumerator
            End Function

        End Class
        End Namespace
