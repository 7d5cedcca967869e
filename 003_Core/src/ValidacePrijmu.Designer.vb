<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValidacePrijmu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ValidacePrijmu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents cboUdatePrice As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkUpdateNC As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LstInfo As System.Windows.Forms.ListView
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.LstInfo = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.ValidacePrijmu_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboUdatePrice = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkUpdateNC = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ValidacePrijmu_Fill_Panel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cboUdatePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdateNC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstInfo
        '
        Me.LstInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LstInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LstInfo.HoverSelection = True
        Me.LstInfo.Location = New System.Drawing.Point(0, 0)
        Me.LstInfo.Name = "LstInfo"
        Me.LstInfo.Size = New System.Drawing.Size(672, 262)
        Me.LstInfo.TabIndex = 423
        Me.LstInfo.UseCompatibleStateImageBehavior = False
        Me.LstInfo.View = System.Windows.Forms.View.SmallIcon
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 561
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(589, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 429
        Me.BtnCancel.Tag = ""
        Me.BtnCancel.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(511, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 428
        Me.BtnOK.Tag = ""
        Me.BtnOK.Text = "Pokračovat"
        '
        'ValidacePrijmu_Fill_Panel
        '
        Me.ValidacePrijmu_Fill_Panel.Controls.Add(Me.LstInfo)
        Me.ValidacePrijmu_Fill_Panel.Controls.Add(Me.Panel1)
        Me.ValidacePrijmu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ValidacePrijmu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ValidacePrijmu_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.ValidacePrijmu_Fill_Panel.Name = "ValidacePrijmu_Fill_Panel"
        Me.ValidacePrijmu_Fill_Panel.Size = New System.Drawing.Size(672, 326)
        Me.ValidacePrijmu_Fill_Panel.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.BtnCancel)
        Me.Panel3.Controls.Add(Me.BtnOK)
        Me.Panel3.Controls.Add(Me.UltraLabel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 371)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(672, 44)
        Me.Panel3.TabIndex = 428
        '
        'UltraLabel2
        '
        Appearance31.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance31.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel2.Appearance = Appearance31
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(672, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Příjem na sklad"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Provedení příjmu na sklad/vytvoření skladové příjemky"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Datasource_Search
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(672, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 430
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboUdatePrice)
        Me.Panel1.Controls.Add(Me.chkUpdateNC)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 262)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 64)
        Me.Panel1.TabIndex = 425
        '
        'cboUdatePrice
        '
        Me.cboUdatePrice.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.cboUdatePrice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cboUdatePrice.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboUdatePrice.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboUdatePrice.Location = New System.Drawing.Point(334, 21)
        Me.cboUdatePrice.Name = "cboUdatePrice"
        Me.cboUdatePrice.Size = New System.Drawing.Size(252, 19)
        Me.cboUdatePrice.TabIndex = 103
        Me.cboUdatePrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkUpdateNC
        '
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.chkUpdateNC.Appearance = Appearance32
        Me.chkUpdateNC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUpdateNC.Checked = True
        Me.chkUpdateNC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpdateNC.Location = New System.Drawing.Point(12, 21)
        Me.chkUpdateNC.Name = "chkUpdateNC"
        Me.chkUpdateNC.Size = New System.Drawing.Size(316, 19)
        Me.chkUpdateNC.TabIndex = 0
        Me.chkUpdateNC.Text = "Aktualizovat pevné nákupní ceny/referenční ceny"
        '
        'ValidacePrijmu
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(672, 415)
        Me.Controls.Add(Me.ValidacePrijmu_Fill_Panel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Name = "ValidacePrijmu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "<LS:551#>"
        Me.Text = "Ověření dokladu před příjmem na sklad"
        Me.ValidacePrijmu_Fill_Panel.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboUdatePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdateNC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
