' Used by its callers (designers in 003 and 005 that put it under a grid): a status strip
' that shows the row counts of the grid it is given (Grid): total rows, rows left visible by
' the filters, rows hidden by them, selected rows, and the time the rows were last loaded.
' ViewTotal/ViewVisible/ViewHidden/ViewSelected/ViewTimer choose what is shown.
Public Class AXGridInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shows the whole status text; the control has no other visible child, and the Text property
    ''' reads and writes this label directly.
    ''' </summary>
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid changes are not subscribed to: the counts come from polling RefreshInfo on this timer,
    ''' every 500 ms while the control is visible.
    ''' </summary>
    Private WithEvents RefreshTimer As System.Windows.Forms.Timer

    Private iGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Private iViewTotal As Boolean = True
    Private iViewSelected As Boolean = True
    Private iViewVisible As Boolean = True
    Private iViewHidden As Boolean = True
    Private iViewTimer As Boolean = False
    ''' <summary>
    ''' -1 can never equal a row count, so the first RefreshInfo after construction or after a new
    ''' Grid always stamps iLoadedAt.
    ''' </summary>
    Private iLastTotal As Integer = -1
    ''' <summary>
    ''' Holds the time the total row count last changed, not the time of an actual load; it is shown
    ''' only when ViewTimer is on.
    ''' </summary>
    Private iLoadedAt As Date = Date.MinValue

    Public Sub New()
        MyBase.New()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.RefreshTimer = New System.Windows.Forms.Timer
        Me.SuspendLayout()
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfo.AutoSize = False
        Me.Controls.Add(Me.lblInfo)
        Me.Name = "AXGridInfo"
        Me.Size = New System.Drawing.Size(400, 18)
        Me.ResumeLayout(False)
        Me.RefreshTimer.Interval = 500
        ' Polling starts at construction, before any Grid is given; until then each tick shows
        ' zeros.
        Me.RefreshTimer.Enabled = True
    End Sub

    Public Property Grid As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return iGrid
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinGrid.UltraGrid)
            iGrid = value
            ' Forces a fresh load time for the new grid even when its row count matches the old
            ' grid's.
            iLastTotal = -1
            RefreshInfo()
        End Set
    End Property

    Public Property ViewTotal As Boolean
        Get
            Return iViewTotal
        End Get
        Set(ByVal value As Boolean)
            iViewTotal = value
            RefreshInfo()
        End Set
    End Property

    Public Property ViewSelected As Boolean
        Get
            Return iViewSelected
        End Get
        Set(ByVal value As Boolean)
            iViewSelected = value
            RefreshInfo()
        End Set
    End Property

    Public Property ViewVisible As Boolean
        Get
            Return iViewVisible
        End Get
        Set(ByVal value As Boolean)
            iViewVisible = value
            RefreshInfo()
        End Set
    End Property

    Public Property ViewHidden As Boolean
        Get
            Return iViewHidden
        End Get
        Set(ByVal value As Boolean)
            iViewHidden = value
            RefreshInfo()
        End Set
    End Property

    Public Property ViewTimer As Boolean
        Get
            Return iViewTimer
        End Get
        Set(ByVal value As Boolean)
            iViewTimer = value
            RefreshInfo()
        End Set
    End Property

    ''' <summary>
    ''' Reads the counts from the grid and writes them into the strip. A grid without rows (or
    ''' none given) shows zeros.
    ''' </summary>
    Public Sub RefreshInfo()
        Dim Total As Integer = 0
        Dim Visible As Integer = 0
        Dim Selected As Integer = 0
        If Not iGrid Is Nothing Then
            ' Any exception while reading the grid is swallowed, and the counts keep whatever was
            ' read before it, zeros for the rest.
            Try
                Total = iGrid.Rows.Count
                Visible = iGrid.Rows.FilteredInRowCount
                Selected = iGrid.Selected.Rows.Count
            Catch
            End Try
        End If
        ' A change in the total is taken as a reload: going from 120 rows to 130 rows stamps Now,
        ' but a reload that again yields 120 rows keeps the old time.
        If Total <> iLastTotal Then
            iLastTotal = Total
            iLoadedAt = Now
        End If
        Dim Parts As New List(Of String)
        If iViewTotal Then Parts.Add("Celkem: " & Total)
        If iViewVisible Then Parts.Add("Zobrazeno: " & Visible)
        ' Hidden is derived, not read: 50 rows with 42 filtered in gives 8, and a negative
        ' difference is shown as 0.
        If iViewHidden Then Parts.Add("Skryto: " & Math.Max(0, Total - Visible))
        If iViewSelected Then Parts.Add("Vybráno: " & Selected)
        If iViewTimer Then Parts.Add("Načteno: " & iLoadedAt.ToString("HH:mm:ss"))
        ' Parts are joined by three spaces; with every View flag off the strip becomes empty.
        Dim s As String = String.Join("   ", Parts.ToArray)
        ' The label is assigned only on change, so the 500 ms ticks do not repaint unchanged text.
        If Me.lblInfo.Text <> s Then Me.lblInfo.Text = s
    End Sub

    Public Overrides Property Text As String
        Get
            Return Me.lblInfo.Text
        End Get
        Set(ByVal value As String)
            ' Text set here lasts only until the next RefreshInfo, which replaces it with the
            ' counts, at most one tick later while visible.
            Me.lblInfo.Text = value
        End Set
    End Property

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        ' A hidden strip does no grid reads; the first tick after it becomes visible brings it up
        ' to date.
        If Me.Visible Then RefreshInfo()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The timer is stopped before disposal so that no Tick runs RefreshInfo against a
            ' disposed label.
            Me.RefreshTimer.Enabled = False
            Me.RefreshTimer.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
