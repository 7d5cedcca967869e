Partial Class FrmTisk
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboTiskarna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboDokument As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_Kopie As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents BtnTisk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnNahled As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Set")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTisk))
        Me.chkUsePrintServer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboDokument = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Kopie = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CboTiskarna = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnTisk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnNahled = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnExport = New Infragistics.Win.Misc.UltraButton()
        Me.gbPrint = New Infragistics.Win.Misc.UltraGroupBox()
        Me.gbSendEmail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.txtEmailAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSendByEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPrint = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        CType(Me.chkUsePrintServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.gbPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPrint.SuspendLayout()
        CType(Me.gbSendEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSendEmail.SuspendLayout()
        CType(Me.txtEmailAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendByEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUsePrintServer
        '
        Me.chkUsePrintServer.Location = New System.Drawing.Point(104, 81)
        Me.chkUsePrintServer.Name = "chkUsePrintServer"
        Me.chkUsePrintServer.Size = New System.Drawing.Size(324, 20)
        Me.chkUsePrintServer.TabIndex = 3
        Me.chkUsePrintServer.Tag = "<LS:346#>"
        Me.chkUsePrintServer.Text = "Tento dokument tisknout přes ObroLin PrintServer "
        Me.chkUsePrintServer.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'Label1
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance12
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:342#>"
        Me.Label1.Text = "Tiskárna :"
        Me.Label1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'Label3
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance1
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(58, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:343#>"
        Me.Label3.Text = "Kopie :"
        Me.Label3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'CboDokument
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.CboDokument.Appearance = Appearance3
        Me.CboDokument.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.Image = My.Resources.Resources.Options_16
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton6.Appearance = Appearance10
        EditorButton6.Key = "Set"
        Me.CboDokument.ButtonsRight.Add(EditorButton6)
        Me.CboDokument.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.CboDokument.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboDokument.Location = New System.Drawing.Point(104, 13)
        Me.CboDokument.Name = "CboDokument"
        Me.CboDokument.Size = New System.Drawing.Size(324, 19)
        Me.CboDokument.TabIndex = 0
        '
        'Label2
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance2
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(11, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:341#>"
        Me.Label2.Text = "Tiskopis :"
        Me.Label2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'nm_Kopie
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.nm_Kopie.Appearance = Appearance4
        Me.nm_Kopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nm_Kopie.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.nm_Kopie.FormatString = "#0"
        Me.nm_Kopie.Location = New System.Drawing.Point(104, 57)
        Me.nm_Kopie.MaskInput = "nnnn"
        Me.nm_Kopie.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nm_Kopie.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nm_Kopie.Name = "nm_Kopie"
        Me.nm_Kopie.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Kopie.Size = New System.Drawing.Size(64, 19)
        Me.nm_Kopie.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Kopie.TabIndex = 2
        Me.nm_Kopie.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CboTiskarna
        '
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Me.CboTiskarna.Appearance = Appearance6
        Me.CboTiskarna.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTiskarna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.CboTiskarna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboTiskarna.Location = New System.Drawing.Point(104, 35)
        Me.CboTiskarna.Name = "CboTiskarna"
        Me.CboTiskarna.Size = New System.Drawing.Size(210, 19)
        Me.CboTiskarna.TabIndex = 1
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(420, 124)
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(394, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 3
        Me.BtnStorno.Tag = "<LS:349#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnTisk
        '
        Me.BtnTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTisk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.BtnTisk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnTisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTisk.Location = New System.Drawing.Point(238, 10)
        Me.BtnTisk.Name = "BtnTisk"
        Me.BtnTisk.ShowOutline = False
        Me.BtnTisk.Size = New System.Drawing.Size(72, 25)
        Me.BtnTisk.TabIndex = 0
        Me.BtnTisk.Tag = "<LS:347#>"
        Me.BtnTisk.Text = "Tisk"
        '
        'BtnNahled
        '
        Me.BtnNahled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNahled.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.BtnNahled.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnNahled.Location = New System.Drawing.Point(316, 10)
        Me.BtnNahled.Name = "BtnNahled"
        Me.BtnNahled.ShowOutline = False
        Me.BtnNahled.Size = New System.Drawing.Size(72, 25)
        Me.BtnNahled.TabIndex = 2
        Me.BtnNahled.Tag = "<LS:348#>"
        Me.BtnNahled.Text = "Náhled"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.BtnTisk)
        Me.Panel1.Controls.Add(Me.BtnNahled)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 295)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(476, 44)
        Me.Panel1.TabIndex = 369
        '
        'UltraLabel3
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(476, 1)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolBar
        Me.btnExport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnExport.Location = New System.Drawing.Point(160, 10)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.ShowOutline = False
        Me.btnExport.Size = New System.Drawing.Size(72, 25)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Tag = ""
        Me.btnExport.Text = "Export"
        Me.btnExport.Visible = False
        '
        'gbPrint
        '
        Me.gbPrint.Controls.Add(Me.CboDokument)
        Me.gbPrint.Controls.Add(Me.nm_Kopie)
        Me.gbPrint.Controls.Add(Me.chkUsePrintServer)
        Me.gbPrint.Controls.Add(Me.CboTiskarna)
        Me.gbPrint.Controls.Add(Me.Label2)
        Me.gbPrint.Controls.Add(Me.Label1)
        Me.gbPrint.Controls.Add(Me.Label3)
        Me.gbPrint.Location = New System.Drawing.Point(11, 98)
        Me.gbPrint.Name = "gbPrint"
        Me.gbPrint.Size = New System.Drawing.Size(450, 112)
        Me.gbPrint.TabIndex = 3
        Me.gbPrint.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'gbSendEmail
        '
        Me.gbSendEmail.Controls.Add(Me.txtEmailAdress)
        Me.gbSendEmail.Controls.Add(Me.UltraLabel1)
        Me.gbSendEmail.Location = New System.Drawing.Point(11, 242)
        Me.gbSendEmail.Name = "gbSendEmail"
        Me.gbSendEmail.Size = New System.Drawing.Size(450, 43)
        Me.gbSendEmail.TabIndex = 4
        Me.gbSendEmail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtEmailAdress
        '
        Me.txtEmailAdress.Location = New System.Drawing.Point(104, 12)
        Me.txtEmailAdress.Name = "txtEmailAdress"
        Me.txtEmailAdress.Size = New System.Drawing.Size(324, 21)
        Me.txtEmailAdress.TabIndex = 1
        '
        'UltraLabel1
        '
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel1.TabIndex = 4
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Emailová adresa :"
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'chkSendByEmail
        '
        Me.chkSendByEmail.Location = New System.Drawing.Point(12, 216)
        Me.chkSendByEmail.Name = "chkSendByEmail"
        Me.chkSendByEmail.Size = New System.Drawing.Size(449, 20)
        Me.chkSendByEmail.TabIndex = 2
        Me.chkSendByEmail.Tag = ""
        Me.chkSendByEmail.Text = "Odeslat tento dokument emailem (PDF)"
        Me.chkSendByEmail.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'chkPrint
        '
        Me.chkPrint.Checked = True
        Me.chkPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrint.Location = New System.Drawing.Point(12, 72)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(324, 20)
        Me.chkPrint.TabIndex = 1
        Me.chkPrint.Tag = ""
        Me.chkPrint.Text = "Vytisknout dokument na tiskárně"
        Me.chkPrint.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "---"
        Me.AxCaption1.Description = "V rozbalovacím seznamu zvolte tiskopis a stikem tlačítka tisk dokumenty vytisknet" & _
            "e. Export dokumentu je možné provést z náhledu."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Printer_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(476, 60)
        Me.AxCaption1.TabIndex = 0
        '
        'FrmTisk
        '
        Me.AcceptButton = Me.BtnTisk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(476, 339)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.chkSendByEmail)
        Me.Controls.Add(Me.gbSendEmail)
        Me.Controls.Add(Me.gbPrint)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmTisk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tisk"
        CType(Me.chkUsePrintServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.gbPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPrint.ResumeLayout(False)
        Me.gbPrint.PerformLayout()
        CType(Me.gbSendEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSendEmail.ResumeLayout(False)
        Me.gbSendEmail.PerformLayout()
        CType(Me.txtEmailAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendByEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkUsePrintServer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gbPrint As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents gbSendEmail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtEmailAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkSendByEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPrint As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
End Class
