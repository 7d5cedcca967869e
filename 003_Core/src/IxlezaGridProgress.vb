' Used by its caller IxleZaGrid (GridProgress): the overlay shown over the grid while
' LoadDataAsync runs; StartIndicator/StopIndicator, the cancel button and OnCancelClick.
Public Class IxlezaGridProgress
    Inherits System.Windows.Forms.UserControl

    Public Event OnCancelClick()

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents pbIndicator As System.Windows.Forms.ProgressBar
    Public WithEvents btnCancel As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the AllowCancel of the last StartIndicator call; StopIndicator leaves it unchanged.
    ''' </summary>
    Private iAllowCancel As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.pbIndicator = New System.Windows.Forms.ProgressBar
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.BackColor = System.Drawing.Color.White
        Me.lblInfo.AutoSize = False
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfo.Text = "Načítám data..."
        Me.lblInfo.Size = New System.Drawing.Size(240, 20)
        Me.pbIndicator.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        ' A speed of 0 keeps the marquee still until StartIndicator sets it moving.
        Me.pbIndicator.MarqueeAnimationSpeed = 0
        Me.pbIndicator.Size = New System.Drawing.Size(240, 12)
        Me.btnCancel.Text = "Zrušit"
        Me.btnCancel.Size = New System.Drawing.Size(90, 24)
        Me.btnCancel.Visible = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pbIndicator)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "IxlezaGridProgress"
        Me.Size = New System.Drawing.Size(300, 120)
        Me.ResumeLayout(False)
        PlaceControls()
    End Sub

    ''' <summary>
    ''' Starts the marquee; the cancel button is shown only when the load can be cancelled.
    ''' </summary>
    Public Sub StartIndicator(ByVal AllowCancel As Boolean)
        iAllowCancel = AllowCancel
        Me.pbIndicator.MarqueeAnimationSpeed = 30
        Me.btnCancel.Visible = AllowCancel
        ' Enabled follows AllowCancel as well, so a hidden button cannot be triggered.
        Me.btnCancel.Enabled = AllowCancel
        PlaceControls()
    End Sub

    Public Sub StopIndicator()
        Me.pbIndicator.MarqueeAnimationSpeed = 0
        ' Only stops the marquee and hides the button; the overlay itself stays until its owner
        ' hides it.
        Me.btnCancel.Visible = False
    End Sub

    Private Sub PlaceControls()
        ' The label, the bar and the button are stacked at y, y+22 and y+38 and centred
        ' horizontally. Example with a 300x120 client area: y = (120-64)\2 = 28, so the label and
        ' the bar are at x = 30 and the button is at x = (300-90)\2 = 105, y = 66.
        Dim y As Integer = Math.Max(0, (Me.ClientSize.Height - 64) \ 2)
        Me.lblInfo.Location = New System.Drawing.Point(Math.Max(0, (Me.ClientSize.Width - Me.lblInfo.Width) \ 2), y)
        Me.pbIndicator.Location = New System.Drawing.Point(Math.Max(0, (Me.ClientSize.Width - Me.pbIndicator.Width) \ 2), y + 22)
        Me.btnCancel.Location = New System.Drawing.Point(Math.Max(0, (Me.ClientSize.Width - Me.btnCancel.Width) \ 2), y + 38)
    End Sub

    Private Sub IxlezaGridProgress_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PlaceControls()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The click raises OnCancelClick only when the current load was started with AllowCancel.
        If iAllowCancel Then RaiseEvent OnCancelClick()
    End Sub

End Class
