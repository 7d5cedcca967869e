<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescButtonHorizontal
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnColor = New Infragistics.Win.Misc.UltraPanel
        Me.btnClick = New Infragistics.Win.Misc.UltraButton
        Me.lblText = New Infragistics.Win.Misc.UltraLabel
        Me.pnColor.ClientArea.SuspendLayout()
        Me.pnColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnColor
        '
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BorderColor = System.Drawing.Color.RoyalBlue
        Me.pnColor.Appearance = Appearance1
        Me.pnColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        '
        'pnColor.ClientArea
        '
        Me.pnColor.ClientArea.Controls.Add(Me.lblText)
        Me.pnColor.ClientArea.Controls.Add(Me.btnClick)
        Me.pnColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnColor.Location = New System.Drawing.Point(0, 0)
        Me.pnColor.Name = "pnColor"
        Me.pnColor.Size = New System.Drawing.Size(359, 89)
        Me.pnColor.TabIndex = 0
        Me.pnColor.UseAppStyling = False
        Me.pnColor.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClick
        '
        Me.btnClick.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClick.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClick.Location = New System.Drawing.Point(255, 0)
        Me.btnClick.Name = "btnClick"
        Me.btnClick.Size = New System.Drawing.Size(100, 85)
        Me.btnClick.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Padding = New System.Drawing.Size(4, 4)
        Me.lblText.Size = New System.Drawing.Size(255, 85)
        Me.lblText.TabIndex = 1
        Me.lblText.UseAppStyling = False
        Me.lblText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'DescButtonHorizontal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnColor)
        Me.Name = "DescButtonHorizontal"
        Me.Size = New System.Drawing.Size(359, 89)
        Me.pnColor.ClientArea.ResumeLayout(False)
        Me.pnColor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnColor As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnClick As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblText As Infragistics.Win.Misc.UltraLabel

End Class
