<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CleneniDPH_PolozkaDokladu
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblRozcleneno = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboCleneniDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPredkontovat = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel = New System.Windows.Forms.Panel()
        Me.btnNastaveni = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.CboCleneniDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblRozcleneno
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.LblRozcleneno.Appearance = Appearance1
        Me.LblRozcleneno.Location = New System.Drawing.Point(120, 33)
        Me.LblRozcleneno.Name = "LblRozcleneno"
        Me.LblRozcleneno.Size = New System.Drawing.Size(392, 18)
        Me.LblRozcleneno.TabIndex = 4
        Me.LblRozcleneno.Text = "---"
        '
        'Label5
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance2
        Me.Label5.Location = New System.Drawing.Point(12, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = "<LS:380#>"
        Me.Label5.Text = "Provedl :"
        '
        'CboCleneniDPH
        '
        Me.CboCleneniDPH.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboCleneniDPH.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboCleneniDPH.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboCleneniDPH.Location = New System.Drawing.Point(120, 8)
        Me.CboCleneniDPH.MaxDropDownItems = 20
        Me.CboCleneniDPH.Name = "CboCleneniDPH"
        Me.CboCleneniDPH.Size = New System.Drawing.Size(392, 19)
        Me.CboCleneniDPH.TabIndex = 297
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(430, 69)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 12
        Me.BtnStorno.Tag = "<LS:384#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Save
        Me.BtnOK.Appearance = Appearance3
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(344, 69)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 10
        Me.BtnOK.Tag = "<LS:383#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnPredkontovat
        '
        Me.BtnPredkontovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPredkontovat.Location = New System.Drawing.Point(6, 69)
        Me.BtnPredkontovat.Name = "BtnPredkontovat"
        Me.BtnPredkontovat.Size = New System.Drawing.Size(92, 28)
        Me.BtnPredkontovat.TabIndex = 306
        Me.BtnPredkontovat.Tag = "<LS:381#>"
        Me.BtnPredkontovat.Text = "Navrhnout"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = CType(2, Infragistics.Win.UltraWinToolbars.FormDisplayStyle)
        '
        'CleneniDPH_PolozkaDokladu_Fill_Panel
        '
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.btnNastaveni)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.LblRozcleneno)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.CboCleneniDPH)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Label5)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnPredkontovat)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Location = New System.Drawing.Point(4, 20)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Name = "CleneniDPH_PolozkaDokladu_Fill_Panel"
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Size = New System.Drawing.Size(518, 103)
        Me.InboxControlStyler1.SetStyleSettings(Me.CleneniDPH_PolozkaDokladu_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.TabIndex = 0
        '
        'btnNastaveni
        '
        Me.btnNastaveni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Admin_tools
        Me.btnNastaveni.Appearance = Appearance4
        Me.btnNastaveni.Location = New System.Drawing.Point(104, 69)
        Me.btnNastaveni.Name = "btnNastaveni"
        Me.btnNastaveni.Size = New System.Drawing.Size(90, 28)
        Me.btnNastaveni.TabIndex = 308
        Me.btnNastaveni.Tag = "<LS:382#>"
        Me.btnNastaveni.Text = "Nastavení"
        '
        'UltraLabel1
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(106, 18)
        Me.UltraLabel1.TabIndex = 307
        Me.UltraLabel1.Tag = "<LS:379#>"
        Me.UltraLabel1.Text = "Člěnění DPH :"
        '
        '_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left
        '
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(191, 219, 255)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 20)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.Name = "_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left"
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 103)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right
        '
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(191, 219, 255)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(522, 20)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.Name = "_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right"
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 103)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top
        '
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(191, 219, 255)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.Name = "_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top"
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(526, 20)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom
        '
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(191, 219, 255)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 123)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.Name = "_CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom"
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(526, 4)
        Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'CleneniDPH_PolozkaDokladu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(526, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me.CleneniDPH_PolozkaDokladu_Fill_Panel)
        Me.Controls.Add(Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CleneniDPH_PolozkaDokladu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Členění DPH položky dokladu"
        CType(Me.CboCleneniDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.ResumeLayout(False)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.PerformLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPredkontovat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblRozcleneno As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents CleneniDPH_PolozkaDokladu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents _CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CleneniDPH_PolozkaDokladu_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnNastaveni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboCleneniDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
