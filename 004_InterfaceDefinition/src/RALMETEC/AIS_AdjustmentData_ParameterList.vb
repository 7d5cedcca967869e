' Builds a three-level tree of adjustment parameters: the list holds parameter groups, each group
' holds parameter items, and each item holds an ordered run of value entries with sequence, value
' and additional text. Groups and items sit in VB Collections under keys made of "KEY_" plus the
' numeric ID. This lets them be fetched both by 1-based position and by ID, and a repeated ID is
' ignored on Add. Value entries carry no key, so every Add appends, duplicates included.
Namespace RALMETEC
<Serializable()> Public Class AIS_AdjustmentData_ParameterList
    Private iList As New Collection

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property


    Public Sub Add(ByVal Item As AIS_AdjustmentData_ParameterGroup)
        ' Group 7 is stored under "KEY_7". ItemByID rebuilds the same string, so Add and ItemByID
        ' must keep the same prefix.
        If Not iList.Contains("KEY_" & Item.GroupID) Then
            iList.Add(Item, "KEY_" & Item.GroupID)
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_AdjustmentData_ParameterGroup
        Get
            ' Position is 1-based; ItemByID is the lookup by group ID.
            Return iList.Item(Index)
        End Get
    End Property

    Public ReadOnly Property ItemByID(ByVal GroupID As Integer) As AIS_AdjustmentData_ParameterGroup
        Get
            ' An ID that was never added has no key, and the Collection throws an
            ' ArgumentException instead of returning Nothing.
            Return iList.Item("KEY_" & GroupID)
        End Get
    End Property

End Class


<Serializable()> Public Class AIS_AdjustmentData_ParameterGroup
    Private iList As Collection
    Private iGroupName As String
    Private iGroupID As Integer

    Public Sub New(ByVal GroupID As Integer, ByVal GroupName As String)
        iGroupID = GroupID
        iGroupName = GroupName
        ' Each group starts with its own empty item collection, so Count is 0 before the first
        ' Add.
        iList = New Collection
    End Sub


    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property
    Public ReadOnly Property GroupName() As String
        Get
            Return iGroupName
        End Get
    End Property
    Public ReadOnly Property GroupID() As Integer
        Get
            Return iGroupID
        End Get
    End Property

    Public Sub Add(ByVal Item As AIS_AdjustmentData_ParameterItem)
        ' This uses the same keying as the outer list, but per group: parameter 3 may exist once
        ' in each group, and a second parameter 3 in the same group is dropped.
        If Not iList.Contains("KEY_" & Item.ParameterID) Then
            iList.Add(Item, "KEY_" & Item.ParameterID)
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_AdjustmentData_ParameterItem
        Get
            Return iList.Item(Index)
        End Get
    End Property

    Public ReadOnly Property ItemByID(ByVal ParametrID As Integer) As AIS_AdjustmentData_ParameterItem
        Get
            ' An unknown parameter ID throws, just like the group lookup.
            Return iList.Item("KEY_" & ParametrID)
        End Get
    End Property

End Class


<Serializable()> Public Class AIS_AdjustmentData_ParameterItem
    Private iParameterID As Integer = -1
    Private iParameterName As String = ""
    Private iList As Collection

    Public Sub New(ByVal ParametrID As Integer, ByVal ParametrName As String)
        iParameterID = ParametrID
        iParameterName = ParametrName
        ' Each parameter starts with its own empty list of value entries.
        iList = New Collection
    End Sub


    Public ReadOnly Property ParameterID() As Integer
        Get
            Return iParameterID
        End Get
    End Property
    Public ReadOnly Property ParameterName() As String
        Get
            Return iParameterName
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public Sub Add(ByVal Item As AIS_AdjustmentData_ParameterValueItem)
        ' There is no key and no duplicate check. Entries stay in the order they are added and are
        ' read back by 1-based index.
        iList.Add(Item)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As AIS_AdjustmentData_ParameterValueItem
        Get
            Return iList.Item(Index)
        End Get
    End Property
End Class


<Serializable()> Public Class AIS_AdjustmentData_ParameterValueItem
    Private iParameterSequence As String = ""
    Private iParameterValue As String = ""
    Private iParameterAdditionalText As String = ""

    Public Sub New(ByVal ParametrSequence As String, ByVal ParametrValue As String, ByVal ParameterAdditionalText As String)
        iParameterSequence = ParametrSequence
        iParameterValue = ParametrValue
        iParameterAdditionalText = ParameterAdditionalText
    End Sub

    Public ReadOnly Property ParameterSequence() As String
        Get
            Return iParameterSequence
        End Get
    End Property
    Public ReadOnly Property ParameterValue() As String
        Get
            Return iParameterValue
        End Get
    End Property
    Public ReadOnly Property ParameterAdditionalText() As String
        Get
            Return iParameterAdditionalText
        End Get
    End Property
End Class
End Namespace
