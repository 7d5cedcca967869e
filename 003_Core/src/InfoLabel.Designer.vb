<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoLabel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblInfo As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.LblInfo = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnInfo = New System.Windows.Forms.Panel
        Me.pnUnlock = New System.Windows.Forms.Panel
        Me.btnUnlock = New Infragistics.Win.Misc.UltraButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.pnInfo.SuspendLayout()
        Me.pnUnlock.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblInfo
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblInfo.Appearance = Appearance3
        Me.LblInfo.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.LblInfo.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo.ImageSize = New System.Drawing.Size(14, 14)
        Me.LblInfo.InnerBorderPadding = New System.Drawing.Size(3, 0)
        Me.LblInfo.Location = New System.Drawing.Point(0, 0)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(324, 21)
        Me.LblInfo.TabIndex = 289
        Me.LblInfo.Text = "---"
        Me.LblInfo.UseMnemonic = False
        Me.LblInfo.WrapText = False
        '
        'Panel1
        '
        Me.Panel1.AccessibleRole = System.Windows.Forms.AccessibleRole.Client
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 154)
        Me.Panel1.TabIndex = 290
        '
        'pnInfo
        '
        Me.pnInfo.Controls.Add(Me.LblInfo)
        Me.pnInfo.Controls.Add(Me.pnUnlock)
        Me.pnInfo.Controls.Add(Me.Panel3)
        Me.pnInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.Size = New System.Drawing.Size(400, 22)
        Me.pnInfo.TabIndex = 291
        '
        'pnUnlock
        '
        Me.pnUnlock.Controls.Add(Me.btnUnlock)
        Me.pnUnlock.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnUnlock.Location = New System.Drawing.Point(324, 0)
        Me.pnUnlock.Name = "pnUnlock"
        Me.pnUnlock.Padding = New System.Windows.Forms.Padding(1)
        Me.pnUnlock.Size = New System.Drawing.Size(76, 21)
        Me.pnUnlock.TabIndex = 290
        Me.pnUnlock.Visible = False
        '
        'btnUnlock
        '
        Me.btnUnlock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUnlock.Location = New System.Drawing.Point(1, 1)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.ShowFocusRect = False
        Me.btnUnlock.ShowOutline = False
        Me.btnUnlock.Size = New System.Drawing.Size(74, 19)
        Me.btnUnlock.TabIndex = 0
        Me.btnUnlock.Tag = "<LS:2308#>"
        Me.btnUnlock.Text = "Odemknout"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(400, 1)
        Me.Panel3.TabIndex = 291
        '
        'InfoLabel
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnInfo)
        Me.Name = "InfoLabel"
        Me.Size = New System.Drawing.Size(400, 176)
        Me.pnInfo.ResumeLayout(False)
        Me.pnUnlock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnInfo As System.Windows.Forms.Panel
    Friend WithEvents pnUnlock As System.Windows.Forms.Panel
    Friend WithEvents btnUnlock As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
