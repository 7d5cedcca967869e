Namespace RALMETECBonusSystem
Public Class BonusPoints
    Private iListPoints As BonusPointsList
    Private iListMovements As BonusMovementsList
    Private iPointsTotal As Double = 0
    Private iPointsUsed As Double = 0
    Private iPointsAvailable As Double = 0

    ''' <summary>
    ''' Used points come first, then total. Swapping them inverts PointsAvailable without any error.
    ''' </summary>
    Public Sub New(ByVal UsedPoints As Double, ByVal TotalPoints As Double)
        ' Both lists start empty, and nothing in this class adds to them.
        iListPoints = New BonusPointsList()
        iListMovements = New BonusMovementsList()
        iPointsTotal = TotalPoints
        iPointsUsed = UsedPoints
    End Sub


    ''' <summary>
    ''' Vrací kolekci bonusových bodů podle období
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ListPoints() As RALMETECBonusSystem.BonusPointsList
        Get
            Return iListPoints
        End Get
    End Property

    ''' <summary>
    ''' Vrací kolekci pohybů na účtu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ListMovements() As RALMETECBonusSystem.BonusMovementsList
        Get
            Return iListMovements
        End Get
    End Property

    ''' <summary>
    ''' Vrací celkový počet získaných bodů
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PointsTotal() As Double
        Get
            Return iPointsTotal
        End Get
    End Property

    ''' <summary>
    ''' Vrací celkový počet využitých bodů
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PointsUsed() As Double
        Get
            Return iPointsUsed
        End Get
    End Property

    ''' <summary>
    ''' Vrací počet aktuálně dostupných bodů
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PointsAvailable() As Double
        Get
            ' Always derived from the two totals. For example, 500 total and 120 used gives 380.
            ' The result is not clamped, so 600 used of 500 gives -100.
            Return iPointsTotal - PointsUsed
        End Get
    End Property

End Class
End Namespace
