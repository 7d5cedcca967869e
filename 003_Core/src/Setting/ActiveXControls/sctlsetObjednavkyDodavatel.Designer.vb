Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlsetObjednavkyDodavatel
    Inherits System.Windows.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.AxCaption1 = New AXCaption
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.set_ObjednavkyDodavatel_Fill_Panel = New System.Windows.Forms.Panel
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_ObjednavkyDodavatel_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Objednávky u dodavatelů"
        Me.AxCaption1.Description = "Zde můžete měnit nastavení pro objednávky odběratelů"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Admin_tools_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(544, 55)
        Me.AxCaption1.TabIndex = 309
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'set_ObjednavkyDodavatel_Fill_Panel
        '
        Me.set_ObjednavkyDodavatel_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.set_ObjednavkyDodavatel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_ObjednavkyDodavatel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_ObjednavkyDodavatel_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.set_ObjednavkyDodavatel_Fill_Panel.Name = "set_ObjednavkyDodavatel_Fill_Panel"
        Me.set_ObjednavkyDodavatel_Fill_Panel.Size = New System.Drawing.Size(544, 329)
        Me.set_ObjednavkyDodavatel_Fill_Panel.TabIndex = 0
        '
        '_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left
        '
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.Name = "_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left"
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 329)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right
        '
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(548, 24)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.Name = "_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right"
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 329)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top
        '
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.Name = "_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top"
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(552, 24)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom
        '
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 353)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.Name = "_set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom"
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(552, 4)
        Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlsetObjednavkyDodavatel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 357)
        Me.Controls.Add(Me.set_ObjednavkyDodavatel_Fill_Panel)
        Me.Controls.Add(Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom)
        Me.Name = "set_ObjednavkyDodavatel"
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Objednávky u dodavatelů"
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_ObjednavkyDodavatel_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents set_ObjednavkyDodavatel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _set_ObjednavkyDodavatel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_ObjednavkyDodavatel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_ObjednavkyDodavatel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_ObjednavkyDodavatel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
End Namespace
