<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Download_KurzyCNB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TxtURL As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents DT_DatumOd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents DT_DatumDO As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkDoplnitJenCoChybi As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Download_KurzyCNB_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtInfo As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Download_KurzyCNB))
        Me.ChkDoplnitJenCoChybi = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.DT_DatumDO = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.DT_DatumOd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtURL = New System.Windows.Forms.TextBox
        Me.TxtInfo = New System.Windows.Forms.TextBox
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.Download_KurzyCNB_Fill_Panel = New System.Windows.Forms.Panel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        CType(Me.ChkDoplnitJenCoChybi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_DatumDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_DatumOd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Download_KurzyCNB_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkDoplnitJenCoChybi
        '
        Me.ChkDoplnitJenCoChybi.Checked = True
        Me.ChkDoplnitJenCoChybi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDoplnitJenCoChybi.Location = New System.Drawing.Point(124, 42)
        Me.ChkDoplnitJenCoChybi.Name = "ChkDoplnitJenCoChybi"
        Me.ChkDoplnitJenCoChybi.Size = New System.Drawing.Size(320, 22)
        Me.ChkDoplnitJenCoChybi.TabIndex = 33
        Me.ChkDoplnitJenCoChybi.Tag = "<LS:593#>"
        Me.ChkDoplnitJenCoChybi.Text = "Doplnit jen chybějící kurzovní lístky"
        '
        'DT_DatumDO
        '
        Me.DT_DatumDO.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.DT_DatumDO.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_DatumDO.DateButtons.Add(DateButton1)
        Me.DT_DatumDO.Location = New System.Drawing.Point(356, 18)
        Me.DT_DatumDO.Name = "DT_DatumDO"
        Me.DT_DatumDO.NonAutoSizeHeight = 23
        Me.DT_DatumDO.Size = New System.Drawing.Size(88, 21)
        Me.DT_DatumDO.TabIndex = 31
        Me.DT_DatumDO.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'DT_DatumOd
        '
        Me.DT_DatumOd.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.DT_DatumOd.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_DatumOd.DateButtons.Add(DateButton2)
        Me.DT_DatumOd.Location = New System.Drawing.Point(124, 18)
        Me.DT_DatumOd.Name = "DT_DatumOd"
        Me.DT_DatumOd.NonAutoSizeHeight = 23
        Me.DT_DatumOd.Size = New System.Drawing.Size(86, 21)
        Me.DT_DatumOd.TabIndex = 28
        Me.DT_DatumOd.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance2
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Tag = "<LS:591#>"
        Me.Label1.Text = "Datum od :"
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance3
        Me.Label2.Location = New System.Drawing.Point(214, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 21)
        Me.Label2.TabIndex = 32
        Me.Label2.Tag = "<LS:592#>"
        Me.Label2.Text = "Datum do :"
        '
        'TxtURL
        '
        Me.TxtURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtURL.Location = New System.Drawing.Point(124, 242)
        Me.TxtURL.Multiline = True
        Me.TxtURL.Name = "TxtURL"
        Me.TxtURL.Size = New System.Drawing.Size(372, 59)
        Me.InboxControlStyler1.SetStyleSettings(Me.TxtURL, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.TxtURL.TabIndex = 21
        Me.TxtURL.Text = "http://www.cnb.cz/cs/financni_trhy/devizovy_trh/kurzy_devizoveho_trhu/denni_kurz.t" & _
            "xt?date="
        '
        'TxtInfo
        '
        Me.TxtInfo.AcceptsReturn = True
        Me.TxtInfo.AcceptsTab = True
        Me.TxtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInfo.Location = New System.Drawing.Point(124, 70)
        Me.TxtInfo.Multiline = True
        Me.TxtInfo.Name = "TxtInfo"
        Me.TxtInfo.ReadOnly = True
        Me.TxtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtInfo.Size = New System.Drawing.Size(372, 166)
        Me.InboxControlStyler1.SetStyleSettings(Me.TxtInfo, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.TxtInfo.TabIndex = 22
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = My.Resources.Resources.Symbol_White_Play
        Me.BtnOK.Appearance = Appearance10
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(351, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 29
        Me.BtnOK.Tag = "<LS:594#>"
        Me.BtnOK.Text = "Spustit"
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraButton1.ImageSize = New System.Drawing.Size(12, 12)
        Me.UltraButton1.Location = New System.Drawing.Point(429, 10)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(72, 25)
        Me.UltraButton1.TabIndex = 33
        Me.UltraButton1.Tag = "<LS:595#>"
        Me.UltraButton1.Text = "Zavřít"
        '
        'Download_KurzyCNB_Fill_Panel
        '
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.TxtURL)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.ChkDoplnitJenCoChybi)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.TxtInfo)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.DT_DatumDO)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.DT_DatumOd)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.Label1)
        Me.Download_KurzyCNB_Fill_Panel.Controls.Add(Me.Label2)
        Me.Download_KurzyCNB_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Download_KurzyCNB_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Download_KurzyCNB_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.Download_KurzyCNB_Fill_Panel.Name = "Download_KurzyCNB_Fill_Panel"
        Me.Download_KurzyCNB_Fill_Panel.Size = New System.Drawing.Size(512, 315)
        Me.InboxControlStyler1.SetStyleSettings(Me.Download_KurzyCNB_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Download_KurzyCNB_Fill_Panel.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.UltraButton1)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 360)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(512, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel6, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel6.TabIndex = 433
        '
        'UltraLabel7
        '
        Appearance4.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance4.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance4.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance4
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(512, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Aktualizace kurzů ČNB z internetu"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Nástroj pro stažení kurzovních lístků ČNB."
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = CType(resources.GetObject("IxlezaCaption1.Image"), System.Drawing.Image)
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(512, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 350
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'Download_KurzyCNB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 404)
        Me.Controls.Add(Me.Download_KurzyCNB_Fill_Panel)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Download_KurzyCNB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Stahování kurzovních lístků ČNB"
        CType(Me.ChkDoplnitJenCoChybi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_DatumDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_DatumOd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Download_KurzyCNB_Fill_Panel.ResumeLayout(False)
        Me.Download_KurzyCNB_Fill_Panel.PerformLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
