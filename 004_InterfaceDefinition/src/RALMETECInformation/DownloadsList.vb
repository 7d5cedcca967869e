' Keeps DownloadsItem records in a VB Collection keyed by their string ID, ignoring a second item
' whose ID is already present. Each DownloadsItem is read-only after construction. The full
' constructor marks it Valid, while the parameterless one leaves every field at its default and
' Valid False, so callers can check Valid to tell a filled record from an empty one.
Namespace RALMETECInformation
<Serializable()> _
Public Class DownloadsList
    Private iList As Microsoft.VisualBasic.Collection

    Public Sub New()
        iList = New Microsoft.VisualBasic.Collection()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property

    Public Sub Add(ByVal Item As DownloadsItem)
        ' Keys in a VB Collection compare without regard to case, so the IDs "a1" and "A1" count
        ' as the same and the second is dropped.
        If Not iList.Contains(Item.ID) Then iList.Add(Item, Item.ID)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As DownloadsItem
        Get
            ' Index is 1-based, and an out-of-range index throws instead of returning Nothing.
            Return CType(iList.Item(Index), DownloadsItem)
        End Get
    End Property
End Class

<Serializable()> _
Public Class DownloadsItem
    ''' <summary>
    ''' Dim in a class declares a Private field; these defaults are what the parameterless
    ''' constructor leaves in place.
    ''' </summary>
    Dim iID As String = ""
    Dim iName As String = ""
    Dim iDesc As String = ""
    Dim iCreated As DateTime = New DateTime
    Dim iFileName As String = ""
    Dim iFileURL As String = ""
    Dim iValid As Boolean = False
    Dim iGroup As String = ""

    Public Enum DownloadsItemType
        _Provider = 1
        _System = 9
    End Enum

    Public Sub New(ByVal ID As String, ByVal Name As String, ByVal Desc As String, ByVal Group As String, ByVal Created As DateTime, ByVal FileName As String, ByVal FileURL As String)
        iID = ID
        iName = Name
        iDesc = Desc
        iGroup = Group
        iCreated = Created
        iFileName = FileName
        iFileURL = FileURL
        ' Valid is True here whatever the arguments hold, even empty strings.
        iValid = True
    End Sub

    Public Sub New()
        iValid = False
    End Sub

    Public ReadOnly Property ID() As String
        Get
            Return Me.iID
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Me.iName
        End Get
    End Property

    Public ReadOnly Property Desc() As String
        Get
            Return Me.iDesc
        End Get
    End Property

    Public ReadOnly Property Group() As String
        Get
            Return Me.iGroup
        End Get
    End Property

    Public ReadOnly Property Created() As DateTime
        Get
            Return Me.iCreated
        End Get
    End Property

    Public ReadOnly Property FileURL() As String
        Get
            Return Me.iFileURL
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            Return Me.iFileName
        End Get
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return Me.iValid
        End Get
    End Property
End Class
End Namespace
