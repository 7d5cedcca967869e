<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescButtonVertical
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
        Me.lblText = New Infragistics.Win.Misc.UltraLabel
        Me.btnClick = New Infragistics.Win.Misc.UltraButton
        Me.pnColor.ClientArea.SuspendLayout()
        Me.pnColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnColor
        '
        Appearance1.BackColor = System.Drawing.Color.PapayaWhip
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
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
        Me.pnColor.Size = New System.Drawing.Size(230, 150)
        Me.pnColor.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Padding = New System.Drawing.Size(4, 4)
        Me.lblText.Size = New System.Drawing.Size(226, 104)
        Me.lblText.TabIndex = 3
        Me.lblText.UseAppStyling = False
        Me.lblText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClick
        '
        Me.btnClick.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClick.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnClick.Location = New System.Drawing.Point(0, 104)
        Me.btnClick.Name = "btnClick"
        Me.btnClick.Size = New System.Drawing.Size(226, 42)
        Me.btnClick.TabIndex = 2
        '
        'DescButtonVertical
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnColor)
        Me.Name = "DescButtonVertical"
        Me.Size = New System.Drawing.Size(230, 150)
        Me.pnColor.ClientArea.ResumeLayout(False)
        Me.pnColor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnColor As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lblText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnClick As Infragistics.Win.Misc.UltraButton

End Class
