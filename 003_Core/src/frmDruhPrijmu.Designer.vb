<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDruhPrijmu
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDruhPrijmu))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.CboDruhPrijmu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.LblPopis = New Infragistics.Win.Misc.UltraLabel
        Me.Get_DruhPrijmu_Fill_Panel = New System.Windows.Forms.Panel
        Me.FrmArchivace_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.IxlezaCaption1 = New IxlezaCaption
        Me.DT_Prijemka = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label30 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.CboDruhPrijmu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Get_DruhPrijmu_Fill_Panel.SuspendLayout()
        Me.FrmArchivace_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DT_Prijemka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CboDruhPrijmu
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.CboDruhPrijmu.Appearance = Appearance4
        Me.CboDruhPrijmu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboDruhPrijmu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CboDruhPrijmu.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.CboDruhPrijmu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboDruhPrijmu.Location = New System.Drawing.Point(194, 57)
        Me.CboDruhPrijmu.Name = "CboDruhPrijmu"
        Me.CboDruhPrijmu.Size = New System.Drawing.Size(277, 19)
        Me.CboDruhPrijmu.TabIndex = 250
        Me.CboDruhPrijmu.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance3
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(345, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 249
        Me.BtnOK.Tag = ""
        Me.BtnOK.Text = "OK"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(423, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 247
        Me.BtnStorno.Tag = ""
        Me.BtnStorno.Text = "Zavřít"
        '
        'LblPopis
        '
        Me.LblPopis.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPopis.ForeColor = System.Drawing.Color.DimGray
        Me.LblPopis.Location = New System.Drawing.Point(194, 78)
        Me.LblPopis.Name = "LblPopis"
        Me.LblPopis.Size = New System.Drawing.Size(277, 41)
        Me.LblPopis.TabIndex = 253
        Me.LblPopis.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'Get_DruhPrijmu_Fill_Panel
        '
        Me.Get_DruhPrijmu_Fill_Panel.Controls.Add(Me.FrmArchivace_Fill_Panel)
        Me.Get_DruhPrijmu_Fill_Panel.Controls.Add(Me.IxlezaCaption1)
        Me.Get_DruhPrijmu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Get_DruhPrijmu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Get_DruhPrijmu_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Get_DruhPrijmu_Fill_Panel.Name = "Get_DruhPrijmu_Fill_Panel"
        Me.Get_DruhPrijmu_Fill_Panel.Size = New System.Drawing.Size(506, 269)
        Me.Get_DruhPrijmu_Fill_Panel.TabIndex = 0
        '
        'FrmArchivace_Fill_Panel
        '
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.DT_Prijemka)
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.Label30)
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.Panel2)
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.LblPopis)
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.CboDruhPrijmu)
        Me.FrmArchivace_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmArchivace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmArchivace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmArchivace_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.FrmArchivace_Fill_Panel.Name = "FrmArchivace_Fill_Panel"
        Me.FrmArchivace_Fill_Panel.Size = New System.Drawing.Size(506, 224)
        Me.FrmArchivace_Fill_Panel.TabIndex = 252
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOK)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(506, 44)
        Me.Panel2.TabIndex = 365
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(506, 1)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance2
        Me.Label3.BackColorInternal = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(75, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 25)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = ""
        Me.Label3.Text = "Druh příjmu :"
        Me.Label3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Výběr druhu příjmu"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Zvolte druh příjmu na sklad pro položky dokladu"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = CType(resources.GetObject("IxlezaCaption1.Image"), System.Drawing.Image)
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(506, 45)
        Me.IxlezaCaption1.StartDateRange = IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 253
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = False
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'DT_Prijemka
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.DT_Prijemka.Appearance = Appearance5
        Me.DT_Prijemka.AutoSize = False
        Me.DT_Prijemka.BackColor = System.Drawing.Color.White
        Me.DT_Prijemka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DT_Prijemka.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.DT_Prijemka.DateButtons.Add(DateButton1)
        Me.DT_Prijemka.Location = New System.Drawing.Point(194, 22)
        Me.DT_Prijemka.Name = "DT_Prijemka"
        Me.DT_Prijemka.NonAutoSizeHeight = 23
        Me.DT_Prijemka.Size = New System.Drawing.Size(89, 25)
        Me.DT_Prijemka.TabIndex = 433
        Me.DT_Prijemka.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'Label30
        '
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.Label30.Appearance = Appearance6
        Me.Label30.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(38, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(150, 25)
        Me.Label30.TabIndex = 432
        Me.Label30.Tag = ""
        Me.Label30.Text = "Datum příjmu na sklad:"
        '
        'frmDruhPrijmu
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(506, 269)
        Me.Controls.Add(Me.Get_DruhPrijmu_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDruhPrijmu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "<LS:694#>"
        Me.Text = "Výběr druhu příjmu"
        CType(Me.CboDruhPrijmu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Get_DruhPrijmu_Fill_Panel.ResumeLayout(False)
        Me.FrmArchivace_Fill_Panel.ResumeLayout(False)
        Me.FrmArchivace_Fill_Panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DT_Prijemka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CboDruhPrijmu As Infragistics.Win.UltraWinEditors.UltraComboEditor
	Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
	Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
	Friend WithEvents LblPopis As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents Get_DruhPrijmu_Fill_Panel As System.Windows.Forms.Panel
	Friend WithEvents FrmArchivace_Fill_Panel As System.Windows.Forms.Panel
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents IxlezaCaption1 As IxlezaCaption

    Public WithEvents DT_Prijemka As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents Label30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
#End Region 
End Class
