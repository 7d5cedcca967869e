Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class copyMzdaSkupina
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
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.copyMzdaSkupina_Fill_Panel = New System.Windows.Forms.Panel()
        Me.cboOrigin = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.optOdstranit = New System.Windows.Forms.RadioButton()
        Me.optPonechat = New System.Windows.Forms.RadioButton()
        Me.chkParametryHodnoceni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSlozkyMzdy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.copyMzdaSkupina_Fill_Panel.SuspendLayout()
        CType(Me.cboOrigin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'copyMzdaSkupina_Fill_Panel
        '
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.cboOrigin)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.Label1)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.optOdstranit)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.optPonechat)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.chkParametryHodnoceni)
        Me.copyMzdaSkupina_Fill_Panel.Controls.Add(Me.chkSlozkyMzdy)
        Me.copyMzdaSkupina_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.copyMzdaSkupina_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.copyMzdaSkupina_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.copyMzdaSkupina_Fill_Panel.Name = "copyMzdaSkupina_Fill_Panel"
        Me.copyMzdaSkupina_Fill_Panel.Size = New System.Drawing.Size(425, 232)
        Me.InboxControlStyler1.SetStyleSettings(Me.copyMzdaSkupina_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.copyMzdaSkupina_Fill_Panel.TabIndex = 0
        '
        'cboOrigin
        '
        Me.cboOrigin.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboOrigin.Location = New System.Drawing.Point(150, 21)
        Me.cboOrigin.Name = "cboOrigin"
        Me.cboOrigin.Size = New System.Drawing.Size(267, 21)
        Me.cboOrigin.SyncWithCurrencyManager = False
        Me.cboOrigin.TabIndex = 313
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.Label1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Label1.TabIndex = 312
        Me.Label1.Text = "Kopírovat ze skupiny :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = My.Resources.Resources.Save
        Me.BtnOK.Appearance = Appearance2
        Me.BtnOK.Location = New System.Drawing.Point(247, 196)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 310
        Me.BtnOK.Text = "Kopírovat"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(335, 196)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 311
        Me.BtnStorno.Text = "Zavřít"
        '
        'optOdstranit
        '
        Me.optOdstranit.Location = New System.Drawing.Point(214, 149)
        Me.optOdstranit.Name = "optOdstranit"
        Me.optOdstranit.Size = New System.Drawing.Size(163, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.optOdstranit, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optOdstranit.TabIndex = 3
        Me.optOdstranit.Text = "Odstranit původní položky"
        Me.optOdstranit.UseVisualStyleBackColor = True
        '
        'optPonechat
        '
        Me.optPonechat.Checked = True
        Me.optPonechat.Location = New System.Drawing.Point(43, 149)
        Me.optPonechat.Name = "optPonechat"
        Me.optPonechat.Size = New System.Drawing.Size(165, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.optPonechat, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optPonechat.TabIndex = 2
        Me.optPonechat.TabStop = True
        Me.optPonechat.Text = "Ponechat původní položky"
        Me.optPonechat.UseVisualStyleBackColor = True
        '
        'chkParametryHodnoceni
        '
        Me.chkParametryHodnoceni.Checked = True
        Me.chkParametryHodnoceni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkParametryHodnoceni.Location = New System.Drawing.Point(23, 91)
        Me.chkParametryHodnoceni.Name = "chkParametryHodnoceni"
        Me.chkParametryHodnoceni.Size = New System.Drawing.Size(376, 26)
        Me.chkParametryHodnoceni.TabIndex = 1
        Me.chkParametryHodnoceni.Text = "Zkopírovat parametry osobního hodnocení"
        '
        'chkSlozkyMzdy
        '
        Me.chkSlozkyMzdy.Checked = True
        Me.chkSlozkyMzdy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSlozkyMzdy.Location = New System.Drawing.Point(23, 59)
        Me.chkSlozkyMzdy.Name = "chkSlozkyMzdy"
        Me.chkSlozkyMzdy.Size = New System.Drawing.Size(376, 26)
        Me.chkSlozkyMzdy.TabIndex = 0
        Me.chkSlozkyMzdy.Text = "Zkopírovat složky mzdy"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.StandardSystemFont
        '
        '_copyMzdaSkupina_Toolbars_Dock_Area_Left
        '
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.Name = "_copyMzdaSkupina_Toolbars_Dock_Area_Left"
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 232)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_copyMzdaSkupina_Toolbars_Dock_Area_Right
        '
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(429, 24)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.Name = "_copyMzdaSkupina_Toolbars_Dock_Area_Right"
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 232)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_copyMzdaSkupina_Toolbars_Dock_Area_Top
        '
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.Name = "_copyMzdaSkupina_Toolbars_Dock_Area_Top"
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(433, 24)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_copyMzdaSkupina_Toolbars_Dock_Area_Bottom
        '
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 256)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.Name = "_copyMzdaSkupina_Toolbars_Dock_Area_Bottom"
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(433, 4)
        Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'copyMzdaSkupina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 260)
        Me.Controls.Add(Me.copyMzdaSkupina_Fill_Panel)
        Me.Controls.Add(Me._copyMzdaSkupina_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._copyMzdaSkupina_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._copyMzdaSkupina_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._copyMzdaSkupina_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "copyMzdaSkupina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Kopírovat nastavení skupiny"
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.copyMzdaSkupina_Fill_Panel.ResumeLayout(False)
        Me.copyMzdaSkupina_Fill_Panel.PerformLayout()
        CType(Me.cboOrigin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents chkSlozkyMzdy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents copyMzdaSkupina_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _copyMzdaSkupina_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _copyMzdaSkupina_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _copyMzdaSkupina_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _copyMzdaSkupina_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents optOdstranit As System.Windows.Forms.RadioButton
    Friend WithEvents optPonechat As System.Windows.Forms.RadioButton
    Friend WithEvents chkParametryHodnoceni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboOrigin As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
