Public Class AddVSRedirect
    Dim iID As Integer = -1

    ''' <summary>
    ''' The report ID is assigned after InitializeComponent, so designer code sees -1.
    ''' </summary>
    Public Sub New(ByVal _ID As Integer)
        'Volani designer kodu
        InitializeComponent()
        'Inicializace
        iID = _ID
    End Sub


End Class
