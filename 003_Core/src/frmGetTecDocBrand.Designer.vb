<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetTecDocBrand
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
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
    Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
    Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
    Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 2")
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
    Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
    Dim Add1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
    Dim Edit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
    Dim Delete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
    Dim TecDocUpdate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TecDocUpdate")
    Dim Add As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Delete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim TecDocUpdate1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TecDocUpdate")
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Edit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.btnOK = New Infragistics.Win.Misc.UltraButton()
    Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
    Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.pnButtons = New System.Windows.Forms.Panel()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
    Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
    Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
    Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
    Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
    Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
    Me.TableLayoutPanel1.SuspendLayout()
    CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnButtons.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(438, 18)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'btnOK
    '
    Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.btnOK.Location = New System.Drawing.Point(3, 3)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(67, 23)
    Me.btnOK.TabIndex = 14
    Me.btnOK.Tag = "<LS:2960#>"
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(76, 3)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(67, 23)
    Me.btnCancel.TabIndex = 15
    Me.btnCancel.Tag = "<LS:2961#>"
    Me.btnCancel.Text = "Storno"
    '
    'Grd
    '
    Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
    Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance1.BorderColor = System.Drawing.Color.Gray
    Me.Grd.DisplayLayout.Appearance = Appearance1
    Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    UltraGridColumn2.Header.VisiblePosition = 0
    UltraGridColumn3.Header.VisiblePosition = 1
    UltraGridColumn4.Header.VisiblePosition = 2
    Band0.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
    Band0.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
    Band0.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
    Band0.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
    Me.Grd.DisplayLayout.BandsSerializer.Add(Band0)
    Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
    Me.Grd.DisplayLayout.BorderStyleCaption = Infragistics.Win.UIElementBorderStyle.None
    Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance10.FontData.BoldAsString = "True"
    Appearance10.FontData.Name = "Tahoma"
    Appearance10.TextHAlignAsString = "Left"
    Me.Grd.DisplayLayout.CaptionAppearance = Appearance10
    Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
    Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
    Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
    Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
    Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Dotted
    Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance12.BorderColor = System.Drawing.Color.Gainsboro
    Me.Grd.DisplayLayout.Override.CellAppearance = Appearance12
    Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
    Me.Grd.DisplayLayout.Override.CellPadding = 0
    Me.Grd.DisplayLayout.Override.CellSpacing = 0
    Appearance13.BorderColor = System.Drawing.Color.White
    Appearance13.BorderColor2 = System.Drawing.Color.Gray
    Appearance13.BorderColor3DBase = System.Drawing.Color.White
    Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance13
    Me.Grd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Windows
    Appearance3.BackColor = System.Drawing.Color.White
    Appearance3.BorderColor = System.Drawing.Color.Gainsboro
    Appearance3.BorderColor2 = System.Drawing.Color.White
    Appearance3.BorderColor3DBase = System.Drawing.Color.White
    Me.Grd.DisplayLayout.Override.RowAppearance = Appearance3
    Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
    Me.Grd.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
    ScrollBarLook1.ShowMinMaxButtons = Infragistics.Win.DefaultableBoolean.[True]
    ScrollBarLook1.ViewStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle.Office2003
    Me.Grd.DisplayLayout.ScrollBarLook = ScrollBarLook1
    Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Grd.ExitEditModeOnLeave = False
    Me.Grd.Location = New System.Drawing.Point(15, 15)
    Me.Grd.Name = "Grd"
    Me.Grd.Size = New System.Drawing.Size(563, 311)
    Me.Grd.TabIndex = 247
    Me.Grd.Tag = "<LS:2966#>"
    Me.Grd.Text = "Nalezené položky:"
    Me.Grd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'pnButtons
    '
    Me.pnButtons.BackColor = System.Drawing.Color.WhiteSmoke
    Me.pnButtons.Controls.Add(Me.TableLayoutPanel1)
    Me.pnButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnButtons.Location = New System.Drawing.Point(0, 366)
    Me.pnButtons.Name = "pnButtons"
    Me.pnButtons.Size = New System.Drawing.Size(593, 55)
    Me.pnButtons.TabIndex = 248
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Grd)
    Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
    Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
    Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
    Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Padding = New System.Windows.Forms.Padding(15)
    Me.Panel1.Size = New System.Drawing.Size(593, 366)
    Me.Panel1.TabIndex = 249
    '
    '_Panel1_Toolbars_Dock_Area_Left
    '
    Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
    Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
    Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(15, 15)
    Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
    Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 311)
    Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
    '
    'UltraToolbarsManager1
    '
    Me.UltraToolbarsManager1.DesignerFlags = 1
    Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel1
    Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
    UltraToolbar1.DockedColumn = 0
    UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
    UltraToolbar1.DockedRow = 0
    Delete1.InstanceProps.IsFirstInGroup = True
    TecDocUpdate.InstanceProps.IsFirstInGroup = True
    UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add1, Edit, Delete1, TecDocUpdate})
    UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
    UltraToolbar1.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
    UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnMenus
    UltraToolbar1.Text = "UltraToolbar1"
    Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
    Appearance4.Image = Global.Core.My.Resources.Resources._New
    Add.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
    Add.SharedPropsInternal.Caption = "Přidat"
    Add.SharedPropsInternal.Tag = "<LS:2962#>"
    Appearance5.Image = Global.Core.My.Resources.Resources.Delete
    Delete.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
    Delete.SharedPropsInternal.Caption = "Odstranit"
    Delete.SharedPropsInternal.Tag = "<LS:2963#>"
    Appearance11.Image = Global.Core.My.Resources.Resources.Refresh_16
    TecDocUpdate1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
    TecDocUpdate1.SharedPropsInternal.Caption = "Aktualizace z TecDoc"
    TecDocUpdate1.SharedPropsInternal.Tag = "<LS:2964#>"
    Appearance2.Image = Global.Core.My.Resources.Resources.Edit
    Edit1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
    Edit1.SharedPropsInternal.Caption = "Upravit"
    Edit1.SharedPropsInternal.Tag = "<LS:2965#>"
    Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add, Delete, TecDocUpdate1, Edit1})
    '
    '_Panel1_Toolbars_Dock_Area_Right
    '
    Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
    Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
    Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(578, 15)
    Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
    Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 311)
    Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
    '
    '_Panel1_Toolbars_Dock_Area_Top
    '
    Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
    Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
    Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(15, 15)
    Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
    Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(563, 0)
    Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
    '
    '_Panel1_Toolbars_Dock_Area_Bottom
    '
    Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
    Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
    Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(15, 326)
    Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
    Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(563, 25)
    Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
    '
    'frmGetTecDocBrand
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(593, 421)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.pnButtons)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmGetTecDocBrand"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Upřesnit výběr"
    Me.TableLayoutPanel1.ResumeLayout(False)
    CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnButtons.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
  Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
  Friend WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
  Friend WithEvents pnButtons As System.Windows.Forms.Panel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
  Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
  Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
