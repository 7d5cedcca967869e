Partial Class FrmArchivaceDuvod
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmArchivaceDuvod_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmArchivaceDuvod_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmArchivaceDuvod_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmArchivaceDuvod_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents txtDuvod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents _FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmArchivaceDuvod_Fill_Panel = New System.Windows.Forms.Panel()
        Me.txtDuvod = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmArchivaceDuvod_Fill_Panel.SuspendLayout()
        CType(Me.txtDuvod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(301, 66)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 259
        Me.BtnStorno.Tag = "<LS:1981#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = My.Resources.Resources.Save
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance20
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(209, 66)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 258
        Me.BtnOK.Tag = "<LS:1980#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label1
        '
        Appearance49.TextHAlignAsString = "Right"
        Appearance49.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance49
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 18)
        Me.Label1.TabIndex = 261
        Me.Label1.Tag = "<LS:1979#>"
        Me.Label1.Text = "Důvod archivace :"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'FrmArchivaceDuvod_Fill_Panel
        '
        Me.FrmArchivaceDuvod_Fill_Panel.Controls.Add(Me.txtDuvod)
        Me.FrmArchivaceDuvod_Fill_Panel.Controls.Add(Me.Label1)
        Me.FrmArchivaceDuvod_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.FrmArchivaceDuvod_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.FrmArchivaceDuvod_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmArchivaceDuvod_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmArchivaceDuvod_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.FrmArchivaceDuvod_Fill_Panel.Name = "FrmArchivaceDuvod_Fill_Panel"
        Me.FrmArchivaceDuvod_Fill_Panel.Size = New System.Drawing.Size(395, 102)
        Me.FrmArchivaceDuvod_Fill_Panel.TabIndex = 0
        '
        'txtDuvod
        '
        Me.txtDuvod.Location = New System.Drawing.Point(124, 8)
        Me.txtDuvod.Name = "txtDuvod"
        Me.txtDuvod.Size = New System.Drawing.Size(263, 21)
        Me.txtDuvod.TabIndex = 262
        '
        '_FrmArchivaceDuvod_Toolbars_Dock_Area_Left
        '
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.Name = "_FrmArchivaceDuvod_Toolbars_Dock_Area_Left"
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 102)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmArchivaceDuvod_Toolbars_Dock_Area_Right
        '
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(399, 24)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.Name = "_FrmArchivaceDuvod_Toolbars_Dock_Area_Right"
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 102)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmArchivaceDuvod_Toolbars_Dock_Area_Top
        '
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.Name = "_FrmArchivaceDuvod_Toolbars_Dock_Area_Top"
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(403, 24)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom
        '
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 126)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.Name = "_FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom"
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(403, 4)
        Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'FrmArchivaceDuvod
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(403, 130)
        Me.Controls.Add(Me.FrmArchivaceDuvod_Fill_Panel)
        Me.Controls.Add(Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._FrmArchivaceDuvod_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArchivaceDuvod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Důvod archivace uživatele"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmArchivaceDuvod_Fill_Panel.ResumeLayout(False)
        Me.FrmArchivaceDuvod_Fill_Panel.PerformLayout()
        CType(Me.txtDuvod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
