' Keeps a duplicate-free list of positive integer IDs in insertion order; the array grows by one
' on each add and is reset to Nothing when cleared.
Namespace Selection

Public Class SelectedIDs
    Dim ID() As Integer = Nothing
    Public Sub New()
    End Sub

    ''' <summary>
    ''' While the array is Nothing, Length throws, and the catch reports 0.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Try
                Count = ID.Length
            Catch
                Count = 0
            End Try
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Integer
        Get
            Item = ID(Index)
        End Get
    End Property
    Public Sub Add(ByVal ID As Integer)
        Dim sitems As Integer

        ' Zero, negative and already present IDs are ignored. On an empty list, Length throws, the
        ' catch makes one slot and sitems stays 0, so the first ID is stored at index 0.
        If ID > 0 And Not TestExist(ID) Then
            Try
                sitems = Me.ID.Length
            Catch
                ReDim Preserve Me.ID(0)
            End Try
            ReDim Preserve Me.ID(sitems)
            Me.ID(sitems) = Nothing
            Me.ID(sitems) = ID
        End If
    End Sub
    Public Sub Clear()
        ID = Nothing
    End Sub
    Public Sub ClearAll()
        ID = Nothing
    End Sub

    Private Function TestExist(ByVal CisloID As Integer) As Boolean
        For i = 0 To Count - 1
            If Item(i) = CisloID Then
                Return True
            End If
        Next
        Return False
    End Function

End Class

End Namespace
