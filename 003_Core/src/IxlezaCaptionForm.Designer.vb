<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IxlezaCaptionForm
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceHotTrackButtonStyle As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceButtonStyle As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnOptions = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSpliter2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbSplitter = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkCtvrtleti = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkUCTRok = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnFormButtons = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnFly = New Infragistics.Win.Misc.UltraButton()
        Me.imgImage = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFormButtons.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 12.0!
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblDesc.Appearance = Appearance1
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDesc.Location = New System.Drawing.Point(209, 3)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Padding = New System.Drawing.Size(4, 1)
        Me.lblDesc.Size = New System.Drawing.Size(189, 21)
        Me.lblDesc.TabIndex = 288
        Me.lblDesc.Text = "Popis aktualniho panelu"
        Me.lblDesc.UseAppStyling = False
        Me.lblDesc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraPanel1
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraPanel1.Appearance = Appearance2
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Panel7)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.pnFormButtons)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.imgImage)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(1033, 31)
        Me.UltraPanel1.TabIndex = 293
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(35, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(0, 2, 5, 2)
        Me.Panel7.Size = New System.Drawing.Size(973, 31)
        Me.Panel7.TabIndex = 303
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.btnOptions)
        Me.Panel4.Controls.Add(Me.UltraLabel4)
        Me.Panel4.Controls.Add(Me.lblSpliter2)
        Me.Panel4.Controls.Add(Me.lblDesc)
        Me.Panel4.Controls.Add(Me.UltraLabel1)
        Me.Panel4.Controls.Add(Me.lbSplitter)
        Me.Panel4.Controls.Add(Me.lblCaption)
        Me.Panel4.Controls.Add(Me.ChkCtvrtleti)
        Me.Panel4.Controls.Add(Me.ChkUCTRok)
        Me.Panel4.Controls.Add(Me.UltraLabel7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 3, 2, 3)
        Me.Panel4.Size = New System.Drawing.Size(968, 27)
        Me.Panel4.TabIndex = 292
        '
        'btnOptions
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.SizeInPoints = 8.0!
        Appearance8.FontData.UnderlineAsString = "False"
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.Image = My.Resources.Resources.view_list_icons
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance8.TextVAlignAsString = "Middle"
        Me.btnOptions.Appearance = Appearance8
        Me.btnOptions.AutoSize = True
        Me.btnOptions.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.btnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOptions.Dock = System.Windows.Forms.DockStyle.Left
        AppearanceHotTrackButtonStyle.BackColor = System.Drawing.Color.White
        AppearanceHotTrackButtonStyle.BackColor2 = System.Drawing.Color.WhiteSmoke
        AppearanceHotTrackButtonStyle.FontData.UnderlineAsString = "False"
        AppearanceHotTrackButtonStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOptions.HotTrackAppearance = AppearanceHotTrackButtonStyle
        Me.btnOptions.Location = New System.Drawing.Point(404, 3)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Padding = New System.Drawing.Size(2, 2)
        AppearanceButtonStyle.BackColor = System.Drawing.Color.Gainsboro
        AppearanceButtonStyle.BackColor2 = System.Drawing.Color.LightGray
        AppearanceButtonStyle.BorderColor = System.Drawing.Color.Gray
        AppearanceButtonStyle.ForeColor = System.Drawing.Color.Black
        Me.btnOptions.PressedAppearance = AppearanceButtonStyle
        Me.btnOptions.ShowFocusRect = False
        Me.btnOptions.ShowOutline = False
        Me.btnOptions.Size = New System.Drawing.Size(83, 21)
        Me.btnOptions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnOptions.TabIndex = 310
        Me.btnOptions.Text = "Možnosti"
        Me.btnOptions.UseAppStyling = False
        Me.btnOptions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnOptions.Visible = False
        '
        'UltraLabel4
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 12.0!
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance9
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel4.Location = New System.Drawing.Point(399, 3)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Padding = New System.Drawing.Size(4, 1)
        Me.UltraLabel4.Size = New System.Drawing.Size(5, 21)
        Me.UltraLabel4.TabIndex = 313
        Me.UltraLabel4.UseAppStyling = False
        Me.UltraLabel4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpliter2
        '
        Appearance10.BackColor = System.Drawing.Color.Silver
        Appearance10.BackColor2 = System.Drawing.Color.LightGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.lblSpliter2.Appearance = Appearance10
        Me.lblSpliter2.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSpliter2.Location = New System.Drawing.Point(398, 3)
        Me.lblSpliter2.Name = "lblSpliter2"
        Me.lblSpliter2.Size = New System.Drawing.Size(1, 21)
        Me.lblSpliter2.TabIndex = 312
        '
        'UltraLabel1
        '
        Appearance11.BackColor = System.Drawing.Color.Silver
        Appearance11.BackColor2 = System.Drawing.Color.LightGray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel1.Location = New System.Drawing.Point(208, 3)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(1, 21)
        Me.UltraLabel1.TabIndex = 311
        '
        'lbSplitter
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.LightGreen
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.lbSplitter.Appearance = Appearance3
        Me.lbSplitter.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbSplitter.Location = New System.Drawing.Point(207, 3)
        Me.lbSplitter.Name = "lbSplitter"
        Me.lbSplitter.Size = New System.Drawing.Size(1, 21)
        Me.lbSplitter.TabIndex = 309
        '
        'lblCaption
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 12.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblCaption.Appearance = Appearance7
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCaption.Location = New System.Drawing.Point(3, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Padding = New System.Drawing.Size(3, 0)
        Me.lblCaption.Size = New System.Drawing.Size(204, 21)
        Me.lblCaption.TabIndex = 287
        Me.lblCaption.Text = "Název aktuálního panelu"
        Me.lblCaption.UseAppStyling = False
        Me.lblCaption.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChkCtvrtleti
        '
        Me.ChkCtvrtleti.BackColor = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtvrtleti.Location = New System.Drawing.Point(97, 213)
        Me.ChkCtvrtleti.Name = "ChkCtvrtleti"
        Me.ChkCtvrtleti.Size = New System.Drawing.Size(14, 14)
        Me.ChkCtvrtleti.TabIndex = 304
        '
        'ChkUCTRok
        '
        Me.ChkUCTRok.BackColor = System.Drawing.Color.Transparent
        Me.ChkUCTRok.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkUCTRok.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkUCTRok.Location = New System.Drawing.Point(79, 213)
        Me.ChkUCTRok.Name = "ChkUCTRok"
        Me.ChkUCTRok.Size = New System.Drawing.Size(14, 14)
        Me.ChkUCTRok.TabIndex = 261
        '
        'UltraLabel7
        '
        Appearance6.BackColor = System.Drawing.Color.Silver
        Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance6
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 3)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(3, 21)
        Me.UltraLabel7.TabIndex = 308
        '
        'pnFormButtons
        '
        Me.pnFormButtons.BackColor = System.Drawing.Color.Transparent
        Me.pnFormButtons.Controls.Add(Me.Panel1)
        Me.pnFormButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFormButtons.Location = New System.Drawing.Point(1008, 0)
        Me.pnFormButtons.Name = "pnFormButtons"
        Me.pnFormButtons.Size = New System.Drawing.Size(25, 31)
        Me.pnFormButtons.TabIndex = 295
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnFly)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(25, 31)
        Me.Panel1.TabIndex = 2
        '
        'btnFly
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Webdings"
        Appearance4.FontData.SizeInPoints = 8.0!
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.Image = My.Resources.Resources.win_zoomout
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFly.Appearance = Appearance4
        Me.btnFly.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFly.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance5.BorderColor = System.Drawing.Color.Transparent
        Appearance5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnFly.HotTrackAppearance = Appearance5
        Me.btnFly.Location = New System.Drawing.Point(0, 0)
        Me.btnFly.Name = "btnFly"
        Me.btnFly.ShowFocusRect = False
        Me.btnFly.ShowOutline = False
        Me.btnFly.Size = New System.Drawing.Size(25, 31)
        Me.btnFly.TabIndex = 0
        Me.btnFly.TabStop = False
        Me.btnFly.UseAppStyling = False
        Me.btnFly.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFly.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'imgImage
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.imgImage.Appearance = Appearance12
        Me.imgImage.BackColor = System.Drawing.Color.Transparent
        Me.imgImage.BorderShadowColor = System.Drawing.Color.Empty
        Me.imgImage.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgImage.Location = New System.Drawing.Point(0, 0)
        Me.imgImage.Name = "imgImage"
        Me.imgImage.Padding = New System.Drawing.Size(5, 5)
        Me.imgImage.Size = New System.Drawing.Size(35, 31)
        Me.imgImage.TabIndex = 0
        Me.imgImage.Visible = False
        '
        'UltraLabel2
        '
        Appearance13.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance13
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 31)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(1033, 1)
        Me.UltraLabel2.TabIndex = 294
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IxlezaCaptionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "IxlezaCaptionForm"
        Me.Size = New System.Drawing.Size(1033, 32)
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFormButtons.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDesc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkCtvrtleti As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkUCTRok As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnFormButtons As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnFly As Infragistics.Win.Misc.UltraButton
    Friend WithEvents imgImage As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbSplitter As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOptions As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSpliter2 As Infragistics.Win.Misc.UltraLabel
End Class
