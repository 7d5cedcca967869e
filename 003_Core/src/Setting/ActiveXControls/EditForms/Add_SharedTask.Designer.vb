Namespace Setting.ActiveXControls.EditForms
Partial Class Add_SharedTask
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraSchedulePrintDocument2 As Infragistics.Win.UltraWinSchedule.UltraSchedulePrintDocument
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CboDnyVTydnu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Opt_Denne As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Tydne As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Mesicne As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Rocne As System.Windows.Forms.RadioButton
    Friend WithEvents nm_Den_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Den_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Tyden_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Tyden_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Mesic_Den As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Mesic_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Mesic_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Rok_Mesic As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Rok_Den As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Rok_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Rok_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboUkol As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents AddUkol_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _AddUkol_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddUkol_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddUkol_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddUkol_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TxtParametry As Infragistics.Win.UltraWinEditors.UltraTextEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_SharedTask))
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label17 = New Infragistics.Win.Misc.UltraLabel
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel
        Me.Label15 = New Infragistics.Win.Misc.UltraLabel
        Me.Label16 = New Infragistics.Win.Misc.UltraLabel
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Rok_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Rok_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Rok_Den = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Rok_Mesic = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Mesic_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Mesic_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Mesic_Den = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Tyden_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Tyden_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.CboDnyVTydnu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nm_Den_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_Den_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Opt_Rocne = New System.Windows.Forms.RadioButton
        Me.Opt_Mesicne = New System.Windows.Forms.RadioButton
        Me.Opt_Tydne = New System.Windows.Forms.RadioButton
        Me.Opt_Denne = New System.Windows.Forms.RadioButton
        Me.UltraSchedulePrintDocument2 = New Infragistics.Win.UltraWinSchedule.UltraSchedulePrintDocument(Me.components)
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.CboUkol = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.TxtParametry = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label18 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.AddUkol_Fill_Panel = New System.Windows.Forms.Panel
        Me._AddUkol_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddUkol_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddUkol_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddUkol_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.nm_Rok_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Rok_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Rok_Den, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Rok_Mesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Mesic_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Mesic_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Mesic_Den, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Tyden_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Tyden_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDnyVTydnu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Den_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Den_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.CboUkol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtParametry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddUkol_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label17)
        Me.UltraTabPageControl1.Controls.Add(Me.Label13)
        Me.UltraTabPageControl1.Controls.Add(Me.Label14)
        Me.UltraTabPageControl1.Controls.Add(Me.Label15)
        Me.UltraTabPageControl1.Controls.Add(Me.Label16)
        Me.UltraTabPageControl1.Controls.Add(Me.Label12)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Rok_M)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Rok_H)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Rok_Den)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Rok_Mesic)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Mesic_M)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Mesic_H)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Mesic_Den)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Tyden_M)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Tyden_H)
        Me.UltraTabPageControl1.Controls.Add(Me.CboDnyVTydnu)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Den_M)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Den_H)
        Me.UltraTabPageControl1.Controls.Add(Me.Opt_Rocne)
        Me.UltraTabPageControl1.Controls.Add(Me.Opt_Mesicne)
        Me.UltraTabPageControl1.Controls.Add(Me.Opt_Tydne)
        Me.UltraTabPageControl1.Controls.Add(Me.Opt_Denne)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(542, 95)
        '
        'Label17
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label17.Appearance = Appearance7
        Me.Label17.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(144, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(220, 18)
        Me.Label17.TabIndex = 340
        Me.Label17.Tag = "<LS:1594#>"
        Me.Label17.Text = "Každý den"
        '
        'Label13
        '
        Appearance4.TextHAlignAsString = "Left"
        Me.Label13.Appearance = Appearance4
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(492, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 18)
        Me.Label13.TabIndex = 339
        Me.Label13.Tag = "<LS:1599#>"
        Me.Label13.Text = "hodin."
        '
        'Label14
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.Label14.Appearance = Appearance5
        Me.Label14.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(492, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 18)
        Me.Label14.TabIndex = 338
        Me.Label14.Tag = "<LS:1599#>"
        Me.Label14.Text = "hodin."
        '
        'Label15
        '
        Appearance6.TextHAlignAsString = "Left"
        Me.Label15.Appearance = Appearance6
        Me.Label15.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(492, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 18)
        Me.Label15.TabIndex = 337
        Me.Label15.Tag = "<LS:1599#>"
        Me.Label15.Text = "hodin."
        '
        'Label16
        '
        Appearance14.TextHAlignAsString = "Left"
        Me.Label16.Appearance = Appearance14
        Me.Label16.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(492, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 18)
        Me.Label16.TabIndex = 336
        Me.Label16.Tag = "<LS:1599#>"
        Me.Label16.Text = "hodin."
        '
        'Label12
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.Label12.Appearance = Appearance15
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(368, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 18)
        Me.Label12.TabIndex = 335
        Me.Label12.Tag = "<LS:1598#>"
        Me.Label12.Text = "ve"
        '
        'Label11
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.Label11.Appearance = Appearance16
        Me.Label11.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(368, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 18)
        Me.Label11.TabIndex = 334
        Me.Label11.Tag = "<LS:1598#>"
        Me.Label11.Text = "ve"
        '
        'Label10
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance10
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(368, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 18)
        Me.Label10.TabIndex = 333
        Me.Label10.Tag = "<LS:1598#>"
        Me.Label10.Text = "ve"
        '
        'Label9
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance11
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(368, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 18)
        Me.Label9.TabIndex = 332
        Me.Label9.Tag = "<LS:1598#>"
        Me.Label9.Text = "ve"
        '
        'Label8
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance12
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(144, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 18)
        Me.Label8.TabIndex = 331
        Me.Label8.Tag = "<LS:1595#>"
        Me.Label8.Text = "Každý "
        '
        'Label7
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance13
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(144, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 18)
        Me.Label7.TabIndex = 330
        Me.Label7.Tag = "<LS:1597#>"
        Me.Label7.Text = "Každého "
        '
        'Label6
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance3
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(144, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 329
        Me.Label6.Tag = "<LS:1595#>"
        Me.Label6.Text = "Každý "
        '
        'Label5
        '
        Appearance9.TextHAlignAsString = "Center"
        Me.Label5.Appearance = Appearance9
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(436, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(6, 18)
        Me.Label5.TabIndex = 328
        Me.Label5.Text = ":"
        '
        'nm_Rok_M
        '
        Me.nm_Rok_M.FormatString = "#00"
        Me.nm_Rok_M.Location = New System.Drawing.Point(444, 70)
        Me.nm_Rok_M.MaskInput = "nn"
        Me.nm_Rok_M.MaxValue = 59
        Me.nm_Rok_M.MinValue = 0
        Me.nm_Rok_M.Name = "nm_Rok_M"
        Me.nm_Rok_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_Rok_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Rok_M.TabIndex = 327
        '
        'nm_Rok_H
        '
        Me.nm_Rok_H.FormatString = "#00"
        Me.nm_Rok_H.Location = New System.Drawing.Point(388, 70)
        Me.nm_Rok_H.MaskInput = "nn"
        Me.nm_Rok_H.MaxValue = 23
        Me.nm_Rok_H.MinValue = 0
        Me.nm_Rok_H.Name = "nm_Rok_H"
        Me.nm_Rok_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_Rok_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Rok_H.TabIndex = 326
        '
        'nm_Rok_Den
        '
        Me.nm_Rok_Den.FormatString = "#00"
        Me.nm_Rok_Den.Location = New System.Drawing.Point(274, 70)
        Me.nm_Rok_Den.MaskInput = "nn"
        Me.nm_Rok_Den.MaxValue = 28
        Me.nm_Rok_Den.MinValue = 1
        Me.nm_Rok_Den.Name = "nm_Rok_Den"
        Me.nm_Rok_Den.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_Den.Size = New System.Drawing.Size(48, 21)
        Me.nm_Rok_Den.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Rok_Den.TabIndex = 325
        '
        'nm_Rok_Mesic
        '
        Me.nm_Rok_Mesic.FormatString = "#00"
        Me.nm_Rok_Mesic.Location = New System.Drawing.Point(224, 70)
        Me.nm_Rok_Mesic.MaskInput = "nn"
        Me.nm_Rok_Mesic.MaxValue = 12
        Me.nm_Rok_Mesic.MinValue = 1
        Me.nm_Rok_Mesic.Name = "nm_Rok_Mesic"
        Me.nm_Rok_Mesic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_Mesic.Size = New System.Drawing.Size(48, 21)
        Me.nm_Rok_Mesic.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Rok_Mesic.TabIndex = 324
        '
        'Label4
        '
        Appearance2.TextHAlignAsString = "Center"
        Me.Label4.Appearance = Appearance2
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(436, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 18)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = ":"
        '
        'Label3
        '
        Appearance18.TextHAlignAsString = "Center"
        Me.Label3.Appearance = Appearance18
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(436, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 18)
        Me.Label3.TabIndex = 322
        Me.Label3.Text = ":"
        '
        'Label2
        '
        Appearance19.TextHAlignAsString = "Center"
        Me.Label2.Appearance = Appearance19
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(436, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(6, 18)
        Me.Label2.TabIndex = 321
        Me.Label2.Text = ":"
        '
        'Label1
        '
        Appearance8.TextHAlignAsString = "Left"
        Me.Label1.Appearance = Appearance8
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(276, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 18)
        Me.Label1.TabIndex = 320
        Me.Label1.Tag = "<LS:1596#>"
        Me.Label1.Text = "den v měsíci"
        '
        'nm_Mesic_M
        '
        Me.nm_Mesic_M.FormatString = "#00"
        Me.nm_Mesic_M.Location = New System.Drawing.Point(444, 48)
        Me.nm_Mesic_M.MaskInput = "nn"
        Me.nm_Mesic_M.MaxValue = 59
        Me.nm_Mesic_M.MinValue = 0
        Me.nm_Mesic_M.Name = "nm_Mesic_M"
        Me.nm_Mesic_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Mesic_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_Mesic_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Mesic_M.TabIndex = 319
        '
        'nm_Mesic_H
        '
        Me.nm_Mesic_H.FormatString = "#00"
        Me.nm_Mesic_H.Location = New System.Drawing.Point(388, 48)
        Me.nm_Mesic_H.MaskInput = "nn"
        Me.nm_Mesic_H.MaxValue = 23
        Me.nm_Mesic_H.MinValue = 0
        Me.nm_Mesic_H.Name = "nm_Mesic_H"
        Me.nm_Mesic_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Mesic_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_Mesic_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Mesic_H.TabIndex = 318
        '
        'nm_Mesic_Den
        '
        Me.nm_Mesic_Den.FormatString = "#00"
        Me.nm_Mesic_Den.Location = New System.Drawing.Point(224, 48)
        Me.nm_Mesic_Den.MaskInput = "nn"
        Me.nm_Mesic_Den.MaxValue = 28
        Me.nm_Mesic_Den.MinValue = 1
        Me.nm_Mesic_Den.Name = "nm_Mesic_Den"
        Me.nm_Mesic_Den.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Mesic_Den.Size = New System.Drawing.Size(48, 21)
        Me.nm_Mesic_Den.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Mesic_Den.TabIndex = 317
        '
        'nm_Tyden_M
        '
        Me.nm_Tyden_M.FormatString = "#00"
        Me.nm_Tyden_M.Location = New System.Drawing.Point(444, 26)
        Me.nm_Tyden_M.MaskInput = "nn"
        Me.nm_Tyden_M.MaxValue = 59
        Me.nm_Tyden_M.MinValue = 0
        Me.nm_Tyden_M.Name = "nm_Tyden_M"
        Me.nm_Tyden_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Tyden_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_Tyden_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Tyden_M.TabIndex = 316
        '
        'nm_Tyden_H
        '
        Me.nm_Tyden_H.FormatString = "#00"
        Me.nm_Tyden_H.Location = New System.Drawing.Point(388, 26)
        Me.nm_Tyden_H.MaskInput = "nn"
        Me.nm_Tyden_H.MaxValue = 23
        Me.nm_Tyden_H.MinValue = 0
        Me.nm_Tyden_H.Name = "nm_Tyden_H"
        Me.nm_Tyden_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Tyden_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_Tyden_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Tyden_H.TabIndex = 315
        '
        'CboDnyVTydnu
        '
        Me.CboDnyVTydnu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboDnyVTydnu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboDnyVTydnu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboDnyVTydnu.Location = New System.Drawing.Point(224, 26)
        Me.CboDnyVTydnu.Name = "CboDnyVTydnu"
        Me.CboDnyVTydnu.Size = New System.Drawing.Size(140, 19)
        Me.CboDnyVTydnu.TabIndex = 314
        '
        'nm_Den_M
        '
        Me.nm_Den_M.FormatString = "#00"
        Me.nm_Den_M.Location = New System.Drawing.Point(444, 4)
        Me.nm_Den_M.MaskInput = "nn"
        Me.nm_Den_M.MaxValue = 59
        Me.nm_Den_M.MinValue = 0
        Me.nm_Den_M.Name = "nm_Den_M"
        Me.nm_Den_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Den_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_Den_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Den_M.TabIndex = 312
        '
        'nm_Den_H
        '
        Me.nm_Den_H.FormatString = "#00"
        Me.nm_Den_H.Location = New System.Drawing.Point(388, 4)
        Me.nm_Den_H.MaskInput = "nn"
        Me.nm_Den_H.MaxValue = 23
        Me.nm_Den_H.MinValue = 0
        Me.nm_Den_H.Name = "nm_Den_H"
        Me.nm_Den_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Den_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_Den_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Den_H.TabIndex = 311
        '
        'Opt_Rocne
        '
        Me.Opt_Rocne.BackColor = System.Drawing.Color.Transparent
        Me.Opt_Rocne.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Rocne.Location = New System.Drawing.Point(6, 72)
        Me.Opt_Rocne.Name = "Opt_Rocne"
        Me.Opt_Rocne.Size = New System.Drawing.Size(134, 18)
        Me.Opt_Rocne.TabIndex = 308
        Me.Opt_Rocne.Tag = "<LS:1593#>"
        Me.Opt_Rocne.Text = "Ročně :"
        Me.Opt_Rocne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Rocne.UseVisualStyleBackColor = False
        '
        'Opt_Mesicne
        '
        Me.Opt_Mesicne.BackColor = System.Drawing.Color.Transparent
        Me.Opt_Mesicne.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Mesicne.Location = New System.Drawing.Point(6, 50)
        Me.Opt_Mesicne.Name = "Opt_Mesicne"
        Me.Opt_Mesicne.Size = New System.Drawing.Size(134, 18)
        Me.Opt_Mesicne.TabIndex = 307
        Me.Opt_Mesicne.Tag = "<LS:1592#>"
        Me.Opt_Mesicne.Text = "Měsíčně :"
        Me.Opt_Mesicne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Mesicne.UseVisualStyleBackColor = False
        '
        'Opt_Tydne
        '
        Me.Opt_Tydne.BackColor = System.Drawing.Color.Transparent
        Me.Opt_Tydne.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Tydne.Location = New System.Drawing.Point(6, 28)
        Me.Opt_Tydne.Name = "Opt_Tydne"
        Me.Opt_Tydne.Size = New System.Drawing.Size(134, 18)
        Me.Opt_Tydne.TabIndex = 306
        Me.Opt_Tydne.Tag = "<LS:1591#>"
        Me.Opt_Tydne.Text = "Týdně :"
        Me.Opt_Tydne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Tydne.UseVisualStyleBackColor = False
        '
        'Opt_Denne
        '
        Me.Opt_Denne.BackColor = System.Drawing.Color.Transparent
        Me.Opt_Denne.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Denne.Location = New System.Drawing.Point(6, 6)
        Me.Opt_Denne.Name = "Opt_Denne"
        Me.Opt_Denne.Size = New System.Drawing.Size(134, 18)
        Me.Opt_Denne.TabIndex = 305
        Me.Opt_Denne.Tag = "<LS:1590#>"
        Me.Opt_Denne.Text = "Denně :"
        Me.Opt_Denne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_Denne.UseVisualStyleBackColor = False
        '
        'UltraSchedulePrintDocument2
        '
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(6, 72)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(544, 116)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Button
        Me.UltraTabControl1.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:1589#>"
        UltraTab1.Text = "Plánování úlohy"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(542, 95)
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.Location = New System.Drawing.Point(364, 266)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 185
        Me.BtnOK.Tag = "<LS:1602#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(460, 266)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 184
        Me.BtnStorno.Tag = "<LS:1603#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'CboUkol
        '
        Me.CboUkol.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboUkol.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboUkol.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboUkol.Location = New System.Drawing.Point(12, 24)
        Me.CboUkol.Name = "CboUkol"
        Me.CboUkol.Size = New System.Drawing.Size(537, 19)
        Me.CboUkol.TabIndex = 315
        '
        'ChkActive
        '
        Me.ChkActive.Location = New System.Drawing.Point(14, 204)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(150, 16)
        Me.ChkActive.TabIndex = 316
        Me.ChkActive.Tag = "<LS:1600#>"
        Me.ChkActive.Text = "Aktivní úkol"
        '
        'TxtParametry
        '
        Me.TxtParametry.Location = New System.Drawing.Point(86, 230)
        Me.TxtParametry.Name = "TxtParametry"
        Me.TxtParametry.Size = New System.Drawing.Size(463, 21)
        Me.TxtParametry.TabIndex = 317
        '
        'Label18
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label18.Appearance = Appearance17
        Me.Label18.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(12, 232)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 18)
        Me.Label18.TabIndex = 332
        Me.Label18.Tag = "<LS:1601#>"
        Me.Label18.Text = "Parametry :"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.UltraToolbar
        '
        'AddUkol_Fill_Panel
        '
        Me.AddUkol_Fill_Panel.Controls.Add(Me.Label18)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.TxtParametry)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.ChkActive)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.CboUkol)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.AddUkol_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.AddUkol_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddUkol_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddUkol_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.AddUkol_Fill_Panel.Name = "AddUkol_Fill_Panel"
        Me.AddUkol_Fill_Panel.Size = New System.Drawing.Size(561, 300)
        Me.AddUkol_Fill_Panel.TabIndex = 0
        '
        '_AddUkol_Toolbars_Dock_Area_Left
        '
        Me._AddUkol_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddUkol_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddUkol_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AddUkol_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddUkol_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._AddUkol_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._AddUkol_Toolbars_Dock_Area_Left.Name = "_AddUkol_Toolbars_Dock_Area_Left"
        Me._AddUkol_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 300)
        Me._AddUkol_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddUkol_Toolbars_Dock_Area_Right
        '
        Me._AddUkol_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddUkol_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddUkol_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AddUkol_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddUkol_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._AddUkol_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(565, 24)
        Me._AddUkol_Toolbars_Dock_Area_Right.Name = "_AddUkol_Toolbars_Dock_Area_Right"
        Me._AddUkol_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 300)
        Me._AddUkol_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddUkol_Toolbars_Dock_Area_Top
        '
        Me._AddUkol_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddUkol_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddUkol_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AddUkol_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddUkol_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AddUkol_Toolbars_Dock_Area_Top.Name = "_AddUkol_Toolbars_Dock_Area_Top"
        Me._AddUkol_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(569, 24)
        Me._AddUkol_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddUkol_Toolbars_Dock_Area_Bottom
        '
        Me._AddUkol_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddUkol_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddUkol_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AddUkol_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddUkol_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._AddUkol_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 324)
        Me._AddUkol_Toolbars_Dock_Area_Bottom.Name = "_AddUkol_Toolbars_Dock_Area_Bottom"
        Me._AddUkol_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(569, 4)
        Me._AddUkol_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_SharedTask
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(569, 328)
        Me.Controls.Add(Me.AddUkol_Fill_Panel)
        Me.Controls.Add(Me._AddUkol_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AddUkol_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AddUkol_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AddUkol_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_SharedTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Naplánovaná úloha"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.nm_Rok_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Rok_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Rok_Den, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Rok_Mesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Mesic_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Mesic_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Mesic_Den, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Tyden_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Tyden_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDnyVTydnu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Den_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Den_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.CboUkol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtParametry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddUkol_Fill_Panel.ResumeLayout(False)
        Me.AddUkol_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
