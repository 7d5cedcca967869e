Namespace Uzivatele.Setting.ActiveXControls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class sctlEditorOpravneni
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
        Friend WithEvents ImgKlice As System.Windows.Forms.PictureBox
        Friend WithEvents ImgInfo As System.Windows.Forms.PictureBox
        Friend WithEvents Tree As Infragistics.Win.UltraWinTree.UltraTree
        Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
        Friend WithEvents _Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Friend WithEvents _Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Friend WithEvents _Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Friend WithEvents LblLevel As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents LblKod As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents LblNazev As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents LblPopis As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents pnPrava As System.Windows.Forms.Panel
        Friend WithEvents ChkOmezenaPlatnost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Friend WithEvents DTPlatneDo As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
        Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlEditorOpravneni))
            Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Colapse")
            Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Expand")
            Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Číslo oprávnění :")
            Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("TxtFind")
            Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tool")
            Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Search")
            Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelAll")
            Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelNone")
            Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Colapse")
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Expand")
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("TxtFind")
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Search")
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Číslo oprávnění :")
            Me.ImgKlice = New System.Windows.Forms.PictureBox()
            Me.ImgInfo = New System.Windows.Forms.PictureBox()
            Me.Tree = New Infragistics.Win.UltraWinTree.UltraTree()
            Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.LblPopis = New Infragistics.Win.Misc.UltraLabel()
            Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
            Me.LblLevel = New Infragistics.Win.Misc.UltraLabel()
            Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
            Me.LblKod = New Infragistics.Win.Misc.UltraLabel()
            Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
            Me.LblNazev = New Infragistics.Win.Misc.UltraLabel()
            Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
            Me.pnPrava = New System.Windows.Forms.Panel()
            Me.ChkOmezenaPlatnost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.DTPlatneDo = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
            Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
            Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
            CType(Me.ImgKlice, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ImgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Tree, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel1.SuspendLayout()
            Me.pnPrava.SuspendLayout()
            CType(Me.ChkOmezenaPlatnost, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.DTPlatneDo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'ImgKlice
            '
            Me.ImgKlice.Image = CType(resources.GetObject("ImgKlice.Image"), System.Drawing.Image)
            Me.ImgKlice.Location = New System.Drawing.Point(16, 242)
            Me.ImgKlice.Name = "ImgKlice"
            Me.ImgKlice.Size = New System.Drawing.Size(32, 24)
            Me.InboxControlStyler1.SetStyleSettings(Me.ImgKlice, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
            Me.ImgKlice.TabIndex = 6
            Me.ImgKlice.TabStop = False
            Me.ImgKlice.Visible = False
            '
            'ImgInfo
            '
            Me.ImgInfo.Image = CType(resources.GetObject("ImgInfo.Image"), System.Drawing.Image)
            Me.ImgInfo.Location = New System.Drawing.Point(160, 128)
            Me.ImgInfo.Name = "ImgInfo"
            Me.ImgInfo.Size = New System.Drawing.Size(32, 24)
            Me.InboxControlStyler1.SetStyleSettings(Me.ImgInfo, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
            Me.ImgInfo.TabIndex = 7
            Me.ImgInfo.TabStop = False
            Me.ImgInfo.Visible = False
            '
            'Tree
            '
            Me.Tree.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Tree, "mnPopUp")
            Me.Tree.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Tree.FullRowSelect = True
            Me.Tree.HideSelection = False
            Me.Tree.Location = New System.Drawing.Point(0, 77)
            Me.Tree.Name = "Tree"
            Me.Tree.Size = New System.Drawing.Size(472, 215)
            Me.Tree.TabIndex = 9
            '
            'UltraLabel2
            '
            Me.UltraLabel2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
            Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.UltraLabel2.Location = New System.Drawing.Point(0, 320)
            Me.UltraLabel2.Name = "UltraLabel2"
            Me.UltraLabel2.Size = New System.Drawing.Size(472, 18)
            Me.UltraLabel2.TabIndex = 11
            Me.UltraLabel2.Tag = "<LS:1933#>"
            Me.UltraLabel2.Text = "Informace o vybraném oprávnění :"
            '
            'Panel1
            '
            Me.Panel1.BackColor = System.Drawing.Color.White
            Me.Panel1.Controls.Add(Me.LblPopis)
            Me.Panel1.Controls.Add(Me.Label2)
            Me.Panel1.Controls.Add(Me.LblLevel)
            Me.Panel1.Controls.Add(Me.Label8)
            Me.Panel1.Controls.Add(Me.LblKod)
            Me.Panel1.Controls.Add(Me.Label6)
            Me.Panel1.Controls.Add(Me.LblNazev)
            Me.Panel1.Controls.Add(Me.Label3)
            Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.Panel1.Location = New System.Drawing.Point(0, 338)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(472, 94)
            Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
            Me.Panel1.TabIndex = 12
            '
            'LblPopis
            '
            Me.LblPopis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance21.BackColor = System.Drawing.Color.Transparent
            Me.LblPopis.Appearance = Appearance21
            Me.LblPopis.BackColorInternal = System.Drawing.Color.White
            Me.LblPopis.ForeColor = System.Drawing.Color.DimGray
            Me.LblPopis.Location = New System.Drawing.Point(104, 44)
            Me.LblPopis.Name = "LblPopis"
            Me.LblPopis.Size = New System.Drawing.Size(364, 47)
            Me.LblPopis.TabIndex = 17
            Me.LblPopis.Text = "---"
            '
            'Label2
            '
            Appearance7.BackColor = System.Drawing.Color.Transparent
            Appearance7.TextHAlignAsString = "Right"
            Me.Label2.Appearance = Appearance7
            Me.Label2.BackColorInternal = System.Drawing.Color.White
            Me.Label2.Location = New System.Drawing.Point(4, 44)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(98, 18)
            Me.Label2.TabIndex = 16
            Me.Label2.Tag = "<LS:1936#>"
            Me.Label2.Text = "Popis oprávnění :"
            '
            'LblLevel
            '
            Me.LblLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance5.BackColor = System.Drawing.Color.Transparent
            Appearance5.TextHAlignAsString = "Left"
            Me.LblLevel.Appearance = Appearance5
            Me.LblLevel.BackColorInternal = System.Drawing.Color.White
            Me.LblLevel.ForeColor = System.Drawing.Color.DimGray
            Me.LblLevel.Location = New System.Drawing.Point(414, 24)
            Me.LblLevel.Name = "LblLevel"
            Me.LblLevel.Size = New System.Drawing.Size(54, 18)
            Me.LblLevel.TabIndex = 15
            Me.LblLevel.Text = "---"
            '
            'Label8
            '
            Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance8.BackColor = System.Drawing.Color.Transparent
            Appearance8.TextHAlignAsString = "Right"
            Me.Label8.Appearance = Appearance8
            Me.Label8.BackColorInternal = System.Drawing.Color.White
            Me.Label8.Location = New System.Drawing.Point(316, 24)
            Me.Label8.Name = "Label8"
            Me.Label8.Size = New System.Drawing.Size(96, 18)
            Me.Label8.TabIndex = 14
            Me.Label8.Tag = "<LS:1937#>"
            Me.Label8.Text = "Úroveň :"
            '
            'LblKod
            '
            Me.LblKod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance12.BackColor = System.Drawing.Color.Transparent
            Appearance12.TextHAlignAsString = "Left"
            Me.LblKod.Appearance = Appearance12
            Me.LblKod.BackColorInternal = System.Drawing.Color.White
            Me.LblKod.ForeColor = System.Drawing.Color.DimGray
            Me.LblKod.Location = New System.Drawing.Point(104, 24)
            Me.LblKod.Name = "LblKod"
            Me.LblKod.Size = New System.Drawing.Size(210, 18)
            Me.LblKod.TabIndex = 13
            Me.LblKod.Text = "---"
            '
            'Label6
            '
            Appearance11.BackColor = System.Drawing.Color.Transparent
            Appearance11.TextHAlignAsString = "Right"
            Me.Label6.Appearance = Appearance11
            Me.Label6.BackColorInternal = System.Drawing.Color.White
            Me.Label6.Location = New System.Drawing.Point(4, 24)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(98, 18)
            Me.Label6.TabIndex = 12
            Me.Label6.Tag = "<LS:1935#>"
            Me.Label6.Text = "Kód oprávnění :"
            '
            'LblNazev
            '
            Me.LblNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance13.BackColor = System.Drawing.Color.Transparent
            Appearance13.TextHAlignAsString = "Left"
            Me.LblNazev.Appearance = Appearance13
            Me.LblNazev.BackColorInternal = System.Drawing.Color.White
            Me.LblNazev.ForeColor = System.Drawing.Color.DimGray
            Me.LblNazev.Location = New System.Drawing.Point(104, 4)
            Me.LblNazev.Name = "LblNazev"
            Me.LblNazev.Size = New System.Drawing.Size(364, 18)
            Me.LblNazev.TabIndex = 11
            Me.LblNazev.Text = "---"
            '
            'Label3
            '
            Appearance6.BackColor = System.Drawing.Color.Transparent
            Appearance6.TextHAlignAsString = "Right"
            Me.Label3.Appearance = Appearance6
            Me.Label3.BackColorInternal = System.Drawing.Color.White
            Me.Label3.Location = New System.Drawing.Point(4, 4)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(98, 18)
            Me.Label3.TabIndex = 10
            Me.Label3.Tag = "<LS:1934#>"
            Me.Label3.Text = "Název oprávnění :"
            '
            'pnPrava
            '
            Me.pnPrava.Controls.Add(Me.ChkOmezenaPlatnost)
            Me.pnPrava.Controls.Add(Me.DTPlatneDo)
            Me.pnPrava.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.pnPrava.Location = New System.Drawing.Point(0, 292)
            Me.pnPrava.Name = "pnPrava"
            Me.pnPrava.Size = New System.Drawing.Size(472, 28)
            Me.InboxControlStyler1.SetStyleSettings(Me.pnPrava, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
            Me.pnPrava.TabIndex = 16
            Me.pnPrava.Visible = False
            '
            'ChkOmezenaPlatnost
            '
            Me.ChkOmezenaPlatnost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Appearance9.TextHAlignAsString = "Right"
            Me.ChkOmezenaPlatnost.Appearance = Appearance9
            Me.ChkOmezenaPlatnost.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.ChkOmezenaPlatnost.Location = New System.Drawing.Point(135, 3)
            Me.ChkOmezenaPlatnost.Name = "ChkOmezenaPlatnost"
            Me.ChkOmezenaPlatnost.Size = New System.Drawing.Size(243, 20)
            Me.ChkOmezenaPlatnost.TabIndex = 1
            Me.ChkOmezenaPlatnost.Tag = "<LS:1932#>"
            Me.ChkOmezenaPlatnost.Text = "Omezená platnost vybraného oprávnění"
            '
            'DTPlatneDo
            '
            Me.DTPlatneDo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DTPlatneDo.Location = New System.Drawing.Point(384, 3)
            Me.DTPlatneDo.Name = "DTPlatneDo"
            Me.DTPlatneDo.Nullable = False
            Me.DTPlatneDo.Size = New System.Drawing.Size(84, 21)
            Me.DTPlatneDo.TabIndex = 0
            '
            '_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left
            '
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 77)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.Name = "_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left"
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 355)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
            '
            'UltraToolbarsManager1
            '
            Me.UltraToolbarsManager1.DesignerFlags = 1
            Me.UltraToolbarsManager1.DockWithinContainer = Me
            Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
            Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
            Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
            UltraToolbar1.DockedColumn = 0
            UltraToolbar1.DockedRow = 0
            UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, LabelTool1, TextBoxTool1, ButtonTool3})
            UltraToolbar1.Text = "Tool"
            Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
            Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
            Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
            Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
            ButtonTool8.SharedPropsInternal.Caption = "Vybrat vše"
            ButtonTool8.SharedPropsInternal.Tag = "<LS:1938#>"
            ButtonTool9.SharedPropsInternal.Caption = "Zrušit vše"
            ButtonTool9.SharedPropsInternal.Tag = "<LS:1939#>"
            Appearance1.Image = Global.Core.My.Resources.Resources.collapse_16
            ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
            ButtonTool4.SharedPropsInternal.Caption = "Sbalit"
            ButtonTool4.SharedPropsInternal.Tag = "<LS:1940#>"
            Appearance2.Image = Global.Core.My.Resources.Resources.expand_16
            ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
            ButtonTool5.SharedPropsInternal.Caption = "Rozbalit"
            ButtonTool5.SharedPropsInternal.Tag = "<LS:1941#>"
            Appearance3.BorderColor = System.Drawing.Color.Black
            Appearance3.BorderColor2 = System.Drawing.Color.Black
            TextBoxTool2.EditAppearance = Appearance3
            Appearance4.Image = Global.Core.My.Resources.Resources.Search1
            ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
            ButtonTool6.SharedPropsInternal.Caption = "Hledat"
            LabelTool2.SharedPropsInternal.Caption = "Číslo oprávnění :"
            LabelTool2.SharedPropsInternal.Spring = True
            Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool4, ButtonTool5, TextBoxTool2, ButtonTool6, LabelTool2})
            '
            '_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right
            '
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(472, 77)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.Name = "_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right"
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 355)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
            '
            '_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top
            '
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.Name = "_Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top"
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(472, 77)
            Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
            '
            'sctlEditorOpravneni
            '
            Me.Controls.Add(Me.Tree)
            Me.Controls.Add(Me.pnPrava)
            Me.Controls.Add(Me.UltraLabel2)
            Me.Controls.Add(Me.ImgInfo)
            Me.Controls.Add(Me.ImgKlice)
            Me.Controls.Add(Me.Panel1)
            Me.Controls.Add(Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Left)
            Me.Controls.Add(Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Right)
            Me.Controls.Add(Me._Synaptic_Opravneni_Editor_Toolbars_Dock_Area_Top)
            Me.Name = "sctlEditorOpravneni"
            Me.Size = New System.Drawing.Size(472, 432)
            Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
            CType(Me.ImgKlice, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ImgInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Tree, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Panel1.ResumeLayout(False)
            Me.pnPrava.ResumeLayout(False)
            Me.pnPrava.PerformLayout()
            CType(Me.ChkOmezenaPlatnost, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.DTPlatneDo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
