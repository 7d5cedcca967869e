<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sklad_Struktura
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vyjmout")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Paste")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vyjmout")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Paste")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem18 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sklad_Struktura))
        Me.Tree1 = New Infragistics.Win.UltraWinTree.UltraTree
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.ImgLevel0 = New System.Windows.Forms.PictureBox
        Me.ImgLevel1 = New System.Windows.Forms.PictureBox
        Me.ImgLevel2 = New System.Windows.Forms.PictureBox
        Me.ImgLevel3 = New System.Windows.Forms.PictureBox
        Me.ImgLevel4 = New System.Windows.Forms.PictureBox
        CType(Me.Tree1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLevel0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLevel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLevel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLevel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLevel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tree1
        '
        Me.Tree1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Tree1, "mn_PopUp")
        Me.Tree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tree1.Location = New System.Drawing.Point(0, 0)
        Me.Tree1.Name = "Tree1"
        Me.Tree1.Size = New System.Drawing.Size(348, 477)
        Me.Tree1.TabIndex = 0
        Me.Tree1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool3, ButtonTool30, PopupMenuTool1})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance8.Image = My.Resources.Resources._New
        ButtonTool17.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool17.SharedProps.Caption = "Nový"
        ButtonTool17.SharedProps.Tag = "<LS:2822#>"
        Appearance6.Image = My.Resources.Resources.Edit
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedProps.Caption = "Otevřít"
        ButtonTool10.SharedProps.Tag = "<LS:2823#>"
        Appearance7.Image = My.Resources.Resources.Delete
        ButtonTool24.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool24.SharedProps.Caption = "Odstranit"
        ButtonTool24.SharedProps.Tag = "<LS:2824#>"
        Appearance18.Image = My.Resources.Resources.Export
        ButtonTool25.SharedProps.AppearancesSmall.Appearance = Appearance18
        ButtonTool25.SharedProps.Caption = "Export"
        ButtonTool25.SharedProps.Tag = "<LS:2825#>"
        Appearance4.Image = My.Resources.Resources.Refresh_16
        ButtonTool16.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool16.SharedProps.Caption = "Aktualizovat"
        ButtonTool16.SharedProps.Tag = "<LS:2826#>"
        PopupMenuTool10.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool10.SharedProps.Visible = False
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool11.InstanceProps.IsFirstInGroup = True
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool23, ButtonTool14, ButtonTool15, ButtonTool2, ButtonTool4, ButtonTool5, ButtonTool11})
        ButtonTool19.SharedProps.Caption = "Vyjmout"
        ButtonTool19.SharedProps.Tag = "<LS:2827#>"
        ButtonTool18.SharedProps.Caption = "Vložit"
        ButtonTool18.SharedProps.Tag = "<LS:2828#>"
        ButtonTool6.SharedProps.Caption = "Přejmenovat"
        ButtonTool6.SharedProps.Tag = "<LS:2829#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool10, ButtonTool24, ButtonTool25, ButtonTool16, PopupMenuTool10, ButtonTool19, ButtonTool18, ButtonTool6})
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Sklad_Struktura_Toolbars_Dock_Area_Left
        '
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.Name = "_Sklad_Struktura_Toolbars_Dock_Area_Left"
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 477)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Sklad_Struktura_Toolbars_Dock_Area_Right
        '
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(564, 0)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.Name = "_Sklad_Struktura_Toolbars_Dock_Area_Right"
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 477)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Sklad_Struktura_Toolbars_Dock_Area_Top
        '
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.Name = "_Sklad_Struktura_Toolbars_Dock_Area_Top"
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(564, 0)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Sklad_Struktura_Toolbars_Dock_Area_Bottom
        '
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 477)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.Name = "_Sklad_Struktura_Toolbars_Dock_Area_Bottom"
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(564, 28)
        Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Right
        UltraExplorerBarItem1.Key = "Add"
        UltraExplorerBarItem1.Tag = "<LS:2831#>"
        UltraExplorerBarItem1.Text = "Nová položka"
        UltraExplorerBarItem2.Key = "Delete"
        UltraExplorerBarItem2.Tag = "<LS:2832#>"
        UltraExplorerBarItem2.Text = "Odstranit označené"
        UltraExplorerBarItem11.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem11.Text = "New Item"
        UltraExplorerBarItem13.Key = "Expand"
        UltraExplorerBarItem13.Tag = "<LS:2833#>"
        UltraExplorerBarItem13.Text = "Rozbalit vše"
        UltraExplorerBarItem15.Key = "Colapse"
        UltraExplorerBarItem15.Tag = "<LS:2834#>"
        UltraExplorerBarItem15.Text = "Sbalit vše"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem11, UltraExplorerBarItem13, UltraExplorerBarItem15})
        UltraExplorerBarGroup1.Key = "GEDIT"
        UltraExplorerBarGroup1.Tag = "<LS:2830#>"
        UltraExplorerBarGroup1.Text = "Možnosti"
        UltraExplorerBarItem7.Key = "Rename"
        UltraExplorerBarItem7.Tag = "<LS:2836#>"
        UltraExplorerBarItem7.Text = "Přejmenovat"
        UltraExplorerBarItem8.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem8.Text = "New Item"
        UltraExplorerBarItem9.Key = "Cut"
        UltraExplorerBarItem9.Tag = "<LS:2837#>"
        UltraExplorerBarItem9.Text = "Vyjmout"
        UltraExplorerBarItem10.Key = "Paste"
        UltraExplorerBarItem10.Tag = "<LS:2838#>"
        UltraExplorerBarItem10.Text = "Vložit"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10})
        UltraExplorerBarGroup2.Key = "GTOOLS"
        UltraExplorerBarGroup2.Tag = "<LS:2835#>"
        UltraExplorerBarGroup2.Text = "Nástroje"
        UltraExplorerBarItem3.Settings.Indent = -22
        UltraExplorerBarItem3.Tag = "<LS:2840#>"
        UltraExplorerBarItem3.Text = "Označené položky :"
        UltraExplorerBarItem4.Key = "Info"
        UltraExplorerBarItem4.Settings.Indent = -22
        UltraExplorerBarItem4.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Hyperlink
        UltraExplorerBarItem4.Text = ""
        UltraExplorerBarItem5.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem5.Text = "New Item"
        UltraExplorerBarItem6.Settings.Indent = -22
        UltraExplorerBarItem6.Tag = "<LS:2841#>"
        UltraExplorerBarItem6.Text = "Vyjmuté položky :"
        UltraExplorerBarItem16.Key = "CutInfo"
        UltraExplorerBarItem16.Settings.Indent = -22
        UltraExplorerBarItem16.Text = ""
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem16})
        UltraExplorerBarGroup3.ItemSettings.MaxLines = 5
        UltraExplorerBarGroup3.ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Hyperlink
        UltraExplorerBarGroup3.Key = "GINFO"
        UltraExplorerBarGroup3.Tag = "<LS:2839#>"
        UltraExplorerBarGroup3.Text = "Informace"
        UltraExplorerBarItem12.Tag = "<LS:2843#>"
        UltraExplorerBarItem12.Text = "Produktová skupina"
        UltraExplorerBarItem14.Tag = "<LS:2844#>"
        UltraExplorerBarItem14.Text = "Produktová podskupina"
        UltraExplorerBarItem17.Tag = "<LS:2845#>"
        UltraExplorerBarItem17.Text = "Sortiment"
        UltraExplorerBarItem18.Tag = "<LS:2846#>"
        UltraExplorerBarItem18.Text = "Název"
        UltraExplorerBarGroup4.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem12, UltraExplorerBarItem14, UltraExplorerBarItem17, UltraExplorerBarItem18})
        UltraExplorerBarGroup4.ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Hyperlink
        UltraExplorerBarGroup4.Tag = "<LS:2842#>"
        UltraExplorerBarGroup4.Text = "Legenda"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4})
        Me.UltraExplorerBar1.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(348, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(216, 477)
        Me.UltraExplorerBar1.TabIndex = 348
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XP
        '
        'ImgLevel0
        '
        Me.ImgLevel0.Image = CType(resources.GetObject("ImgLevel0.Image"), System.Drawing.Image)
        Me.ImgLevel0.Location = New System.Drawing.Point(73, 314)
        Me.ImgLevel0.Name = "ImgLevel0"
        Me.ImgLevel0.Size = New System.Drawing.Size(36, 27)
        Me.ImgLevel0.TabIndex = 353
        Me.ImgLevel0.TabStop = False
        Me.ImgLevel0.Visible = False
        '
        'ImgLevel1
        '
        Me.ImgLevel1.Image = My.Resources.Resources.StoreLevel1_16
        Me.ImgLevel1.Location = New System.Drawing.Point(115, 314)
        Me.ImgLevel1.Name = "ImgLevel1"
        Me.ImgLevel1.Size = New System.Drawing.Size(36, 27)
        Me.ImgLevel1.TabIndex = 354
        Me.ImgLevel1.TabStop = False
        Me.ImgLevel1.Visible = False
        '
        'ImgLevel2
        '
        Me.ImgLevel2.Image = My.Resources.Resources.StoreLevel2_16
        Me.ImgLevel2.Location = New System.Drawing.Point(157, 314)
        Me.ImgLevel2.Name = "ImgLevel2"
        Me.ImgLevel2.Size = New System.Drawing.Size(36, 27)
        Me.ImgLevel2.TabIndex = 355
        Me.ImgLevel2.TabStop = False
        Me.ImgLevel2.Visible = False
        '
        'ImgLevel3
        '
        Me.ImgLevel3.Image = My.Resources.Resources.StoreLevel3_16
        Me.ImgLevel3.Location = New System.Drawing.Point(199, 314)
        Me.ImgLevel3.Name = "ImgLevel3"
        Me.ImgLevel3.Size = New System.Drawing.Size(36, 27)
        Me.ImgLevel3.TabIndex = 356
        Me.ImgLevel3.TabStop = False
        Me.ImgLevel3.Visible = False
        '
        'ImgLevel4
        '
        Me.ImgLevel4.Image = My.Resources.Resources.StoreLevel4_16
        Me.ImgLevel4.Location = New System.Drawing.Point(241, 314)
        Me.ImgLevel4.Name = "ImgLevel4"
        Me.ImgLevel4.Size = New System.Drawing.Size(36, 27)
        Me.ImgLevel4.TabIndex = 357
        Me.ImgLevel4.TabStop = False
        Me.ImgLevel4.Visible = False
        '
        'Sklad_Struktura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ImgLevel4)
        Me.Controls.Add(Me.ImgLevel3)
        Me.Controls.Add(Me.ImgLevel2)
        Me.Controls.Add(Me.ImgLevel1)
        Me.Controls.Add(Me.ImgLevel0)
        Me.Controls.Add(Me.Tree1)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Controls.Add(Me._Sklad_Struktura_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Sklad_Struktura_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Sklad_Struktura_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Sklad_Struktura_Toolbars_Dock_Area_Bottom)
        Me.Name = "Sklad_Struktura"
        Me.Size = New System.Drawing.Size(564, 505)
        CType(Me.Tree1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLevel0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLevel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLevel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLevel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLevel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tree1 As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Sklad_Struktura_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sklad_Struktura_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sklad_Struktura_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sklad_Struktura_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents ImgLevel0 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgLevel4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgLevel3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgLevel2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgLevel1 As System.Windows.Forms.PictureBox

End Class
