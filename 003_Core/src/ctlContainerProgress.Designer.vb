<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlContainerProgress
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
        Dim UltraLabel1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim lblInfoBackAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim lblOpDescriptionAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim lblInfoAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfoBack = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblOpDescription = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        UltraLabel1Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        UltraLabel1Appearance.BorderColor = System.Drawing.Color.Silver
        UltraLabel1Appearance.FontData.BoldAsString = "False"
        UltraLabel1Appearance.FontData.Name = "Tahoma"
        UltraLabel1Appearance.FontData.SizeInPoints = 8.0!
        UltraLabel1Appearance.ForeColor = System.Drawing.Color.White
        UltraLabel1Appearance.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        UltraLabel1Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraLabel1Appearance.TextHAlignAsString = "Center"
        UltraLabel1Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = UltraLabel1Appearance
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraLabel1.Location = New System.Drawing.Point(5, 5)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(434, 259)
        Me.UltraLabel1.TabIndex = 1
        '
        'lblInfoBack
        '
        lblInfoBackAppearance.BackColor = System.Drawing.Color.White
        lblInfoBackAppearance.BorderColor = System.Drawing.Color.DarkGray
        lblInfoBackAppearance.FontData.BoldAsString = "False"
        lblInfoBackAppearance.FontData.Name = "Tahoma"
        lblInfoBackAppearance.FontData.SizeInPoints = 8.0!
        lblInfoBackAppearance.ForeColor = System.Drawing.Color.Black
        lblInfoBackAppearance.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        lblInfoBackAppearance.ImageHAlign = Infragistics.Win.HAlign.Left
        lblInfoBackAppearance.TextHAlignAsString = "Center"
        lblInfoBackAppearance.TextVAlignAsString = "Middle"
        Me.lblInfoBack.Appearance = lblInfoBackAppearance
        Me.lblInfoBack.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.lblInfoBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfoBack.ImageSize = New System.Drawing.Size(32, 32)
        Me.lblInfoBack.Location = New System.Drawing.Point(5, 5)
        Me.lblInfoBack.Name = "lblInfoBack"
        Me.lblInfoBack.Size = New System.Drawing.Size(329, 67)
        Me.lblInfoBack.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(265, 43)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 25)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Storno"
        Me.btnCancel.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblOpDescription)
        Me.Panel1.Controls.Add(Me.lblInfo)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblInfoBack)
        Me.Panel1.Location = New System.Drawing.Point(53, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(339, 77)
        Me.Panel1.TabIndex = 5
        '
        'lblOpDescription
        '
        Me.lblOpDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblOpDescriptionAppearance.BackColor = System.Drawing.Color.White
        lblOpDescriptionAppearance.FontData.Name = "Tahoma"
        lblOpDescriptionAppearance.ForeColor = System.Drawing.Color.DimGray
        lblOpDescriptionAppearance.TextHAlignAsString = "Left"
        lblOpDescriptionAppearance.TextVAlignAsString = "Middle"
        Me.lblOpDescription.Appearance = lblOpDescriptionAppearance
        Me.lblOpDescription.Location = New System.Drawing.Point(72, 43)
        Me.lblOpDescription.Name = "lblOpDescription"
        Me.lblOpDescription.Size = New System.Drawing.Size(187, 25)
        Me.lblOpDescription.TabIndex = 6
        Me.lblOpDescription.Text = "Probíhá zpracování požadavku..."
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblInfoAppearance.BackColor = System.Drawing.Color.White
        lblInfoAppearance.FontData.BoldAsString = "True"
        lblInfoAppearance.FontData.Name = "Tahoma"
        lblInfoAppearance.FontData.SizeInPoints = 9.0!
        lblInfoAppearance.TextHAlignAsString = "Left"
        lblInfoAppearance.TextVAlignAsString = "Middle"
        Me.lblInfo.Appearance = lblInfoAppearance
        Me.lblInfo.Location = New System.Drawing.Point(72, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(254, 25)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "Název operace"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.ig_progressIndicator
        Me.PictureBox1.Location = New System.Drawing.Point(11, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(55, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'ctlContainerProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ctlContainerProgress"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(444, 269)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInfoBack As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOpDescription As Infragistics.Win.Misc.UltraLabel

End Class
