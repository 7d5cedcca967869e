' Groups three search link slots, each a SearchLinksItem that is replaced as a whole through its
' property.
Namespace RALMETEC
''' <summary>
''' Nastaveni vyhledavani
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class SearchLinks
    ''' <summary>
    ''' Each slot starts as an item built with the parameterless constructor, so it is never Nothing
    ''' until a setter assigns Nothing, and an empty slot shows up as Valid being False.
    ''' </summary>
    Private iLink1 As New RALMETEC.SearchLinksItem
    Private iLink2 As New RALMETEC.SearchLinksItem
    Private iLink3 As New RALMETEC.SearchLinksItem

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Link 1
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Link1() As RALMETEC.SearchLinksItem
        Get
            Return iLink1
        End Get
        Set(ByVal Value As RALMETEC.SearchLinksItem)
            iLink1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Link 2
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Link2() As RALMETEC.SearchLinksItem
        Get
            Return iLink2
        End Get
        Set(ByVal Value As RALMETEC.SearchLinksItem)
            iLink2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Link 3
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Link3() As RALMETEC.SearchLinksItem
        Get
            Return iLink3
        End Get
        Set(ByVal Value As RALMETEC.SearchLinksItem)
            iLink3 = Value
        End Set
    End Property

End Class
End Namespace
