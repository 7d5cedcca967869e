' Holds small wrappers for values read from data sources: a date holder that records whether
' conversion worked, and a list of integer IDs built from a Collection or from selected grid rows.
Namespace [Global]
Public Class [DateTime]
    Public Property Value As Date
    Public Property Valid As Boolean = False
    Public Sub New(ByVal v As Object)
        If v Is Nothing Then
            Valid = False
            Exit Sub
        End If
        If IsDBNull(v) Then
            Valid = False
            Exit Sub
        End If
        Try
            ' The Object is converted to Date implicitly. A value that can't be converted throws
            ' here, and the Catch leaves Valid False.
            Value = v
            Valid = True
        Catch
            Valid = False
        End Try
    End Sub
End Class

Public Class SelectedIDs
    Private ic As New Collection

    Public Sub New(ByVal IDs As Collection)
        ic = IDs
    End Sub

    Public Sub New()

    End Sub

    Public Sub New(ByVal IDs As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)
        For i = 0 To IDs.Count - 1
            ic.Add(Val(IDs(i).Cells("ID").Value & ""))
        Next
    End Sub

    Default Public ReadOnly Property ID(ByVal Index As Integer) As Integer
        Get
            ' Callers index from 0, but Collection is one-based, so index 0 reads item 1.
            Return ic.Item(Index + 1)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return ic.Count
        End Get
    End Property

End Class

End Namespace
