' Holds one bonus-point movement as an immutable record. The constructor takes every value at
' once, and the read-only properties hand them back unchanged. BonusMovementsList stores these
' records keyed by ID.
Namespace RALMETECBonusSystem
<Serializable()> _
Public Class BonusMovement
    ''' <summary>
    ''' These defaults (-1 for the IDs, empty strings, zero points, the default Date) are replaced
    ''' on construction, because the only constructor assigns every field.
    ''' </summary>
    Private iID As Integer = -1
    Private iMovementDate As Date = Nothing
    Private iDescription As String = ""
    Private iPoints As Double = 0
    Private iUser As String = ""
    Private iDocumentID As Integer = -1
    Private iDocumentNumber As String = ""

    ''' <summary>
    ''' No argument is checked: Points may be negative or zero, and strings are kept exactly as
    ''' passed, Nothing included.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, _
            ByVal MovementDate As Date, ByVal Description As String, _
            ByVal Points As Double, ByVal User As String, _
            ByVal DocumentID As Integer, ByVal DocumentNumber As String)
        iID = ID
        iMovementDate = MovementDate
        iDescription = Description
        iPoints = Points
        iUser = User
        iDocumentID = DocumentID
        iDocumentNumber = DocumentNumber
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    Public ReadOnly Property MovementDate() As Date
        Get
            Return iMovementDate
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return iDescription
        End Get
    End Property

    Public ReadOnly Property Points() As Double
        Get
            Return iPoints
        End Get
    End Property

    Public ReadOnly Property User() As String
        Get
            Return iUser
        End Get
    End Property

    Public ReadOnly Property DocumentID() As Integer
        Get
            Return iDocumentID
        End Get
    End Property

    Public ReadOnly Property DocumentNumber() As String
        Get
            Return iDocumentNumber
        End Get
    End Property
End Class
End Namespace
