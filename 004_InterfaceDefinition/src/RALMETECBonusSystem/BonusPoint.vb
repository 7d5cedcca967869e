' Holds one immutable bonus-point entry: a count of points, a period description and a validity
' end date, with a flag for entries that have no end date. The constructor sets all values once,
' and afterwards they are only read.
Namespace RALMETECBonusSystem
<Serializable()> _
Public Class BonusPoint
    Private iID As Integer = -1
    Private iPointsCount As Double = 0
    Private iPeriodDescription As String = ""
    ''' <summary>
    ''' Nothing here ties this date to NoEndDate; ValidTo keeps whatever date was passed, including
    ''' the default Date, even when NoEndDate is True.
    ''' </summary>
    Private iValidTo As Date = Nothing
    Private iNoEndDate As Boolean = False

    Public Sub New(ByVal ID As Integer, _
            ByVal PointsCount As Double, ByVal PeriodDescription As String, _
            ByVal ValidTo As Date, ByVal NoEndDate As Boolean)
        iID = ID
        iPointsCount = PointsCount
        iPeriodDescription = PeriodDescription
        iValidTo = ValidTo
        iNoEndDate = NoEndDate
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    Public ReadOnly Property PointsCount() As Double
        Get
            Return iPointsCount
        End Get
    End Property

    Public ReadOnly Property PeriodDescription() As String
        Get
            Return iPeriodDescription
        End Get
    End Property

    Public ReadOnly Property ValidTo() As Date
        Get
            Return iValidTo
        End Get
    End Property

    Public ReadOnly Property NoEndDate() As Boolean
        Get
            Return iNoEndDate
        End Get
    End Property
End Class
End Namespace
