Imports Infragistics.Win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLogin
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgLogin))
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.lblJmeno = New Infragistics.Win.Misc.UltraLabel
        Me.txtHeslo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtJmeno = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblHeslo = New Infragistics.Win.Misc.UltraLabel
        Me.CboZpusobPrihlaseni = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblZpusobPrihlaseni = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.CboRozhrani = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.LblPrihlaseniKartou = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.UltraFormManager1 = New Infragistics.Win.UltraWinForm.UltraFormManager(Me.components)
        Me.dlgLogin_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me._dlgLogin_UltraFormManager_Dock_Area_Left = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._dlgLogin_UltraFormManager_Dock_Area_Right = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._dlgLogin_UltraFormManager_Dock_Area_Top = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        CType(Me.txtHeslo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZpusobPrihlaseni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboRozhrani, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dlgLogin_Fill_Panel.ClientArea.SuspendLayout()
        Me.dlgLogin_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOK.Location = New System.Drawing.Point(304, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 4
        Me.BtnOK.Tag = "<LS:7#>"
        Me.BtnOK.Text = "OK"
        Me.BtnOK.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(386, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Tag = "<LS:8#>"
        Me.BtnCancel.Text = "Storno"
        Me.BtnCancel.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'lblJmeno
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblJmeno.Appearance = Appearance2
        Me.lblJmeno.Location = New System.Drawing.Point(53, 133)
        Me.lblJmeno.Name = "lblJmeno"
        Me.lblJmeno.Size = New System.Drawing.Size(119, 21)
        Me.lblJmeno.TabIndex = 16
        Me.lblJmeno.Tag = "<LS:4#>"
        Me.lblJmeno.Text = "Uživatelské jméno :"
        '
        'txtHeslo
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txtHeslo.Appearance = Appearance3
        Me.txtHeslo.BorderStyle = Infragistics.Win.UIElementBorderStyle.FlatThick
        Me.txtHeslo.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Windows7
        Me.txtHeslo.Location = New System.Drawing.Point(178, 155)
        Me.txtHeslo.MaxLength = 30
        Me.txtHeslo.Name = "txtHeslo"
        Me.txtHeslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHeslo.Size = New System.Drawing.Size(213, 19)
        Me.txtHeslo.TabIndex = 3
        Me.txtHeslo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtJmeno
        '
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Me.txtJmeno.Appearance = Appearance20
        Me.txtJmeno.BorderStyle = Infragistics.Win.UIElementBorderStyle.FlatThick
        Me.txtJmeno.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Windows7
        Me.txtJmeno.Location = New System.Drawing.Point(178, 133)
        Me.txtJmeno.MaxLength = 30
        Me.txtJmeno.Name = "txtJmeno"
        Me.txtJmeno.Size = New System.Drawing.Size(213, 19)
        Me.txtJmeno.TabIndex = 2
        Me.txtJmeno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblHeslo
        '
        Appearance21.TextHAlignAsString = "Right"
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblHeslo.Appearance = Appearance21
        Me.lblHeslo.Location = New System.Drawing.Point(53, 155)
        Me.lblHeslo.Name = "lblHeslo"
        Me.lblHeslo.Size = New System.Drawing.Size(119, 21)
        Me.lblHeslo.TabIndex = 18
        Me.lblHeslo.Tag = "<LS:5#>"
        Me.lblHeslo.Text = "Heslo :"
        '
        'CboZpusobPrihlaseni
        '
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.CboZpusobPrihlaseni.Appearance = Appearance19
        Me.CboZpusobPrihlaseni.BorderStyle = Infragistics.Win.UIElementBorderStyle.FlatThick
        Me.CboZpusobPrihlaseni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CboZpusobPrihlaseni.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Windows7
        Me.CboZpusobPrihlaseni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboZpusobPrihlaseni.Location = New System.Drawing.Point(178, 89)
        Me.CboZpusobPrihlaseni.Name = "CboZpusobPrihlaseni"
        Me.CboZpusobPrihlaseni.Size = New System.Drawing.Size(213, 19)
        Me.CboZpusobPrihlaseni.TabIndex = 0
        Me.CboZpusobPrihlaseni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblZpusobPrihlaseni
        '
        Appearance13.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblZpusobPrihlaseni.Appearance = Appearance13
        Me.lblZpusobPrihlaseni.Location = New System.Drawing.Point(53, 89)
        Me.lblZpusobPrihlaseni.Name = "lblZpusobPrihlaseni"
        Me.lblZpusobPrihlaseni.Size = New System.Drawing.Size(119, 21)
        Me.lblZpusobPrihlaseni.TabIndex = 21
        Me.lblZpusobPrihlaseni.Tag = "<LS:2#>"
        Me.lblZpusobPrihlaseni.Text = "Způsob přihlášení :"
        '
        'UltraLabel6
        '
        Appearance12.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance12
        Me.UltraLabel6.Location = New System.Drawing.Point(53, 111)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(119, 21)
        Me.UltraLabel6.TabIndex = 354
        Me.UltraLabel6.Tag = "<LS:3#>"
        Me.UltraLabel6.Text = "Rozhraní :"
        '
        'CboRozhrani
        '
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.CboRozhrani.Appearance = Appearance9
        Me.CboRozhrani.BorderStyle = Infragistics.Win.UIElementBorderStyle.FlatThick
        Me.CboRozhrani.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CboRozhrani.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Windows7
        Me.CboRozhrani.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboRozhrani.Location = New System.Drawing.Point(178, 111)
        Me.CboRozhrani.Name = "CboRozhrani"
        Me.CboRozhrani.Size = New System.Drawing.Size(213, 19)
        Me.CboRozhrani.TabIndex = 1
        Me.CboRozhrani.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblPrihlaseniKartou
        '
        Me.LblPrihlaseniKartou.Location = New System.Drawing.Point(178, 177)
        Me.LblPrihlaseniKartou.Name = "LblPrihlaseniKartou"
        Me.LblPrihlaseniKartou.Size = New System.Drawing.Size(213, 46)
        Me.LblPrihlaseniKartou.TabIndex = 359
        Me.LblPrihlaseniKartou.Tag = "<LS:6#>"
        Me.LblPrihlaseniKartou.Text = "Přiložte vaši kartu ke čtecímu zařízení a vyčkejte na přihlášení."
        Me.LblPrihlaseniKartou.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 238)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel1.TabIndex = 361
        '
        'UltraLabel1
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(470, 1)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.None
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Přihlášení uživatele"
        Me.AxCaption1.Description = "Zvolte způsob přihlášení a zadejte přihlašovací informace."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Keys_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(470, 75)
        Me.AxCaption1.TabIndex = 360
        '
        'UltraFormManager1
        '
        Me.UltraFormManager1.Form = Me
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraFormManager1.FormStyleSettings.CaptionAreaAppearance = Appearance1
        Me.UltraFormManager1.FormStyleSettings.Style = Infragistics.Win.UltraWinForm.UltraFormStyle.Office2010Black
        '
        'dlgLogin_Fill_Panel
        '
        '
        'dlgLogin_Fill_Panel.ClientArea
        '
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.Panel1)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.AxCaption1)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.UltraLabel6)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.CboRozhrani)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblZpusobPrihlaseni)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.CboZpusobPrihlaseni)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblJmeno)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.txtHeslo)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.txtJmeno)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblHeslo)
        Me.dlgLogin_Fill_Panel.ClientArea.Controls.Add(Me.LblPrihlaseniKartou)
        Me.dlgLogin_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.dlgLogin_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dlgLogin_Fill_Panel.Location = New System.Drawing.Point(8, 30)
        Me.dlgLogin_Fill_Panel.Name = "dlgLogin_Fill_Panel"
        Me.dlgLogin_Fill_Panel.Size = New System.Drawing.Size(470, 282)
        Me.dlgLogin_Fill_Panel.TabIndex = 0
        '
        '_dlgLogin_UltraFormManager_Dock_Area_Left
        '
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Left
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.FormManager = Me.UltraFormManager1
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.InitialResizeAreaExtent = 8
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.Location = New System.Drawing.Point(0, 30)
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.Name = "_dlgLogin_UltraFormManager_Dock_Area_Left"
        Me._dlgLogin_UltraFormManager_Dock_Area_Left.Size = New System.Drawing.Size(8, 282)
        '
        '_dlgLogin_UltraFormManager_Dock_Area_Right
        '
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Right
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.FormManager = Me.UltraFormManager1
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.InitialResizeAreaExtent = 8
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.Location = New System.Drawing.Point(478, 30)
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.Name = "_dlgLogin_UltraFormManager_Dock_Area_Right"
        Me._dlgLogin_UltraFormManager_Dock_Area_Right.Size = New System.Drawing.Size(8, 282)
        '
        '_dlgLogin_UltraFormManager_Dock_Area_Top
        '
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Top
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.FormManager = Me.UltraFormManager1
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.Name = "_dlgLogin_UltraFormManager_Dock_Area_Top"
        Me._dlgLogin_UltraFormManager_Dock_Area_Top.Size = New System.Drawing.Size(486, 30)
        '
        '_dlgLogin_UltraFormManager_Dock_Area_Bottom
        '
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Bottom
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.FormManager = Me.UltraFormManager1
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 312)
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.Name = "_dlgLogin_UltraFormManager_Dock_Area_Bottom"
        Me._dlgLogin_UltraFormManager_Dock_Area_Bottom.Size = New System.Drawing.Size(486, 8)
        '
        'dlgLogin
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(486, 320)
        Me.Controls.Add(Me.dlgLogin_Fill_Panel)
        Me.Controls.Add(Me._dlgLogin_UltraFormManager_Dock_Area_Left)
        Me.Controls.Add(Me._dlgLogin_UltraFormManager_Dock_Area_Right)
        Me.Controls.Add(Me._dlgLogin_UltraFormManager_Dock_Area_Top)
        Me.Controls.Add(Me._dlgLogin_UltraFormManager_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dlgLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Tag = "<LS:1#>"
        Me.Text = "IxleZa.NET - Přihlášení uživatele"
        CType(Me.txtHeslo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZpusobPrihlaseni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboRozhrani, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dlgLogin_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.dlgLogin_Fill_Panel.ClientArea.PerformLayout()
        Me.dlgLogin_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblJmeno As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtHeslo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtJmeno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblHeslo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboZpusobPrihlaseni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblZpusobPrihlaseni As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboRozhrani As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblPrihlaseniKartou As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents UltraFormManager1 As Infragistics.Win.UltraWinForm.UltraFormManager
    Friend WithEvents dlgLogin_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _dlgLogin_UltraFormManager_Dock_Area_Left As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _dlgLogin_UltraFormManager_Dock_Area_Right As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _dlgLogin_UltraFormManager_Dock_Area_Top As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _dlgLogin_UltraFormManager_Dock_Area_Bottom As Infragistics.Win.UltraWinForm.UltraFormDockArea
End Class
