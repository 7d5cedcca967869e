' Collects engine entries in a 1-based VB Collection keyed by each item's ID string, and records
' the distinct first words of engine names as groups. Both Add overloads store the item and
' register its first word. Group(Index) then scans all items and returns a new list of those whose
' Group equals that word. For Each uses the Collection's own enumerator, while MoveNext, Current
' and Reset share a separate position cursor.
Imports System.Collections
Imports System.Collections.Generic


Namespace RALMETEC
            
            <Serializable()> _
            Public Class TecDocEngineSelectorList
                Implements IEnumerable, IEnumerator

                ''' <summary>
                ''' Keyed by "KEY_" plus the engine ID; an item whose ID is already present is
                ''' skipped and the earlier one kept.
                ''' </summary>
                Private iList As New Collection
                ''' <summary>
                ''' Distinct first words of engine names, in first-seen order, each stored with
                ''' itself as key.
                ''' </summary>
                Private iListGroups As New Collection
                ''' <summary>
                ''' Cursor shared by MoveNext, Current and Reset; For Each does not use it.
                ''' </summary>
                Private position As Integer = 1

                Public Sub New()

                End Sub

                Public Sub Add(ByVal Item As TecDocEngineSelectorListItem)
                    If Not iList.Contains(Item.ID) Then iList.Add(Item, Item.ID)
                    Dim ModelNameItems() As String
                    ' Splits the trimmed EngineName on spaces. The first piece is the same word
                    ' Item.Group returns, so Group(Index) can match on it; e.g. "1.6 D" registers
                    ' "1.6".
                    ModelNameItems = Strings.Split(Item.EngineName, " ")
                    If ModelNameItems.Length > 0 Then
                        If Not iListGroups.Contains(ModelNameItems(0).ToString()) Then
                            iListGroups.Add(ModelNameItems(0).ToString(), ModelNameItems(0).ToString())
                        End If
                    End If
                End Sub

                ''' <summary>
                ''' Builds the item from raw values and stores it under the same ID rule as
                ''' Add(Item).
                ''' </summary>
                Public Sub Add(ByVal EngineID As Integer, ByVal EngineName As String, ByVal PowerHP As Integer, ByVal PowerKw As Integer, ByVal EngineCode As String, ByVal YearFrom As String, ByVal YearTo As String)
                    Dim Item As New TecDocEngineSelectorListItem(EngineID, EngineName, PowerHP, PowerKw, EngineCode, YearFrom, YearTo)
                    If Not iList.Contains(Item.ID) Then iList.Add(Item, Item.ID)
                    Dim ModelNameItems() As String
                    ModelNameItems = Strings.Split(EngineName, " ")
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

                ''' <summary>
                ''' 1-based index into the Collection, valid from 1 to Count.
                ''' </summary>
                Default Public ReadOnly Property Item(ByVal Index As Integer) As TecDocEngineSelectorListItem
                    Get
                        Return iList.Item(Index)
                    End Get
                End Property

                ''' <summary>
                ''' Linear scan on the integer EngineID. A miss yields a placeholder with ID -1,
                ''' zero power and empty strings rather than Nothing.
                ''' </summary>
                Public ReadOnly Property ItemByID(ByVal ID As Integer) As TecDocEngineSelectorListItem
                    Get
                        Dim L As TecDocEngineSelectorListItem
                        For Each L In iList
                            If L.EngineID = ID Then Return L
                        Next
                        Return New TecDocEngineSelectorListItem(-1, "", 0, 0, "", "", "")
                    End Get
                End Property

                Public ReadOnly Property GroupCount() As Integer
                    Get
                        Return iListGroups.Count
                    End Get
                End Property

                ''' <summary>
                ''' Index is 1-based over GroupCount. Example: engines "1.6 D", "1.6 S" and "2.0 D"
                ''' give groups "1.6" and "2.0", and Group(1) returns a new list with the two 1.6
                ''' entries in insertion order.
                ''' </summary>
                Public ReadOnly Property Group(ByVal Index As Integer) As TecDocEngineSelectorList
                    Get
                        Dim GName As String = CStr(iListGroups.Item(Index))
                        Dim GroupList As TecDocEngineSelectorList = New TecDocEngineSelectorList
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
                    ' Setting 0 means the following MoveNext moves to 1, the first item.
                    position = 0
                End Sub

                Public ReadOnly Property Current() As Object Implements IEnumerator.Current
                    Get
                        Return iList.Item(position)
                    End Get
                End Property

                Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                    ' Hands out the Collection's enumerator, so For Each is independent of the
                    ' position cursor.
                    Return iList.GetEnumerator
                End Function

            End Class
        End Namespace
