' Holds maintenance service data. A group list keeps standard and additional work items in two
' separate keyed collections, and a detail list keeps work detail items keyed by their work ID.
' Every list keys an item as "KEY_" plus its ID, so adding an item whose ID is already present is
' silently ignored and the first item stays. Items are read either by 1-based position, following
' Microsoft.VisualBasic.Collection, or by ID. The item classes are read-only holders filled only
' through their constructors.
Namespace RALMETEC

#Region " AIS_MaintananceData_ServiceWorksGroupList "

    Public Class AIS_MaintananceData_ServiceWorksGroupList

        ''' <summary>
        ''' Standard work items are keyed "KEY_" &amp; ItemMpID. iListAdd below holds additional
        ''' work items under the same scheme, so the same ID can appear once in each collection.
        ''' </summary>
        Private iList As Microsoft.VisualBasic.Collection
        Private iListAdd As Microsoft.VisualBasic.Collection

        Sub New()
            iList = New Collection
            iListAdd = New Collection
        End Sub

        ''' <summary>
        ''' Skips the item when its ItemMpID is already keyed, because Collection.Add raises an
        ''' error on a duplicate key. For example, adding two items with ItemMpID 7 keeps only the
        ''' first.
        ''' </summary>
        Public Sub AddStandardWork(ByVal item As AIS_MaintananceData_ServiceWorkItem)
            If iList.Contains("KEY_" & item.ItemMpID) = False Then
                iList.Add(item, "KEY_" & item.ItemMpID)
            End If
        End Sub
        Public Sub AddAdditionalWork(ByVal item As AIS_MaintananceData_ServiceAdditionalWorkItem)
            If iListAdd.Contains("KEY_" & item.ItemMpID) = False Then
                iListAdd.Add(item, "KEY_" & item.ItemMpID)
            End If
        End Sub

        Public ReadOnly Property StandardWorkCount() As Integer
            Get
                Return iList.Count
            End Get
        End Property
        Public ReadOnly Property AdditionaldWorkCount() As Integer
            Get
                Return iListAdd.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access is 1-based: Index 1 returns the first item added, and Index 0 or an
        ''' Index above StandardWorkCount raises an error from the Collection. Because this property
        ''' is the Default, list(1) makes the same call.
        ''' </summary>
        Default Public ReadOnly Property StandardWorkItem(ByVal Index As Integer) As AIS_MaintananceData_ServiceWorkItem
            Get
                Return iList.Item(Index)
            End Get
        End Property
        ''' <summary>
        ''' Builds the same key as AddStandardWork, so ID 7 looks up "KEY_7". An ID that was never
        ''' added raises an error instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property StandardWorkItemByID(ByVal ID As Integer) As AIS_MaintananceData_ServiceWorkItem
            Get
                Return iList.Item("KEY_" & ID)
            End Get
        End Property

        ''' <summary>
        ''' Follows the same 1-based rules as StandardWorkItem, applied to the additional-work
        ''' collection.
        ''' </summary>
        Public ReadOnly Property AdditionalWorkItem(ByVal Index As Integer) As AIS_MaintananceData_ServiceAdditionalWorkItem
            Get
                Return iListAdd.Item(Index)
            End Get
        End Property
        Public ReadOnly Property AdditionalWorkItemByID(ByVal ID As Integer) As AIS_MaintananceData_ServiceAdditionalWorkItem
            Get
                Return iListAdd.Item("KEY_" & ID)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' ItemMpID is the key the group list files this item under. The -1 and empty-string
    ''' initialisers are always replaced, because the only constructor assigns all three fields.
    ''' </summary>
    Public Class AIS_MaintananceData_ServiceWorkItem

        Private iDescription As String = ""
        Private iItemMpID As Integer = -1
        Private iKorID As Integer = -1

        Public Sub New(ByVal Description As String, ByVal ItemMpID As Integer, ByVal KorID As Integer)
            iDescription = Description
            iItemMpID = ItemMpID
            iKorID = KorID
        End Sub

        Public ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property
        Public ReadOnly Property ItemMpID() As Integer
            Get
                Return iItemMpID
            End Get
        End Property
        Public ReadOnly Property KorID() As Integer
            Get
                Return iKorID
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Mirrors the standard work item field for field. The group list stores it only through
    ''' AddAdditionalWork, in its own collection.
    ''' </summary>
    Public Class AIS_MaintananceData_ServiceAdditionalWorkItem

        Private iDescription As String = ""
        Private iItemMpID As Integer = -1
        Private iKorID As Integer = -1

        Public Sub New(ByVal Description As String, ByVal ItemMpID As Integer, ByVal KorID As Integer)
            iDescription = Description
            iItemMpID = ItemMpID
            iKorID = KorID
        End Sub

        Public ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property
        Public ReadOnly Property ItemMpID() As Integer
            Get
                Return iItemMpID
            End Get
        End Property
        Public ReadOnly Property KorID() As Integer
            Get
                Return iKorID
            End Get
        End Property

    End Class

#End Region

#Region " AIS_MaintananceData_ServiceWorkDetailList "

    Public Class AIS_MaintananceData_WorkDetailList

        Private iList As Collection

        Sub New()
            iList = New Collection
        End Sub

        ''' <summary>
        ''' Keys items by WorkID. A second item with a WorkID that is already present is dropped
        ''' without an error.
        ''' </summary>
        Public Sub Add(ByVal item As AIS_MaintananceData_WorkDetailItem)
            If iList.Contains("KEY_" & item.WorkID) = False Then
                iList.Add(item, "KEY_" & item.WorkID)
            End If
        End Sub

        ''' <summary>
        ''' Access is 1-based, like the other lists here, so valid indexes run from 1 to Count.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AIS_MaintananceData_WorkDetailItem
            Get
                Return iList.Item(index)
            End Get
        End Property

        ''' <summary>
        ''' Builds "KEY_" &amp; ID to match Add. An ID that is missing raises an error from the
        ''' Collection.
        ''' </summary>
        Public ReadOnly Property ItemByID(ByVal ID As Integer) As AIS_MaintananceData_WorkDetailItem
            Get
                Return iList.Item("KEY_" & ID)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

    End Class

    Public Class AIS_MaintananceData_WorkDetailItem

        Private iWorkID As Integer = -1
        Private iWorkDescription As String = ""

        Sub New(ByVal WorkID As Integer, ByVal WorkDescription As String)
            iWorkID = WorkID
            iWorkDescription = WorkDescription
        End Sub

        Public ReadOnly Property WorkID() As Integer
            Get
                Return iWorkID
            End Get
        End Property
        Public ReadOnly Property WorkDescription() As String
            Get
                Return iWorkDescription
            End Get
        End Property

    End Class

#End Region

End Namespace
