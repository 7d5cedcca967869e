Namespace RALMETECAdministrator
''' <summary>
''' Customer entry that cannot change after construction: every value comes from the constructor and
''' is exposed read-only.
''' </summary>
<Serializable()> _
Public Class CustomerListItem
    ''' <summary>
    ''' Only the constructor writes these private fields, and it assigns every one, so these initial
    ''' values never reach a property reader after normal construction; as the class is
    ''' Serializable, the fields also hold all state that serialization stores.
    ''' </summary>
    Private iID As Integer = -1
    Private iName As String = ""
    Private iAddr1 As String = ""
    Private iAddr2 As String = ""
    Private iAddr3 As String = ""
    Private iAddr4 As String = ""
    Private iCountry As String = ""
    Private iRegNum As String = ""


    ''' <summary>
    ''' Returns the constructor's ID as given: zero, negative or duplicate values are not rejected
    ''' here.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return Me.iID
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Me.iName
        End Get
    End Property

    ''' <summary>
    ''' The four address getters return their lines unchanged, possibly Nothing, with no order or
    ''' trimming applied.
    ''' </summary>
    Public ReadOnly Property Addr1() As String
        Get
            Return Me.iAddr1
        End Get
    End Property

    Public ReadOnly Property Addr2() As String
        Get
            Return Me.iAddr2
        End Get
    End Property

    Public ReadOnly Property Addr3() As String
        Get
            Return Me.iAddr3
        End Get
    End Property

    Public ReadOnly Property Addr4() As String
        Get
            Return Me.iAddr4
        End Get
    End Property
    Public ReadOnly Property Country() As String
        Get
            Return Me.iCountry
        End Get
    End Property
    ''' <summary>
    ''' RegNum is returned exactly as passed, so an empty or Nothing value is possible.
    ''' </summary>
    Public ReadOnly Property RegNum() As String
        Get
            Return Me.iRegNum
        End Get
    End Property

    ''' <summary>
    ''' Arguments are stored as given. A Nothing string stays Nothing and replaces the "" default.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal Addr3 As String, ByVal Addr4 As String, ByVal Country As String, ByVal RegNum As String)
        ' No argument is checked, so callers must validate values before construction.
        Me.iID = ID
        Me.iName = Name
        Me.iAddr1 = Addr1
        Me.iAddr2 = Addr2
        Me.iAddr3 = Addr3
        Me.iAddr4 = Addr4
        Me.iCountry = Country
        Me.iRegNum = RegNum
    End Sub

End Class

End Namespace
