<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddAkce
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddAkce))
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.AddAkce_Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblProtiAkceText = New Infragistics.Win.Misc.UltraLabel()
        Me.cboProtiAkce = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraOptionSet1 = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.txtLegenda = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Zaokrouhlit = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblna1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboZaokroujlit = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNelzeEditovat = New Infragistics.Win.Misc.UltraLabel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me._AddAkce_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AddAkce_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AddAkce_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AddAkce_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.AddAkce_Fill_Panel.SuspendLayout()
        CType(Me.cboProtiAkce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Zaokrouhlit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZaokroujlit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddAkce_Fill_Panel
        '
        Me.AddAkce_Fill_Panel.Controls.Add(Me.lblProtiAkceText)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.cboProtiAkce)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.UltraOptionSet1)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.txtLegenda)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.UltraLabel10)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.nm_Zaokrouhlit)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.lblna1)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.cboZaokroujlit)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.lblNelzeEditovat)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.btnCancel)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.btnOK)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.AddAkce_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.AddAkce_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddAkce_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddAkce_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.AddAkce_Fill_Panel.Name = "AddAkce_Fill_Panel"
        Me.AddAkce_Fill_Panel.Size = New System.Drawing.Size(538, 413)
        Me.AddAkce_Fill_Panel.TabIndex = 0
        '
        'lblProtiAkceText
        '
        Me.lblProtiAkceText.Location = New System.Drawing.Point(12, 232)
        Me.lblProtiAkceText.Name = "lblProtiAkceText"
        Me.lblProtiAkceText.Size = New System.Drawing.Size(265, 41)
        Me.lblProtiAkceText.TabIndex = 358
        Me.lblProtiAkceText.Tag = "<LS:1198#>"
        Me.lblProtiAkceText.Text = "Popis"
        '
        'cboProtiAkce
        '
        Me.cboProtiAkce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboProtiAkce.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboProtiAkce.Location = New System.Drawing.Point(283, 232)
        Me.cboProtiAkce.Name = "cboProtiAkce"
        Me.cboProtiAkce.Size = New System.Drawing.Size(228, 21)
        Me.cboProtiAkce.TabIndex = 357
        '
        'UltraOptionSet1
        '
        Appearance2.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraOptionSet1.Appearance = Appearance2
        Me.UltraOptionSet1.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Single]
        ValueListItem1.DataValue = CType(1, Decimal)
        ValueListItem1.DisplayText = "Začátek pracovní doby"
        ValueListItem1.Tag = "<LS:1187#>"
        ValueListItem2.DataValue = CType(2, Decimal)
        ValueListItem2.DisplayText = "Konec pracovní doby"
        ValueListItem2.Tag = "<LS:1188#>"
        ValueListItem3.DataValue = CType(3, Decimal)
        ValueListItem3.DisplayText = "Začátek přestávky"
        ValueListItem3.Tag = "<LS:1189#>"
        ValueListItem4.DataValue = CType(4, Decimal)
        ValueListItem4.DisplayText = "Konec přestávky"
        ValueListItem4.Tag = "<LS:1190#>"
        ValueListItem5.DataValue = CType(5, Decimal)
        ValueListItem5.DisplayText = "Opuštění pracoviště v pracovní době "
        ValueListItem5.Tag = "<LS:1191#>"
        ValueListItem6.DataValue = CType(6, Decimal)
        ValueListItem6.DisplayText = "Návrat na pracoviště v pracovní době"
        ValueListItem6.Tag = "<LS:1192#>"
        ValueListItem7.DataValue = CType(7, Decimal)
        ValueListItem7.DisplayText = "Příchod na pracoviště mimo pracovní dobu"
        ValueListItem7.Tag = "<LS:1193#>"
        ValueListItem8.DataValue = CType(8, Decimal)
        ValueListItem8.DisplayText = "Odchod z pracoviště mimo pracovní dobu"
        ValueListItem8.Tag = "<LS:1194#>"
        Me.UltraOptionSet1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8})
        Me.UltraOptionSet1.ItemSpacingHorizontal = 130
        Me.UltraOptionSet1.ItemSpacingVertical = 4
        Me.UltraOptionSet1.Location = New System.Drawing.Point(12, 111)
        Me.UltraOptionSet1.Name = "UltraOptionSet1"
        Me.UltraOptionSet1.Size = New System.Drawing.Size(499, 71)
        Me.UltraOptionSet1.TabIndex = 356
        '
        'txtLegenda
        '
        Me.txtLegenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLegenda.Location = New System.Drawing.Point(8, 279)
        Me.txtLegenda.Multiline = True
        Me.txtLegenda.Name = "txtLegenda"
        Me.txtLegenda.ReadOnly = True
        Me.txtLegenda.Size = New System.Drawing.Size(524, 92)
        Me.txtLegenda.TabIndex = 355
        Me.txtLegenda.Text = resources.GetString("txtLegenda.Text")
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel10.Location = New System.Drawing.Point(429, 203)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(103, 23)
        Me.UltraLabel10.TabIndex = 354
        Me.UltraLabel10.Tag = "<LS:1197#>"
        Me.UltraLabel10.Text = "interval ( minuty)"
        '
        'nm_Zaokrouhlit
        '
        Me.nm_Zaokrouhlit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nm_Zaokrouhlit.FormatString = "#00"
        Me.nm_Zaokrouhlit.Location = New System.Drawing.Point(380, 199)
        Me.nm_Zaokrouhlit.MaskInput = "nn"
        Me.nm_Zaokrouhlit.MaxValue = 59
        Me.nm_Zaokrouhlit.MinValue = 0
        Me.nm_Zaokrouhlit.Name = "nm_Zaokrouhlit"
        Me.nm_Zaokrouhlit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Zaokrouhlit.Size = New System.Drawing.Size(46, 21)
        Me.nm_Zaokrouhlit.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Zaokrouhlit.TabIndex = 353
        '
        'lblna1
        '
        Me.lblna1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblna1.Location = New System.Drawing.Point(351, 201)
        Me.lblna1.Name = "lblna1"
        Me.lblna1.Size = New System.Drawing.Size(23, 19)
        Me.lblna1.TabIndex = 352
        Me.lblna1.Tag = "<LS:1196#>"
        Me.lblna1.Text = "na"
        '
        'cboZaokroujlit
        '
        Me.cboZaokroujlit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboZaokroujlit.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZaokroujlit.Location = New System.Drawing.Point(104, 199)
        Me.cboZaokroujlit.Name = "cboZaokroujlit"
        Me.cboZaokroujlit.Size = New System.Drawing.Size(241, 21)
        Me.cboZaokroujlit.TabIndex = 351
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 206)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(86, 19)
        Me.UltraLabel3.TabIndex = 350
        Me.UltraLabel3.Tag = "<LS:1195#>"
        Me.UltraLabel3.Text = "Zaokrouhlovat  : "
        '
        'lblNelzeEditovat
        '
        Me.lblNelzeEditovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ForeColor = System.Drawing.Color.Red
        Me.lblNelzeEditovat.Appearance = Appearance1
        Me.lblNelzeEditovat.Location = New System.Drawing.Point(8, 382)
        Me.lblNelzeEditovat.Name = "lblNelzeEditovat"
        Me.lblNelzeEditovat.Size = New System.Drawing.Size(343, 18)
        Me.lblNelzeEditovat.TabIndex = 6
        Me.lblNelzeEditovat.Tag = "<LS:1199#>"
        Me.lblNelzeEditovat.Text = "Tato akce je systémová , nelze editovat !"
        Me.lblNelzeEditovat.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(457, 382)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Tag = "<LS:1201#>"
        Me.btnCancel.Text = "Zrušit"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.Save
        Appearance3.TextHAlignAsString = "Center"
        Me.btnOK.Appearance = Appearance3
        Me.btnOK.Location = New System.Drawing.Point(376, 382)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Tag = "<LS:1200#>"
        Me.btnOK.Text = "Uložit"
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(77, 52)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(434, 21)
        Me.txtPopis.TabIndex = 3
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(77, 21)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(434, 21)
        Me.txtNazev.TabIndex = 2
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 50)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Tag = "<LS:1186#>"
        Me.UltraLabel2.Text = "Popis"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 21)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Tag = "<LS:1185#>"
        Me.UltraLabel1.Text = "Název"
        '
        '_AddAkce_Toolbars_Dock_Area_Left
        '
        Me._AddAkce_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddAkce_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddAkce_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AddAkce_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddAkce_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._AddAkce_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._AddAkce_Toolbars_Dock_Area_Left.Name = "_AddAkce_Toolbars_Dock_Area_Left"
        Me._AddAkce_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 413)
        Me._AddAkce_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.StandardFormStyle
        '
        '_AddAkce_Toolbars_Dock_Area_Right
        '
        Me._AddAkce_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddAkce_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddAkce_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AddAkce_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddAkce_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._AddAkce_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(542, 24)
        Me._AddAkce_Toolbars_Dock_Area_Right.Name = "_AddAkce_Toolbars_Dock_Area_Right"
        Me._AddAkce_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 413)
        Me._AddAkce_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddAkce_Toolbars_Dock_Area_Top
        '
        Me._AddAkce_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddAkce_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddAkce_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AddAkce_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddAkce_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AddAkce_Toolbars_Dock_Area_Top.Name = "_AddAkce_Toolbars_Dock_Area_Top"
        Me._AddAkce_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(546, 24)
        Me._AddAkce_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddAkce_Toolbars_Dock_Area_Bottom
        '
        Me._AddAkce_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddAkce_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddAkce_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AddAkce_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddAkce_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._AddAkce_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 437)
        Me._AddAkce_Toolbars_Dock_Area_Bottom.Name = "_AddAkce_Toolbars_Dock_Area_Bottom"
        Me._AddAkce_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(546, 4)
        Me._AddAkce_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'AddAkce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(546, 441)
        Me.Controls.Add(Me.AddAkce_Fill_Panel)
        Me.Controls.Add(Me._AddAkce_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AddAkce_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AddAkce_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AddAkce_Toolbars_Dock_Area_Bottom)
        Me.Name = "AddAkce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Akce docházkového terminálu"
        Me.AddAkce_Fill_Panel.ResumeLayout(False)
        Me.AddAkce_Fill_Panel.PerformLayout()
        CType(Me.cboProtiAkce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Zaokrouhlit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZaokroujlit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents AddAkce_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _AddAkce_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddAkce_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddAkce_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddAkce_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblNelzeEditovat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLegenda As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Zaokrouhlit As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblna1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboZaokroujlit As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraOptionSet1 As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lblProtiAkceText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboProtiAkce As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
