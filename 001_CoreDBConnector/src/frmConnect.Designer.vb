<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Edit")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnect))
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.CboPripojeni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.frmConnect_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboJazyk = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.UP1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.LblInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkAutoConnect = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.CboPripojeni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmConnect_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cboJazyk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkAutoConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OptionButtonGlyphOnly
        Me.BtnOK.Location = New System.Drawing.Point(296, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(70, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Tag = "<LS:23#>"
        Me.BtnOK.Text = "OK"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OptionButtonGlyphOnly
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(374, 9)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(70, 25)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Tag = "<LS:24#>"
        Me.BtnCancel.Text = "Storno"
        '
        'CboPripojeni
        '
        Appearance2.BorderColor = System.Drawing.Color.DarkGray
        Me.CboPripojeni.Appearance = Appearance2
        Me.CboPripojeni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.TextHAlignAsString = "Center"
        EditorButton2.Appearance = Appearance5
        EditorButton2.Key = "Edit"
        EditorButton2.Text = "..."
        EditorButton2.Width = 20
        Me.CboPripojeni.ButtonsRight.Add(EditorButton2)
        Me.CboPripojeni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OptionButtonGlyphOnly
        Me.CboPripojeni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboPripojeni.Location = New System.Drawing.Point(137, 93)
        Me.CboPripojeni.Name = "CboPripojeni"
        Me.CboPripojeni.Size = New System.Drawing.Size(271, 19)
        Me.CboPripojeni.TabIndex = 0
        '
        'UltraLabel1
        '
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.Location = New System.Drawing.Point(14, 93)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(117, 21)
        Me.UltraLabel1.TabIndex = 3
        Me.UltraLabel1.Tag = "<LS:21#>"
        Me.UltraLabel1.Text = "Soubor připojení :"
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmConnect_Fill_Panel
        '
        Me.frmConnect_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.frmConnect_Fill_Panel.Controls.Add(Me.Panel1)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.UP1)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.LblInfo)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.ChkAutoConnect)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.frmConnect_Fill_Panel.Controls.Add(Me.CboPripojeni)
        Me.frmConnect_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmConnect_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmConnect_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmConnect_Fill_Panel.Name = "frmConnect_Fill_Panel"
        Me.frmConnect_Fill_Panel.Size = New System.Drawing.Size(454, 237)
        Me.InboxControlStyler1.SetStyleSettings(Me.frmConnect_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.frmConnect_Fill_Panel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.cboJazyk)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 193)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(454, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel1.TabIndex = 357
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(454, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cboJazyk
        '
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Me.cboJazyk.Appearance = Appearance4
        Me.cboJazyk.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboJazyk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OptionButtonGlyphOnly
        Me.cboJazyk.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboJazyk.Location = New System.Drawing.Point(14, 11)
        Me.cboJazyk.Name = "cboJazyk"
        Me.cboJazyk.Size = New System.Drawing.Size(117, 19)
        Me.cboJazyk.TabIndex = 358
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Připojení k serveru"
        Me.AxCaption1.Description = "Výběr spojení k databázi informačního systému IxleZa. Prosím zvolte soubor s info" & _
    "rmacemi o připojení..."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Database_Connect
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(454, 75)
        Me.AxCaption1.TabIndex = 356
        '
        'UP1
        '
        Me.UP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.LightGray
        Appearance9.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.BorderColor = System.Drawing.Color.DarkGray
        Appearance9.BorderColor2 = System.Drawing.Color.DarkGray
        Appearance9.BorderColor3DBase = System.Drawing.Color.DarkGray
        Me.UP1.Appearance = Appearance9
        Me.UP1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance7.BackColor = System.Drawing.Color.SteelBlue
        Appearance7.BackColor2 = System.Drawing.Color.MidnightBlue
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UP1.FillAppearance = Appearance7
        Me.UP1.Location = New System.Drawing.Point(137, 172)
        Me.UP1.Margin = New System.Windows.Forms.Padding(0)
        Me.UP1.Name = "UP1"
        Me.UP1.SegmentWidth = 0
        Me.UP1.Size = New System.Drawing.Size(273, 18)
        Me.UP1.TabIndex = 355
        Me.UP1.Text = "[Formatted]"
        Me.UP1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UP1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UP1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UP1.Value = 20
        Me.UP1.Visible = False
        '
        'LblInfo
        '
        Appearance3.TextVAlignAsString = "Bottom"
        Me.LblInfo.Appearance = Appearance3
        Me.LblInfo.Location = New System.Drawing.Point(137, 146)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(271, 23)
        Me.LblInfo.TabIndex = 354
        Me.LblInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChkAutoConnect
        '
        Me.ChkAutoConnect.Location = New System.Drawing.Point(137, 120)
        Me.ChkAutoConnect.Name = "ChkAutoConnect"
        Me.ChkAutoConnect.Size = New System.Drawing.Size(271, 20)
        Me.ChkAutoConnect.TabIndex = 1
        Me.ChkAutoConnect.Tag = "<LS:22#>"
        Me.ChkAutoConnect.Text = "Připojovat automaticky"
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.False
        '
        'frmConnect
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(454, 237)
        Me.Controls.Add(Me.frmConnect_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(460, 265)
        Me.MinimumSize = New System.Drawing.Size(460, 265)
        Me.Name = "frmConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Tag = "<LS:20#>"
        Me.Text = "IxleZa.NET - Připojení k serveru"
        CType(Me.CboPripojeni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmConnect_Fill_Panel.ResumeLayout(False)
        Me.frmConnect_Fill_Panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboJazyk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkAutoConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboPripojeni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents frmConnect_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents ChkAutoConnect As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UP1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboJazyk As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
End Class
