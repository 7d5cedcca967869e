<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRTFEditor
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

    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents spellChecker As Infragistics.Win.UltraWinSpellChecker.UltraSpellChecker
    Friend WithEvents RTFUltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmRTFDocument_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRTFDocument_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRTFDocument_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRTFDocument_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ValueList12 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.spellChecker = New Infragistics.Win.UltraWinSpellChecker.UltraSpellChecker(Me.components)
        Me.RTFUltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmRTFDocument_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRTFDocument_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRTFDocument_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Dim OptionSet3 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("Align")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cut")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyRTF")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PasteRTF")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Spelling")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Formatting")
        Dim FontListTool11 As Infragistics.Win.UltraWinToolbars.FontListTool = New Infragistics.Win.UltraWinToolbars.FontListTool("Font")
        Dim ComboBoxTool12 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Font Size")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Bold", "")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Italic", "")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Underline", "")
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Left", "Align")
        Dim StateButtonTool18 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Center", "Align")
        Dim StateButtonTool19 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Right", "Align")
        Dim PopupColorPickerTool20 As Infragistics.Win.UltraWinToolbars.PopupColorPickerTool = New Infragistics.Win.UltraWinToolbars.PopupColorPickerTool("Color")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cut")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyRTF")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PasteRTF")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Spelling")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Format")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cut")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyRTF")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PasteRTF")
        Dim FontListTool12 As Infragistics.Win.UltraWinToolbars.FontListTool = New Infragistics.Win.UltraWinToolbars.FontListTool("Font")
        Dim ComboBoxTool11 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Font Size")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Bold", "")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Italic", "")
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Underline", "")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Left", "Align")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Right", "Align")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Center", "Align")
        Dim PopupColorPickerTool4 As Infragistics.Win.UltraWinToolbars.PopupColorPickerTool = New Infragistics.Win.UltraWinToolbars.PopupColorPickerTool("Color")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Window")
        Dim MdiWindowListTool3 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool1")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cut")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyRTF")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PasteRTF")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim FontListTool14 As Infragistics.Win.UltraWinToolbars.FontListTool = New Infragistics.Win.UltraWinToolbars.FontListTool("Font")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Bold", "")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Italic", "")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Underline", "")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Left", "Align")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Right", "Align")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Align Center", "Align")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupColorPickerTool6 As Infragistics.Win.UltraWinToolbars.PopupColorPickerTool = New Infragistics.Win.UltraWinToolbars.PopupColorPickerTool("Color")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Find")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Undo")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim MdiWindowListTool2 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool1")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Font Size")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Spelling")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SpellCheckingContextMenu")
        Dim ListTool1 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("Suggestions")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddToDictionary")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("IgnoreAll")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cut")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyRTF")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PasteRTF")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddToDictionary")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("IgnoreAll")
        Dim ListTool2 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("Suggestions")
        CType(Me.spellChecker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RTFUltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AcceptsTab = True
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTFUltraToolbarsManager.SetContextMenuUltra(Me.RichTextBox1, "Format")
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 34)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(689, 414)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "rtf"
        Me.SaveFileDialog1.FileName = "doc1"
        Me.SaveFileDialog1.Filter = "Richtext files (*.rtf)|*.rtf|All Files (*.*)|*.*"
        '
        'FontDialog1
        '
        '
        'spellChecker
        '
        Me.spellChecker.ContainingControl = Me
        Me.spellChecker.Mode = Infragistics.Win.UltraWinSpellChecker.SpellCheckingMode.AsYouType
        Me.spellChecker.UserDictionary = "UserDictionary.txt"
        '
        'RTFUltraToolbarsManager
        '
        Me.RTFUltraToolbarsManager.DesignerFlags = 1
        Me.RTFUltraToolbarsManager.DockWithinContainer = Me
        Me.RTFUltraToolbarsManager.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.RTFUltraToolbarsManager.ImageSizeSmall = New System.Drawing.Size(23, 22)
        Me.RTFUltraToolbarsManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RTFUltraToolbarsManager.OptionSets.Add(OptionSet3)
        Me.RTFUltraToolbarsManager.ShowFullMenusDelay = 500
        Me.RTFUltraToolbarsManager.ShowQuickCustomizeButton = False
        Me.RTFUltraToolbarsManager.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        ButtonTool33.InstanceProps.IsFirstInGroup = True
        ButtonTool36.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36})
        UltraToolbar2.Text = "Standard"
        UltraToolbar2.Visible = False
        UltraToolbar3.DockedColumn = 0
        UltraToolbar3.DockedRow = 0
        UltraToolbar3.FloatingSize = New System.Drawing.Size(406, 28)
        FontListTool11.InstanceProps.IsFirstInGroup = True
        ComboBoxTool12.InstanceProps.Width = 115
        StateButtonTool17.InstanceProps.IsFirstInGroup = True
        PopupColorPickerTool20.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        UltraToolbar3.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {FontListTool11, ComboBoxTool12, StateButtonTool14, StateButtonTool15, StateButtonTool16, StateButtonTool17, StateButtonTool18, StateButtonTool19, PopupColorPickerTool20, ButtonTool3, ButtonTool6, ButtonTool8, ButtonTool10})
        UltraToolbar3.Text = "Formatting"
        Me.RTFUltraToolbarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2, UltraToolbar3})
        Me.RTFUltraToolbarsManager.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.RTFUltraToolbarsManager.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.RTFUltraToolbarsManager.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Edge
        PopupMenuTool11.SharedPropsInternal.Caption = "F&ormat"
        FontListTool12.InstanceProps.IsFirstInGroup = True
        StateButtonTool11.InstanceProps.IsFirstInGroup = True
        StateButtonTool7.InstanceProps.IsFirstInGroup = True
        PopupColorPickerTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool32, ButtonTool37, ButtonTool38, FontListTool12, ComboBoxTool11, StateButtonTool11, StateButtonTool12, StateButtonTool13, StateButtonTool7, StateButtonTool8, StateButtonTool9, PopupColorPickerTool4})
        PopupMenuTool3.SharedPropsInternal.Caption = "&Window"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {MdiWindowListTool3})
        Appearance7.Image = My.Resources.Resources.cut
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool4.SharedPropsInternal.Caption = "Cu&t"
        ButtonTool4.SharedPropsInternal.MergeOrder = 20
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Appearance8.Image = My.Resources.Resources.Copy
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool7.SharedPropsInternal.Caption = "&Copy"
        ButtonTool7.SharedPropsInternal.MergeOrder = 20
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Appearance9.Image = My.Resources.Resources.paste
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool9.SharedPropsInternal.Caption = "&Paste"
        ButtonTool9.SharedPropsInternal.MergeOrder = 20
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Appearance14.TextHAlignAsString = "Left"
        FontListTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        FontListTool14.SharedPropsInternal.Caption = "Font"
        Appearance2.Image = My.Resources.Resources.bold
        StateButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        StateButtonTool1.SharedPropsInternal.Caption = "&Bold"
        StateButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Appearance3.Image = My.Resources.Resources.italic
        StateButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        StateButtonTool2.SharedPropsInternal.Caption = "&Italic"
        StateButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Appearance4.Image = My.Resources.Resources.underline
        StateButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        StateButtonTool3.SharedPropsInternal.Caption = "&Underline"
        StateButtonTool3.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        StateButtonTool4.OptionSetKey = "Align"
        Appearance5.Image = My.Resources.Resources.justifyleft
        StateButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        StateButtonTool4.SharedPropsInternal.Caption = "Align &Left"
        StateButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        StateButtonTool5.OptionSetKey = "Align"
        Appearance10.Image = My.Resources.Resources.justifyright
        StateButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        StateButtonTool5.SharedPropsInternal.Caption = "Align &Right"
        StateButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        StateButtonTool6.OptionSetKey = "Align"
        Appearance6.Image = My.Resources.Resources.justifycenter
        StateButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        StateButtonTool6.SharedPropsInternal.Caption = "Align &Center"
        StateButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        PopupColorPickerTool6.ReplaceableColor = System.Drawing.Color.Blue
        PopupColorPickerTool6.SelectedColor = System.Drawing.Color.Black
        PopupColorPickerTool6.SharedPropsInternal.Caption = "Color"
        ButtonTool12.SharedPropsInternal.Caption = "&Find"
        ButtonTool12.SharedPropsInternal.MergeOrder = 30
        Appearance13.Image = My.Resources.Resources.undo
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool13.SharedPropsInternal.Caption = "&Undo"
        ButtonTool13.SharedPropsInternal.Enabled = False
        ButtonTool13.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        MdiWindowListTool2.SharedPropsInternal.Caption = "MDIWindowListTool1"
        ComboBoxTool1.DropDownStyle = Infragistics.Win.DropDownStyle.[Default]
        ComboBoxTool1.SharedPropsInternal.Caption = "Font Size"
        ComboBoxTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ValueListItem22.DataValue = "ValueListItem0"
        ValueListItem22.DisplayText = "8"
        ValueListItem23.DataValue = "ValueListItem1"
        ValueListItem23.DisplayText = "10"
        ValueListItem24.DataValue = "ValueListItem2"
        ValueListItem24.DisplayText = "12"
        ValueListItem25.DataValue = "ValueListItem3"
        ValueListItem25.DisplayText = "14"
        ValueListItem26.DataValue = "ValueListItem4"
        ValueListItem26.DisplayText = "18"
        ValueListItem27.DataValue = "ValueListItem5"
        ValueListItem27.DisplayText = "24"
        ValueListItem28.DataValue = "ValueListItem6"
        ValueListItem28.DisplayText = "32"
        ValueList12.ValueListItems.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem22, ValueListItem23, ValueListItem24, ValueListItem25, ValueListItem26, ValueListItem27, ValueListItem28})
        ComboBoxTool1.ValueList = ValueList12
        Appearance12.Image = My.Resources.Resources.spellcheck1
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool5.SharedPropsInternal.Caption = "Spelling..."
        ButtonTool5.SharedPropsInternal.MergeOrder = 31
        PopupMenuTool4.SharedPropsInternal.Caption = "SpellCheckingContextMenu"
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool1, ButtonTool1, ButtonTool2, ButtonTool14, ButtonTool15, ButtonTool16})
        ButtonTool17.SharedPropsInternal.Caption = "Add to Dictionary"
        ButtonTool18.SharedPropsInternal.Caption = "Ignore All"
        ListTool2.DisplayCheckmark = False
        ListTool2.SharedPropsInternal.Caption = "Suggestions"
        Me.RTFUltraToolbarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool11, PopupMenuTool3, ButtonTool4, ButtonTool7, ButtonTool9, FontListTool14, StateButtonTool1, StateButtonTool2, StateButtonTool3, StateButtonTool4, StateButtonTool5, StateButtonTool6, PopupColorPickerTool6, ButtonTool12, ButtonTool13, MdiWindowListTool2, ComboBoxTool1, ButtonTool5, PopupMenuTool4, ButtonTool17, ButtonTool18, ListTool2})
        '
        '_frmRTFDocument_Toolbars_Dock_Area_Top
        '
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.Name = "_frmRTFDocument_Toolbars_Dock_Area_Top"
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(689, 34)
        Me._frmRTFDocument_Toolbars_Dock_Area_Top.ToolbarsManager = Me.RTFUltraToolbarsManager
        '
        '_frmRTFDocument_Toolbars_Dock_Area_Bottom
        '
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 448)
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.Name = "_frmRTFDocument_Toolbars_Dock_Area_Bottom"
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(689, 0)
        Me._frmRTFDocument_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.RTFUltraToolbarsManager
        '
        '_frmRTFDocument_Toolbars_Dock_Area_Left
        '
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 34)
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.Name = "_frmRTFDocument_Toolbars_Dock_Area_Left"
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 414)
        Me._frmRTFDocument_Toolbars_Dock_Area_Left.ToolbarsManager = Me.RTFUltraToolbarsManager
        '
        '_frmRTFDocument_Toolbars_Dock_Area_Right
        '
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(689, 34)
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.Name = "_frmRTFDocument_Toolbars_Dock_Area_Right"
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 414)
        Me._frmRTFDocument_Toolbars_Dock_Area_Right.ToolbarsManager = Me.RTFUltraToolbarsManager
        '
        'ctlRTFEditor
        '
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me._frmRTFDocument_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmRTFDocument_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmRTFDocument_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmRTFDocument_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlRTFEditor"
        Me.Size = New System.Drawing.Size(689, 448)
        CType(Me.spellChecker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RTFUltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
