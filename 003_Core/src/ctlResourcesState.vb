Imports Core.NETCore
''' <summary>
''' Used by its caller (frmProcessManager): a one-line strip showing this program's resources,
''' i.e. open database connections and memory in use, refreshed every two seconds.
''' </summary>
Public Class ctlResourcesState
    Inherits System.Windows.Forms.UserControl

    Private ReadOnly lblStav As New System.Windows.Forms.Label
    Private WithEvents tmrRefresh As New System.Windows.Forms.Timer

    Public Sub New()
        lblStav.Dock = System.Windows.Forms.DockStyle.Fill
        lblStav.TextAlign = ContentAlignment.MiddleLeft
        Controls.Add(lblStav)
        ' Refreshes every 2000 ms. The constructor also calls RefreshState once, so the text is
        ' filled before the first tick.
        tmrRefresh.Interval = 2000
        tmrRefresh.Enabled = True
        RefreshState()
    End Sub

    Public ReadOnly Property StateText As String
        Get
            Return lblStav.Text
        End Get
    End Property

    ''' <summary>
    ''' The working set in bytes is divided by 1024 twice. For example, 157286400 bytes shows as
    ''' "150.0 MB", with the current culture's decimal separator.
    ''' </summary>
    Public Sub RefreshState()
        Dim Spojeni As Integer = NETCore.Database.ConnectionList.Count
        Dim Pamet As Long = Diagnostics.Process.GetCurrentProcess.WorkingSet64
        lblStav.Text = "Spojení: " & Spojeni & "   Paměť: " & Format(Pamet / 1024 / 1024, "#0.0") & " MB"
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRefresh.Tick
        ' Skipped while hidden, so a hidden strip keeps the values of its last visible refresh.
        If Me.Visible Then RefreshState()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing the timer stops its ticks once the control is disposed.
        If disposing Then tmrRefresh.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
