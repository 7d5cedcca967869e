<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Phone_CallsMissed
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Zobrazit posledních :")
        Dim ControlContainerTool4 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CCT1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seting")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odstranit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Zobrazit posledních :")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odstranit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ControlContainerTool3 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CCT1")
        Me.Cbo_Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ImgTiming = New System.Windows.Forms.PictureBox()
        Me.ImgNoTiminig = New System.Windows.Forms.PictureBox()
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ImgCall = New System.Windows.Forms.PictureBox()
        Me.cboTypHovoru = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.imgCallOK = New System.Windows.Forms.PictureBox()
        CType(Me.Cbo_Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgTiming, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgNoTiminig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTypHovoru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCallOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cbo_Mena
        '
        Me.Cbo_Mena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Cbo_Mena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupBorderless
        Me.Cbo_Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.Cbo_Mena.Location = New System.Drawing.Point(248, 88)
        Me.Cbo_Mena.MaxDropDownItems = 15
        Me.Cbo_Mena.Name = "Cbo_Mena"
        Me.Cbo_Mena.Size = New System.Drawing.Size(57, 19)
        Me.Cbo_Mena.TabIndex = 331
        Me.Cbo_Mena.Visible = False
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.TwoColor
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ScrollbarButton
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance2.BackColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor2 = System.Drawing.Color.Transparent
        Appearance2.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.ItalicAsString = "False"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance3.BackColor = System.Drawing.Color.Azure
        Appearance3.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.White
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance6.BackColor = System.Drawing.Color.LightCyan
        Appearance6.BackColor2 = System.Drawing.Color.LightBlue
        Appearance6.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BorderColor2 = System.Drawing.Color.White
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Override.SummaryValueAppearance = Appearance9
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(518, 204)
        Me.Grd.TabIndex = 21
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Left"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 204)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ControlContainerTool1.ControlName = "Cbo_Mena"
        ControlContainerTool4.ControlName = "cboTypHovoru"
        ControlContainerTool4.InstanceProps.Width = 125
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ControlContainerTool1, ControlContainerTool4, ButtonTool1, PopupMenuTool1})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        ButtonTool2.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool2.SharedPropsInternal.Tag = "<LS:288#>"
        ButtonTool3.SharedPropsInternal.Caption = "Nastavení"
        ButtonTool3.SharedPropsInternal.Tag = "<LS:289#>"
        ButtonTool4.SharedPropsInternal.Caption = "Nastavit zákazníka"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:290#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7})
        ControlContainerTool2.ControlName = "Cbo_Mena"
        ControlContainerTool2.SharedPropsInternal.Caption = "Zobrazit posledních :"
        ControlContainerTool2.SharedPropsInternal.Tag = "<LS:291#>"
        ButtonTool8.SharedPropsInternal.Caption = "Nastavit status vyřizeno"
        ButtonTool9.SharedPropsInternal.Caption = "Export"
        ButtonTool9.SharedPropsInternal.Tag = "<LS:293#>"
        ControlContainerTool3.ControlName = "cboTypHovoru"
        ControlContainerTool3.SharedPropsInternal.Caption = "Typ :"
        ControlContainerTool3.SharedPropsInternal.Width = 125
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool2, ControlContainerTool2, ButtonTool8, ButtonTool9, ControlContainerTool3})
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(518, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Right"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 204)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Top"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(518, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 232)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(518, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ImgTiming
        '
        Me.ImgTiming.Image = My.Resources.ChronoSync_16
        Me.ImgTiming.Location = New System.Drawing.Point(206, 133)
        Me.ImgTiming.Name = "ImgTiming"
        Me.ImgTiming.Size = New System.Drawing.Size(36, 36)
        Me.ImgTiming.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgTiming.TabIndex = 15
        Me.ImgTiming.TabStop = False
        Me.ImgTiming.Visible = False
        '
        'ImgNoTiminig
        '
        Me.ImgNoTiminig.Image = My.Resources.ChronoSyncGray_16
        Me.ImgNoTiminig.Location = New System.Drawing.Point(248, 133)
        Me.ImgNoTiminig.Name = "ImgNoTiminig"
        Me.ImgNoTiminig.Size = New System.Drawing.Size(36, 36)
        Me.ImgNoTiminig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgNoTiminig.TabIndex = 16
        Me.ImgNoTiminig.TabStop = False
        Me.ImgNoTiminig.Visible = False
        '
        'ImgCall
        '
        Me.ImgCall.Image = My.Resources.Warning_16
        Me.ImgCall.Location = New System.Drawing.Point(290, 133)
        Me.ImgCall.Name = "ImgCall"
        Me.ImgCall.Size = New System.Drawing.Size(36, 36)
        Me.ImgCall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgCall.TabIndex = 26
        Me.ImgCall.TabStop = False
        Me.ImgCall.Visible = False
        '
        'cboTypHovoru
        '
        Me.cboTypHovoru.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboTypHovoru.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupBorderless
        Me.cboTypHovoru.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboTypHovoru.Location = New System.Drawing.Point(341, 105)
        Me.cboTypHovoru.MaxDropDownItems = 15
        Me.cboTypHovoru.Name = "cboTypHovoru"
        Me.cboTypHovoru.Size = New System.Drawing.Size(90, 19)
        Me.cboTypHovoru.TabIndex = 341
        Me.cboTypHovoru.Visible = False
        '
        'imgCallOK
        '
        Me.imgCallOK.Image = My.Resources.Spell_16
        Me.imgCallOK.Location = New System.Drawing.Point(332, 130)
        Me.imgCallOK.Name = "imgCallOK"
        Me.imgCallOK.Size = New System.Drawing.Size(36, 36)
        Me.imgCallOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgCallOK.TabIndex = 346
        Me.imgCallOK.TabStop = False
        Me.imgCallOK.Visible = False
        '
        'Synaptic_Phone_CallsMissed
        '
        Me.Controls.Add(Me.imgCallOK)
        Me.Controls.Add(Me.cboTypHovoru)
        Me.Controls.Add(Me.Cbo_Mena)
        Me.Controls.Add(Me.ImgCall)
        Me.Controls.Add(Me.ImgNoTiminig)
        Me.Controls.Add(Me.ImgTiming)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Phone_CallsMissed"
        Me.Size = New System.Drawing.Size(518, 232)
        CType(Me.Cbo_Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgTiming, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgNoTiminig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTypHovoru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCallOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ImgNoTiminig As System.Windows.Forms.PictureBox
    Friend WithEvents ImgTiming As System.Windows.Forms.PictureBox
    Friend WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ImgCall As System.Windows.Forms.PictureBox
    Public WithEvents Cbo_Mena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents cboTypHovoru As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents imgCallOK As System.Windows.Forms.PictureBox
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
