Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Vazba_DOP_UHR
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

    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_Vazba_DOP_UHR_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.CboFormaUhrady = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.CboDopravniSluzba = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboZpusobPlatby = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.CboDoprava = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Add_Vazba_DOP_UHR_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.CboFormaUhrady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDopravniSluzba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZpusobPlatby, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDoprava, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Vazba_DOP_UHR_Fill_Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(324, 104)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:2118#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(238, 104)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:2117#>"
        Me.BtnOK.Text = "Uložit"
        '
        'CboFormaUhrady
        '
        Me.CboFormaUhrady.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboFormaUhrady.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CboFormaUhrady.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboFormaUhrady.Location = New System.Drawing.Point(180, 26)
        Me.CboFormaUhrady.Name = "CboFormaUhrady"
        Me.CboFormaUhrady.Size = New System.Drawing.Size(226, 19)
        Me.CboFormaUhrady.TabIndex = 289
        Me.CboFormaUhrady.TabStop = False
        '
        'Label8
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance1
        Me.Label8.Location = New System.Drawing.Point(78, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 288
        Me.Label8.Tag = "<LS:2114#>"
        Me.Label8.Text = "a forma úhrady :"
        '
        'CboDopravniSluzba
        '
        Me.CboDopravniSluzba.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDopravniSluzba.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CboDopravniSluzba.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboDopravniSluzba.Location = New System.Drawing.Point(180, 6)
        Me.CboDopravniSluzba.Name = "CboDopravniSluzba"
        Me.CboDopravniSluzba.Size = New System.Drawing.Size(226, 19)
        Me.CboDopravniSluzba.TabIndex = 291
        Me.CboDopravniSluzba.TabStop = False
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 16)
        Me.Label1.TabIndex = 290
        Me.Label1.Tag = "<LS:2113#>"
        Me.Label1.Text = "Pokud je dopravní služba :"
        '
        'CboZpusobPlatby
        '
        Me.CboZpusobPlatby.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboZpusobPlatby.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CboZpusobPlatby.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboZpusobPlatby.Location = New System.Drawing.Point(180, 76)
        Me.CboZpusobPlatby.Name = "CboZpusobPlatby"
        Me.CboZpusobPlatby.Size = New System.Drawing.Size(226, 19)
        Me.CboZpusobPlatby.TabIndex = 293
        Me.CboZpusobPlatby.TabStop = False
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.Location = New System.Drawing.Point(78, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 292
        Me.Label2.Tag = "<LS:2116#>"
        Me.Label2.Text = "a způsob platby :"
        '
        'CboDoprava
        '
        Me.CboDoprava.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDoprava.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CboDoprava.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboDoprava.Location = New System.Drawing.Point(180, 56)
        Me.CboDoprava.Name = "CboDoprava"
        Me.CboDoprava.Size = New System.Drawing.Size(226, 19)
        Me.CboDoprava.TabIndex = 295
        Me.CboDoprava.TabStop = False
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.Location = New System.Drawing.Point(78, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 294
        Me.Label3.Tag = "<LS:2115#>"
        Me.Label3.Text = "Potom je doprava :"
        '
        'Add_Vazba_DOP_UHR_Fill_Panel
        '
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.CboDoprava)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.CboZpusobPlatby)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.CboDopravniSluzba)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.CboFormaUhrady)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.Label8)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Name = "Add_Vazba_DOP_UHR_Fill_Panel"
        Me.Add_Vazba_DOP_UHR_Fill_Panel.Size = New System.Drawing.Size(412, 138)
        Me.InboxControlStyler1.SetStyleSettings(Me.Add_Vazba_DOP_UHR_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Add_Vazba_DOP_UHR_Fill_Panel.TabIndex = 0
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        '
        '_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left
        '
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.Name = "_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left"
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 138)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right
        '
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(416, 24)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.Name = "_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right"
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 138)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top
        '
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.Name = "_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top"
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(420, 24)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom
        '
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 162)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.Name = "_Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom"
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(420, 4)
        Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_Vazba_DOP_UHR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(420, 166)
        Me.Controls.Add(Me.Add_Vazba_DOP_UHR_Fill_Panel)
        Me.Controls.Add(Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_Vazba_DOP_UHR_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Vazba_DOP_UHR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Vazby dopravy a formy úhrady"
        CType(Me.CboFormaUhrady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDopravniSluzba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZpusobPlatby, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDoprava, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Vazba_DOP_UHR_Fill_Panel.ResumeLayout(False)
        Me.Add_Vazba_DOP_UHR_Fill_Panel.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboFormaUhrady As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboDopravniSluzba As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboZpusobPlatby As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboDoprava As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
End Class
End Namespace
