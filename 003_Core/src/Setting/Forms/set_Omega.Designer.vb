Namespace Setting.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class set_Omega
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.AX_PBXPobocky1 = New AX_PBXPobocky()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.set_Omega_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me._set_Omega_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._set_Omega_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Omega_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Omega_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.set_Omega_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.AX_PBXPobocky1)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnStorno)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnOK)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(600, 487)
        '
        'AX_PBXPobocky1
        '
        Me.AX_PBXPobocky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_PBXPobocky1.Location = New System.Drawing.Point(0, 0)
        Me.AX_PBXPobocky1.Name = "AX_PBXPobocky1"
        Me.AX_PBXPobocky1.Size = New System.Drawing.Size(600, 487)
        Me.AX_PBXPobocky1.TabIndex = 116
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(508, 453)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 115
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.OKBlue_16
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.Location = New System.Drawing.Point(408, 453)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 114
        Me.BtnOK.Text = "Uložit"
        '
        'set_Omega_Fill_Panel
        '
        Me.set_Omega_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.set_Omega_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Omega_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Omega_Fill_Panel.Location = New System.Drawing.Point(8, 31)
        Me.set_Omega_Fill_Panel.Name = "set_Omega_Fill_Panel"
        Me.set_Omega_Fill_Panel.Size = New System.Drawing.Size(604, 513)
        Me.set_Omega_Fill_Panel.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(604, 513)
        Me.UltraTabControl1.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Konfigurace poboček "
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(600, 487)
        '
        '_set_Omega_Toolbars_Dock_Area_Left
        '
        Me._set_Omega_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Omega_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Omega_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_Omega_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Omega_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 8
        Me._set_Omega_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._set_Omega_Toolbars_Dock_Area_Left.Name = "_set_Omega_Toolbars_Dock_Area_Left"
        Me._set_Omega_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(8, 513)
        Me._set_Omega_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedFixed
        '
        '_set_Omega_Toolbars_Dock_Area_Right
        '
        Me._set_Omega_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Omega_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Omega_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_Omega_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Omega_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 8
        Me._set_Omega_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(612, 31)
        Me._set_Omega_Toolbars_Dock_Area_Right.Name = "_set_Omega_Toolbars_Dock_Area_Right"
        Me._set_Omega_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(8, 513)
        Me._set_Omega_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Omega_Toolbars_Dock_Area_Top
        '
        Me._set_Omega_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Omega_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Omega_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_Omega_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Omega_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_Omega_Toolbars_Dock_Area_Top.Name = "_set_Omega_Toolbars_Dock_Area_Top"
        Me._set_Omega_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(620, 31)
        Me._set_Omega_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Omega_Toolbars_Dock_Area_Bottom
        '
        Me._set_Omega_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Omega_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Omega_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_Omega_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Omega_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        Me._set_Omega_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 544)
        Me._set_Omega_Toolbars_Dock_Area_Bottom.Name = "_set_Omega_Toolbars_Dock_Area_Bottom"
        Me._set_Omega_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(620, 8)
        Me._set_Omega_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'set_Omega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(620, 552)
        Me.Controls.Add(Me.set_Omega_Fill_Panel)
        Me.Controls.Add(Me._set_Omega_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_Omega_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_Omega_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_Omega_Toolbars_Dock_Area_Bottom)
        Me.Name = "set_Omega"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Konfigurace telefonní ústředny Omega"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.set_Omega_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents set_Omega_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _set_Omega_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Omega_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Omega_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Omega_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AX_PBXPobocky1 As AX_PBXPobocky
End Class
End Namespace
