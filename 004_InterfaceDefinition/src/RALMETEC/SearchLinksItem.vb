' Describes one search link: id, name, description, target, whether it opens in a new window and
' who it applies to. Valid tells a filled link from an empty placeholder.
Namespace RALMETEC
<Serializable()> _
Public Class SearchLinksItem
    Private iID As Integer = -1
    Private iName As String = ""
    Private iDescription As String = ""
    Private iLink As String = ""
    Private iValid As Boolean = False
    Private iNewWindow As Boolean = True
    Private iLinkType As Enums.CustomLinkType = Enums.CustomLinkType.Everybody

    Public Sub New()
        iValid = False
    End Sub

    ''' <summary>
    ''' Only this constructor marks the item Valid. NewWindow arrives as an integer, and CBool turns
    ''' 0 into False and any other value, such as 1 or -1, into True.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal Link As String, ByVal NewWindow As Integer, ByVal linkType As Enums.CustomLinkType)
        iID = ID
        iName = Name
        iDescription = Description
        iLink = Link
        iValid = True
        iNewWindow = CBool(NewWindow)
        iLinkType = linkType
    End Sub

    ReadOnly Property Valid() As Boolean
        Get
            Return iValid
        End Get
    End Property

    ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    ReadOnly Property Name() As String
        Get
            Return iName
        End Get
    End Property

    ReadOnly Property Description() As String
        Get
            Return iDescription
        End Get
    End Property

    ReadOnly Property Link() As String
        Get
            Return iLink
        End Get
    End Property

    ''' <summary>
    ''' Returns the flag as text, "True" or "False", not as a Boolean.
    ''' </summary>
    ReadOnly Property NewWindow() As String
        Get
            Return CStr(iNewWindow)
        End Get
    End Property

    ReadOnly Property LinkType As Enums.CustomLinkType
        Get
            Return iLinkType
        End Get
    End Property

End Class
End Namespace
