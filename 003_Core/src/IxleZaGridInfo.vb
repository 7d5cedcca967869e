' Used by its caller IxleZaGrid (InfoPanel): the panel laid over an empty grid. It tells
' that there are no rows (NoItemsLabel), offers "clear filters" when filters hide every row and
' an optional add button; the buttons raise OnClearFilters and OnAddClick.
Public Class IxleZaGridInfo
    Inherits System.Windows.Forms.UserControl

    Public Event OnAddClick()
    Public Event OnClearFilters()

    Friend WithEvents lblNoItems As System.Windows.Forms.Label
    Friend WithEvents btnClearFilters As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button

    ''' <summary>
    ''' PlaceControls reads these flags rather than the buttons' Visible, which reads False while
    ''' the panel itself is hidden.
    ''' </summary>
    Private iViewClearFiltersButton As Boolean = False
    Private iViewAddButton As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.lblNoItems = New System.Windows.Forms.Label
        Me.btnClearFilters = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.BackColor = System.Drawing.Color.White
        Me.lblNoItems.AutoSize = False
        Me.lblNoItems.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoItems.ForeColor = System.Drawing.Color.Gray
        Me.lblNoItems.Text = "Žádné položky k zobrazení"
        Me.lblNoItems.Size = New System.Drawing.Size(300, 20)
        Me.btnClearFilters.Text = "Zrušit filtry"
        Me.btnClearFilters.Size = New System.Drawing.Size(110, 24)
        Me.btnClearFilters.Visible = False
        Me.btnAdd.Text = "Přidat"
        Me.btnAdd.Size = New System.Drawing.Size(110, 24)
        Me.btnAdd.Visible = False
        Me.Controls.Add(Me.lblNoItems)
        Me.Controls.Add(Me.btnClearFilters)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "IxleZaGridInfo"
        Me.Size = New System.Drawing.Size(300, 120)
        Me.ResumeLayout(False)
        ' Lays out the controls for the initial 300x120 size; the Resize handler repeats this on
        ' every size change.
        PlaceControls()
    End Sub

    Public Property NoItemsLabel As String
        Get
            Return Me.lblNoItems.Text
        End Get
        Set(ByVal value As String)
            Me.lblNoItems.Text = value
        End Set
    End Property

    Public Property ViewClearFiltersButton As Boolean
        Get
            Return iViewClearFiltersButton
        End Get
        Set(ByVal value As Boolean)
            ' The setter stores the flag, shows or hides the button and re-lays the row, so the
            ' remaining buttons stay centred.
            iViewClearFiltersButton = value
            Me.btnClearFilters.Visible = value
            PlaceControls()
        End Set
    End Property

    Public Property ViewAddButton As Boolean
        Get
            Return iViewAddButton
        End Get
        Set(ByVal value As Boolean)
            ' The same pattern as ViewClearFiltersButton.
            iViewAddButton = value
            Me.btnAdd.Visible = value
            PlaceControls()
        End Set
    End Property

    Public Property AddButtonText As String
        Get
            Return Me.btnAdd.Text
        End Get
        Set(ByVal value As String)
            Me.btnAdd.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The label goes at y and the buttons one row lower at y+28, both centred horizontally.
    ''' Example with a 300x120 client area: y = (120-56)\2 = 32, and the label is 300 wide at
    ''' (0,32). With both buttons, total = 2*(110+6) = 232 and x = (300-232)\2 = 34, so the buttons
    ''' sit at (34,60) and (150,60). With one button, total = 116 and x = 92.
    ''' </summary>
    Private Sub PlaceControls()
        Dim y As Integer = Math.Max(0, (Me.ClientSize.Height - 56) \ 2)
        ' The label is at least 100 wide even when the panel is narrower.
        Me.lblNoItems.Width = Math.Max(100, Me.ClientSize.Width)
        Me.lblNoItems.Location = New System.Drawing.Point(0, y)
        Dim buttons As New List(Of System.Windows.Forms.Button)
        ' When both buttons are shown, "clear filters" is placed left of "add".
        If iViewClearFiltersButton Then buttons.Add(Me.btnClearFilters)
        If iViewAddButton Then buttons.Add(Me.btnAdd)
        Dim total As Integer = 0
        For Each b In buttons
            total += b.Width + 6
        Next
        Dim x As Integer = Math.Max(0, (Me.ClientSize.Width - total) \ 2)
        For Each b In buttons
            b.Location = New System.Drawing.Point(x, y + 28)
            x += b.Width + 6
        Next
    End Sub

    ''' <summary>
    ''' Re-centres the label and buttons whenever the panel is resized.
    ''' </summary>
    Private Sub IxleZaGridInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PlaceControls()
    End Sub

    Private Sub btnClearFilters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearFilters.Click
        ' The panel only raises the event, and the grid that owns it does the clearing.
        RaiseEvent OnClearFilters()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        RaiseEvent OnAddClick()
    End Sub

End Class
