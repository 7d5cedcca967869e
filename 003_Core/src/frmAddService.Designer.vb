<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddService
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pmTools")
        ButtonTool6 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        ButtonTool7 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Me.CtlAddService1 = New Core.ctlAddService()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.IxlezaCaptionForm1 = New Core.IxlezaCaptionForm()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmAddService_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAddService_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAddService_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAddService_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel6.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtlAddService1
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.CtlAddService1, "pmTools")
        Me.CtlAddService1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlAddService1.IDPartner = -1
        Me.CtlAddService1.Location = New System.Drawing.Point(0, 32)
        Me.CtlAddService1.Name = "CtlAddService1"
        Me.CtlAddService1.Size = New System.Drawing.Size(550, 319)
        Me.CtlAddService1.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 351)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(550, 44)
        Me.Panel6.TabIndex = 1
        '
        'UltraLabel7
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel7.Appearance = Appearance2
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(550, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnOK.Appearance = Appearance3
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnOK.Location = New System.Drawing.Point(390, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.TabStop = False
        Me.btnOK.Tag = "<LS:2504#>"
        Me.btnOK.Text = "OK"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(468, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.TabStop = False
        Me.BtnStorno.Tag = "<LS:2505#>"
        Me.BtnStorno.Text = "Storno"
        '
        'IxlezaCaptionForm1
        '
        Me.IxlezaCaptionForm1.Caption = "Přidání služby"
        Me.IxlezaCaptionForm1.Description = "do faktury"
        Me.IxlezaCaptionForm1.DesignerChangeNotificationsEnabled = True
        Me.IxlezaCaptionForm1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaptionForm1.Image = Nothing
        Me.IxlezaCaptionForm1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaptionForm1.Name = "IxlezaCaptionForm1"
        Me.IxlezaCaptionForm1.OptionsToolbarManager = Me.UltraToolbarsManager1
        Me.IxlezaCaptionForm1.OptionsToolbarMenuKey = "pmTools"
        Me.IxlezaCaptionForm1.OptionsVisible = True
        Me.IxlezaCaptionForm1.Size = New System.Drawing.Size(550, 32)
        Me.IxlezaCaptionForm1.TabIndex = 432
        Me.IxlezaCaptionForm1.TabStop = False
        Me.IxlezaCaptionForm1.ViewBackButtonControl = False
        Me.IxlezaCaptionForm1.ViewCaption = True
        Me.IxlezaCaptionForm1.ViewFormControlButtons = False
        Me.IxlezaCaptionForm1.ViewImage = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Appearance1.Image = My.Resources.Resources._New
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool1.SharedPropsInternal.Caption = "Nová karta"
        Appearance4.Image = My.Resources.Resources.Refresh_16
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool2.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool3.SharedPropsInternal.Caption = "pmTools"
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        '
        '_frmAddService_Toolbars_Dock_Area_Left
        '
        Me._frmAddService_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAddService_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmAddService_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAddService_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAddService_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmAddService_Toolbars_Dock_Area_Left.Name = "_frmAddService_Toolbars_Dock_Area_Left"
        Me._frmAddService_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 395)
        Me._frmAddService_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAddService_Toolbars_Dock_Area_Right
        '
        Me._frmAddService_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAddService_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmAddService_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAddService_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAddService_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(550, 0)
        Me._frmAddService_Toolbars_Dock_Area_Right.Name = "_frmAddService_Toolbars_Dock_Area_Right"
        Me._frmAddService_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 395)
        Me._frmAddService_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAddService_Toolbars_Dock_Area_Top
        '
        Me._frmAddService_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAddService_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmAddService_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAddService_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAddService_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAddService_Toolbars_Dock_Area_Top.Name = "_frmAddService_Toolbars_Dock_Area_Top"
        Me._frmAddService_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(550, 0)
        Me._frmAddService_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAddService_Toolbars_Dock_Area_Bottom
        '
        Me._frmAddService_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAddService_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmAddService_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAddService_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAddService_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 395)
        Me._frmAddService_Toolbars_Dock_Area_Bottom.Name = "_frmAddService_Toolbars_Dock_Area_Bottom"
        Me._frmAddService_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(550, 0)
        Me._frmAddService_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAddService
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(550, 395)
        Me.Controls.Add(Me.CtlAddService1)
        Me.Controls.Add(Me.IxlezaCaptionForm1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me._frmAddService_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAddService_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAddService_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAddService_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddService"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Přidání nezbožových položek"
        Me.Panel6.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlAddService1 As Core.ctlAddService
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IxlezaCaptionForm1 As Core.IxlezaCaptionForm
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmAddService_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAddService_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAddService_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAddService_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
