<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageViewProducts
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pnPopUp")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboImage")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vzad")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vpred")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LblInfo")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Minus")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Plus")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stretch")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SizeOptimal")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size25")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size50")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size100")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size125")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size150")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size200")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size300")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pnPopUp")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelControl")
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboImage")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vzad")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vpred")
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelSize")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Plus")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Minus")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SizeOptimal")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stretch")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size25")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size50")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size100")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size125")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size150")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Size300")
        Dim LabelTool4 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelSize")
        Dim LabelTool5 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelControl")
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.tb_Info = New System.Windows.Forms.ToolBarButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelScrollHorizontal = New System.Windows.Forms.Panel()
        Me.SB_Horiz = New Infragistics.Win.UltraWinScrollBar.UltraScrollBar()
        Me.pnRoh = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SB_Vert = New Infragistics.Win.UltraWinScrollBar.UltraScrollBar()
        Me.pn_Image = New System.Windows.Forms.Panel()
        Me.pc_Picture = New System.Windows.Forms.PictureBox()
        Me.BtnOptimal = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDalsi = New Infragistics.Win.Misc.UltraButton()
        Me.BtnZpet = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_Obrazky_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Obrazky_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Obrazky_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelScrollHorizontal.SuspendLayout()
        CType(Me.SB_Horiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SB_Vert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Image.SuspendLayout()
        CType(Me.pc_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.RosyBrown
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 48)
        Me.Panel1.TabIndex = 36
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(6, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Appearance1.TextHAlignAsString = "Center"
        Me.LblTitle.Appearance = Appearance1
        Me.LblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitle.Size = New System.Drawing.Size(712, 32)
        Me.LblTitle.TabIndex = 127
        Me.LblTitle.Text = "Seznam skladových čísel"
        '
        'tb_Info
        '
        Me.tb_Info.Enabled = False
        Me.tb_Info.ImageIndex = 11
        Me.tb_Info.Name = "tb_Info"
        Me.tb_Info.Text = "Info (F12)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(712, 1)
        Me.Panel2.TabIndex = 215
        '
        'PanelScrollHorizontal
        '
        Me.PanelScrollHorizontal.BackColor = System.Drawing.SystemColors.Control
        Me.PanelScrollHorizontal.Controls.Add(Me.SB_Horiz)
        Me.PanelScrollHorizontal.Controls.Add(Me.pnRoh)
        Me.PanelScrollHorizontal.Controls.Add(Me.Panel6)
        Me.PanelScrollHorizontal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelScrollHorizontal.Location = New System.Drawing.Point(0, 372)
        Me.PanelScrollHorizontal.Name = "PanelScrollHorizontal"
        Me.PanelScrollHorizontal.Size = New System.Drawing.Size(648, 20)
        Me.PanelScrollHorizontal.TabIndex = 245
        '
        'SB_Horiz
        '
        Me.SB_Horiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SB_Horiz.Location = New System.Drawing.Point(0, 0)
        Me.SB_Horiz.Name = "SB_Horiz"
        Me.SB_Horiz.NonAutoSize = New System.Drawing.Size(626, 17)
        Me.SB_Horiz.Size = New System.Drawing.Size(630, 19)
        Me.SB_Horiz.TabIndex = 268
        '
        'pnRoh
        '
        Me.pnRoh.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnRoh.Location = New System.Drawing.Point(630, 0)
        Me.pnRoh.Name = "pnRoh"
        Me.pnRoh.Size = New System.Drawing.Size(18, 19)
        Me.pnRoh.TabIndex = 269
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 19)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(648, 1)
        Me.Panel6.TabIndex = 263
        '
        'SB_Vert
        '
        Me.SB_Vert.Dock = System.Windows.Forms.DockStyle.Right
        Me.SB_Vert.Location = New System.Drawing.Point(631, 0)
        Me.SB_Vert.Name = "SB_Vert"
        Me.SB_Vert.NonAutoSize = New System.Drawing.Size(626, 17)
        Me.SB_Vert.ScrollBarInfo.Enabled = True
        Me.SB_Vert.ScrollBarInfo.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.SB_Vert.ScrollBarInfo.SetFocusOnClick = True
        Me.SB_Vert.Size = New System.Drawing.Size(17, 372)
        Me.SB_Vert.TabIndex = 270
        '
        'pn_Image
        '
        Me.pn_Image.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.pn_Image, "pnPopUp")
        Me.pn_Image.Controls.Add(Me.pc_Picture)
        Me.pn_Image.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn_Image.Location = New System.Drawing.Point(0, 0)
        Me.pn_Image.Name = "pn_Image"
        Me.pn_Image.Size = New System.Drawing.Size(602, 372)
        Me.pn_Image.TabIndex = 271
        '
        'pc_Picture
        '
        Me.pc_Picture.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pc_Picture.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.pc_Picture, "pnPopUp")
        Me.pc_Picture.Image = My.Resources.noimage
        Me.pc_Picture.Location = New System.Drawing.Point(67, 73)
        Me.pc_Picture.Name = "pc_Picture"
        Me.pc_Picture.Size = New System.Drawing.Size(128, 128)
        Me.pc_Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pc_Picture.TabIndex = 242
        Me.pc_Picture.TabStop = False
        '
        'BtnOptimal
        '
        Appearance2.Image = My.Resources.win_zoomout1
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnOptimal.Appearance = Appearance2
        Me.BtnOptimal.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnOptimal.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnOptimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnOptimal.Location = New System.Drawing.Point(2, 98)
        Me.BtnOptimal.Name = "BtnOptimal"
        Me.BtnOptimal.ShowFocusRect = False
        Me.BtnOptimal.ShowOutline = False
        Me.BtnOptimal.Size = New System.Drawing.Size(24, 24)
        Me.BtnOptimal.TabIndex = 249
        '
        'BtnDalsi
        '
        Appearance3.Image = My.Resources.navigate_right_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextHAlignAsString = "Center"
        Me.BtnDalsi.Appearance = Appearance3
        Me.BtnDalsi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnDalsi.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnDalsi.Location = New System.Drawing.Point(2, 50)
        Me.BtnDalsi.Name = "BtnDalsi"
        Me.BtnDalsi.ShowFocusRect = False
        Me.BtnDalsi.ShowOutline = False
        Me.BtnDalsi.Size = New System.Drawing.Size(24, 24)
        Me.BtnDalsi.TabIndex = 246
        '
        'BtnZpet
        '
        Appearance4.Image = My.Resources.navigate_left_16
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextHAlignAsString = "Center"
        Me.BtnZpet.Appearance = Appearance4
        Me.BtnZpet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnZpet.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnZpet.Location = New System.Drawing.Point(2, 74)
        Me.BtnZpet.Name = "BtnZpet"
        Me.BtnZpet.ShowFocusRect = False
        Me.BtnZpet.ShowOutline = False
        Me.BtnZpet.Size = New System.Drawing.Size(24, 24)
        Me.BtnZpet.TabIndex = 245
        '
        'BtnDelete
        '
        Appearance5.Image = My.Resources.close_16_c2
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextHAlignAsString = "Center"
        Me.BtnDelete.Appearance = Appearance5
        Me.BtnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnDelete.Location = New System.Drawing.Point(2, 26)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.ShowFocusRect = False
        Me.BtnDelete.ShowOutline = False
        Me.BtnDelete.Size = New System.Drawing.Size(24, 24)
        Me.BtnDelete.TabIndex = 244
        '
        'BtnAdd
        '
        Appearance6.Image = My.Resources.Sklad_Plus_16A
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextHAlignAsString = "Center"
        Me.BtnAdd.Appearance = Appearance6
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnAdd.Location = New System.Drawing.Point(2, 2)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.ShowFocusRect = False
        Me.BtnAdd.ShowOutline = False
        Me.BtnAdd.Size = New System.Drawing.Size(24, 24)
        Me.BtnAdd.TabIndex = 243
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
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, PopupMenuTool1})
        UltraToolbar1.Text = "Tools"
        UltraToolbar1.Visible = False
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.NoGrabHandle
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool3.SharedPropsInternal.Caption = "Vložit obrázek"
        ButtonTool3.SharedPropsInternal.Tag = "<LS:257#>"
        ButtonTool4.SharedPropsInternal.Caption = "Odstranit aktuální obrázek"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:258#>"
        ComboBoxTool1.SharedPropsInternal.Caption = "Obrázek :"
        ComboBoxTool1.SharedPropsInternal.Tag = "<LS:259#>"
        ComboBoxTool1.SharedPropsInternal.ToolTipText = "Dostupné obrázky"
        ComboBoxTool1.ValueList = ValueList1
        ButtonTool5.SharedPropsInternal.Caption = "Předchozí"
        ButtonTool5.SharedPropsInternal.Tag = "<LS:260#>"
        ButtonTool5.SharedPropsInternal.ToolTipText = "Předchozí obrázek"
        ButtonTool6.SharedPropsInternal.Caption = "Další"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:261#>"
        ButtonTool6.SharedPropsInternal.ToolTipText = "Další obrázek"
        LabelTool1.SharedPropsInternal.Caption = "1 z 2"
        LabelTool1.SharedPropsInternal.ToolTipText = "Obrázek"
        ButtonTool7.SharedPropsInternal.Caption = "Zmenšit"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:262#>"
        ButtonTool7.SharedPropsInternal.ToolTipText = "Zmenšit"
        ButtonTool8.SharedPropsInternal.Caption = "Zvětšit"
        ButtonTool8.SharedPropsInternal.Tag = "<LS:263#>"
        ButtonTool8.SharedPropsInternal.ToolTipText = "Zvětšit"
        ButtonTool9.SharedPropsInternal.Caption = "Roztáhnout do okna"
        ButtonTool9.SharedPropsInternal.Tag = "<LS:264#>"
        ButtonTool9.SharedPropsInternal.ToolTipText = "Roztáhnout do okna"
        ButtonTool10.SharedPropsInternal.Caption = "Optimální velikost"
        ButtonTool10.SharedPropsInternal.Category = "Sizing"
        ButtonTool10.SharedPropsInternal.Tag = "<LS:265#>"
        ButtonTool11.SharedPropsInternal.Caption = "25%"
        ButtonTool11.SharedPropsInternal.Category = "Sizing"
        ButtonTool12.SharedPropsInternal.Caption = "50%"
        ButtonTool12.SharedPropsInternal.Category = "Sizing"
        ButtonTool13.SharedPropsInternal.Caption = "100% - původní velikost"
        ButtonTool13.SharedPropsInternal.Category = "Sizing"
        ButtonTool13.SharedPropsInternal.Tag = "<LS:266#>"
        ButtonTool14.SharedPropsInternal.Caption = "125%"
        ButtonTool14.SharedPropsInternal.Category = "Sizing"
        ButtonTool15.SharedPropsInternal.Caption = "150%"
        ButtonTool15.SharedPropsInternal.Category = "Sizing"
        ButtonTool16.SharedPropsInternal.Caption = "200%"
        ButtonTool16.SharedPropsInternal.Category = "Sizing"
        ButtonTool17.SharedPropsInternal.Caption = "300%"
        ButtonTool17.SharedPropsInternal.Category = "Sizing"
        PopupMenuTool2.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[False]
        PopupMenuTool2.Settings.SideStripText = "Obrázky"
        PopupMenuTool2.SharedPropsInternal.Caption = "pnPopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        LabelTool2.InstanceProps.IsFirstInGroup = True
        LabelTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool26.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool18, ButtonTool19, LabelTool2, ComboBoxTool2, ButtonTool20, ButtonTool21, LabelTool3, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30, ButtonTool31})
        LabelTool4.SharedPropsInternal.Caption = "Velikost :"
        LabelTool4.SharedPropsInternal.Tag = "<LS:267#>"
        LabelTool5.SharedPropsInternal.Caption = "Ovládání :"
        LabelTool5.SharedPropsInternal.Tag = "<LS:268#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool4, ComboBoxTool1, ButtonTool5, ButtonTool6, LabelTool1, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, PopupMenuTool2, LabelTool4, LabelTool5})
        '
        '_AX_Obrazky_Toolbars_Dock_Area_Left
        '
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.Name = "_AX_Obrazky_Toolbars_Dock_Area_Left"
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 392)
        Me._AX_Obrazky_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Obrazky_Toolbars_Dock_Area_Right
        '
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(648, 0)
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.Name = "_AX_Obrazky_Toolbars_Dock_Area_Right"
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 392)
        Me._AX_Obrazky_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Obrazky_Toolbars_Dock_Area_Top
        '
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.Name = "_AX_Obrazky_Toolbars_Dock_Area_Top"
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(648, 0)
        Me._AX_Obrazky_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Obrazky_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 392)
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.Name = "_AX_Obrazky_Toolbars_Dock_Area_Bottom"
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(648, 0)
        Me._AX_Obrazky_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea1
        '
        Me.UltraToolbarsDockArea1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea1.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me.UltraToolbarsDockArea1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea1.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea1.Name = "UltraToolbarsDockArea1"
        Me.UltraToolbarsDockArea1.Size = New System.Drawing.Size(0, 392)
        Me.UltraToolbarsDockArea1.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea2
        '
        Me.UltraToolbarsDockArea2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea2.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me.UltraToolbarsDockArea2.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea2.Location = New System.Drawing.Point(648, 0)
        Me.UltraToolbarsDockArea2.Name = "UltraToolbarsDockArea2"
        Me.UltraToolbarsDockArea2.Size = New System.Drawing.Size(0, 392)
        Me.UltraToolbarsDockArea2.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnOptimal)
        Me.Panel3.Controls.Add(Me.BtnZpet)
        Me.Panel3.Controls.Add(Me.BtnDalsi)
        Me.Panel3.Controls.Add(Me.BtnDelete)
        Me.Panel3.Controls.Add(Me.BtnAdd)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(603, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel3.Size = New System.Drawing.Size(28, 372)
        Me.Panel3.TabIndex = 278
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(602, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 372)
        Me.Panel4.TabIndex = 279
        '
        'ImageViewProducts
        '
        Me.Controls.Add(Me.pn_Image)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.SB_Vert)
        Me.Controls.Add(Me.PanelScrollHorizontal)
        Me.Controls.Add(Me.UltraToolbarsDockArea2)
        Me.Controls.Add(Me._AX_Obrazky_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Obrazky_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me.UltraToolbarsDockArea1)
        Me.Controls.Add(Me._AX_Obrazky_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_Obrazky_Toolbars_Dock_Area_Bottom)
        Me.Name = "ImageViewProducts"
        Me.Size = New System.Drawing.Size(648, 392)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelScrollHorizontal.ResumeLayout(False)
        CType(Me.SB_Horiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SB_Vert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Image.ResumeLayout(False)
        Me.pn_Image.PerformLayout()
        CType(Me.pc_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents LblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tb_Info As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents pc_Picture As System.Windows.Forms.PictureBox
    Friend WithEvents pn_Image As System.Windows.Forms.Panel
    Friend WithEvents SB_Horiz As Infragistics.Win.UltraWinScrollBar.UltraScrollBar
    Friend WithEvents SB_Vert As Infragistics.Win.UltraWinScrollBar.UltraScrollBar
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Obrazky_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Obrazky_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Obrazky_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Obrazky_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents PanelScrollHorizontal As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsDockArea1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnDalsi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnZpet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOptimal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pnRoh As System.Windows.Forms.Panel

End Class
