<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_PracovniSmenyPrestavky
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        InitializeComponent()
	End Sub
	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim lastbtn As Infragistics.Win.Appearance
        Dim Add As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Edit As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Dele As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim NewButton1_Appearance As Infragistics.Win.Appearance
        Dim NewButton2_Appearance As Infragistics.Win.Appearance
        Dim NewButton3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim NewButton3_Appearance As Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Add = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        lastbtn = New Infragistics.Win.Appearance
        Edit = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        NewButton1_Appearance = New Infragistics.Win.Appearance
        Dele = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        NewButton2_Appearance = New Infragistics.Win.Appearance
        NewButton3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        NewButton3_Appearance = New Infragistics.Win.Appearance
        PopupMenuTool1 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        '
        'grd
        '
        Me.grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(442, 368)
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        '
        '_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left
        '
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.Name = "_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left"
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 368)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        lastbtn.Image = My.Resources.Resources._New
        Add.SharedProps.AppearancesSmall.Appearance = lastbtn
        Add.SharedProps.Caption = "Nová"
        Add.SharedProps.Tag = "<LS:1155#>"
        NewButton1_Appearance.Image = My.Resources.Resources.Edit
        Edit.SharedProps.AppearancesSmall.Appearance = NewButton1_Appearance
        Edit.SharedProps.Caption = "Upravit"
        Edit.SharedProps.Tag = "<LS:1156#>"
        NewButton2_Appearance.Image = My.Resources.Resources.Delete
        Dele.SharedProps.AppearancesSmall.Appearance = NewButton2_Appearance
        Dele.SharedProps.Caption = "Odstranit"
        Dele.SharedProps.Tag = "<LS:1157#>"
        NewButton3_Appearance.Image = My.Resources.Resources.RefreshB_16
        NewButton3.SharedProps.AppearancesSmall.Appearance = NewButton3_Appearance
        NewButton3.SharedProps.Caption = "Aktualizovat"
        NewButton3.SharedProps.Tag = "<LS:1158#>"
        PopupMenuTool1.SharedProps.Caption = "PopupMenuTool1"
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add, Edit, Dele, NewButton3, PopupMenuTool1})
        '
        '_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right
        '
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(442, 0)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.Name = "_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right"
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 368)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top
        '
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.Name = "_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top"
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(442, 0)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom
        '
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 368)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.Name = "_AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom"
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(442, 27)
        Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'AX_PracovniSmenyPrestavky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_PracovniSmenyPrestavky_Toolbars_Dock_Area_Bottom)
        Me.Name = "AX_PracovniSmenyPrestavky"
        Me.Size = New System.Drawing.Size(442, 395)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
