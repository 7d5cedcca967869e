Namespace RALMETEC
''' <summary>
''' Cross (OEM) reference of a catalogue item. Only the full constructor sets Valid to True.
''' </summary>
<Serializable()> _
Public Class CrossItem
    ''' <summary>
    ''' -1, the empty strings and False are what an item made by the parameterless constructor
    ''' reports.
    ''' </summary>
    Private iIDOem As Integer = -1
    Private iKodOem As String = ""
    Private iZnacka As String = ""
    Private iNazev As String = ""
    Private iValid As Boolean = False

    ''' <summary>
    ''' Valid stays False here, so Valid, not IDOem, tells an empty item from a filled one.
    ''' </summary>
    Public Sub New()
        iValid = False
    End Sub

    ''' <summary>
    ''' Stores the four values as given, with no check that they are filled, and marks the item
    ''' Valid.
    ''' </summary>
    Public Sub New(ByVal IDOem As Integer, ByVal KodOem As String, ByVal Znacka As String, ByVal Nazev As String)
        iIDOem = IDOem
        iKodOem = KodOem
        iZnacka = Znacka
        iNazev = Nazev
        iValid = True
    End Sub

    ''' <summary>
    ''' All five properties are read-only, so an item cannot change after it is constructed.
    ''' </summary>
    Public ReadOnly Property IDOem() As Integer
        Get
            Return iIDOem
        End Get
    End Property

    Public ReadOnly Property KodOem() As String
        Get
            Return iKodOem
        End Get
    End Property

    Public ReadOnly Property Znacka() As String
        Get
            Return iZnacka
        End Get
    End Property

    Public ReadOnly Property Nazev() As String
        Get
            Return iNazev
        End Get
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return iValid
        End Get
    End Property
End Class
End Namespace
