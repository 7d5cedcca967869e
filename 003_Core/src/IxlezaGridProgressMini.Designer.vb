<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IxlezaGridProgressMini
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UA1 = New Infragistics.Win.UltraActivityIndicator.UltraActivityIndicator
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'UA1
        '
        Me.UA1.AnimationSpeed = 50
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UA1.Appearance = Appearance1
        Me.UA1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UA1.CausesValidation = True
        Me.UA1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UA1.Location = New System.Drawing.Point(0, 1)
        Appearance2.BackColor = System.Drawing.Color.DodgerBlue
        Me.UA1.MarqueeFillAppearance = Appearance2
        Me.UA1.Name = "UA1"
        Me.UA1.Size = New System.Drawing.Size(650, 21)
        Me.UA1.TabIndex = 10
        Me.UA1.TabStop = True
        Me.UA1.UseAppStyling = False
        Me.UA1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UA1.ViewStyle = Infragistics.Win.UltraActivityIndicator.ActivityIndicatorViewStyle.Marquee
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalReversed
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlignAsString = "Center"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 1)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(650, 21)
        Me.UltraLabel1.TabIndex = 11
        Me.UltraLabel1.Text = "Probíha aktualizace zobrazení..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Aqua
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 1)
        Me.Panel1.TabIndex = 12
        '
        'IxlezaGridProgressMini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UA1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "IxlezaGridProgressMini"
        Me.Size = New System.Drawing.Size(650, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UA1 As Infragistics.Win.UltraActivityIndicator.UltraActivityIndicator
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
