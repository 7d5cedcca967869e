<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Mzdy_Dan
   Inherits System.Windows.Forms.Form

   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         If Not (components Is Nothing) Then
            components.Dispose()
         End If
      End If
      MyBase.Dispose(disposing)
   End Sub

   Private components As System.ComponentModel.IContainer

   Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
   Friend WithEvents Add_Mzdy_Dan_Fill_Panel As System.Windows.Forms.Panel
   Friend WithEvents _Add_Mzdy_Dan_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Add_Mzdy_Dan_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Add_Mzdy_Dan_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
   Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
   Friend WithEvents Label28 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents Label25 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents LblMena_8 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
   Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
   Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents Label27 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
   Friend WithEvents nm_Zaloha_Procenta As Infragistics.Win.UltraWinEditors.UltraTextEditor
   Friend WithEvents nm_MzdaOd As Infragistics.Win.UltraWinEditors.UltraTextEditor
   Friend WithEvents nm_Zaloha As Infragistics.Win.UltraWinEditors.UltraTextEditor
   Friend WithEvents nm_MzdaDo As Infragistics.Win.UltraWinEditors.UltraTextEditor

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label10 = New Infragistics.Win.Misc.UltraLabel
      Me.Label8 = New Infragistics.Win.Misc.UltraLabel
      Me.Label27 = New Infragistics.Win.Misc.UltraLabel
      Me.Label1 = New Infragistics.Win.Misc.UltraLabel
      Me.Label28 = New Infragistics.Win.Misc.UltraLabel
      Me.nm_Zaloha_Procenta = New Infragistics.Win.UltraWinEditors.UltraTextEditor
      Me.Label25 = New Infragistics.Win.Misc.UltraLabel
      Me.nm_MzdaOd = New Infragistics.Win.UltraWinEditors.UltraTextEditor
      Me.LblMena_8 = New Infragistics.Win.Misc.UltraLabel
      Me.nm_MzdaDo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
      Me.nm_Zaloha = New Infragistics.Win.UltraWinEditors.UltraTextEditor
      Me.Label4 = New Infragistics.Win.Misc.UltraLabel
      Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
      Me.BtnOK = New Infragistics.Win.Misc.UltraButton
      Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
      Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
      Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
      Me.Add_Mzdy_Dan_Fill_Panel = New System.Windows.Forms.Panel
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me.UltraTabPageControl4.SuspendLayout()
      CType(Me.nm_Zaloha_Procenta, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nm_MzdaOd, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nm_MzdaDo, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nm_Zaloha, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.UltraTabControl2.SuspendLayout()
      CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.Add_Mzdy_Dan_Fill_Panel.SuspendLayout()
      Me.SuspendLayout()
      '
      'UltraTabPageControl4
      '
      Me.UltraTabPageControl4.Controls.Add(Me.Label10)
      Me.UltraTabPageControl4.Controls.Add(Me.Label8)
      Me.UltraTabPageControl4.Controls.Add(Me.Label27)
      Me.UltraTabPageControl4.Controls.Add(Me.Label1)
      Me.UltraTabPageControl4.Controls.Add(Me.Label28)
      Me.UltraTabPageControl4.Controls.Add(Me.nm_Zaloha_Procenta)
      Me.UltraTabPageControl4.Controls.Add(Me.Label25)
      Me.UltraTabPageControl4.Controls.Add(Me.nm_MzdaOd)
      Me.UltraTabPageControl4.Controls.Add(Me.LblMena_8)
      Me.UltraTabPageControl4.Controls.Add(Me.nm_MzdaDo)
      Me.UltraTabPageControl4.Controls.Add(Me.nm_Zaloha)
      Me.UltraTabPageControl4.Controls.Add(Me.Label4)
      Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
      Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
      Me.UltraTabPageControl4.Size = New System.Drawing.Size(528, 139)
      '
      'Label10
      '
      Appearance2.TextHAlignAsString = "Right"
      Me.Label10.Appearance = Appearance2
      Me.Label10.Location = New System.Drawing.Point(6, 52)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(180, 20)
      Me.Label10.TabIndex = 301
      Me.Label10.Text = "Záloha na daň :"
      '
      'Label8
      '
      Appearance3.TextHAlignAsString = "Left"
      Me.Label8.Appearance = Appearance3
      Me.Label8.Location = New System.Drawing.Point(264, 32)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(34, 18)
      Me.Label8.TabIndex = 300
      Me.Label8.Text = "---"
      '
      'Label27
      '
      Appearance4.TextHAlignAsString = "Right"
      Me.Label27.Appearance = Appearance4
      Me.Label27.Location = New System.Drawing.Point(300, 8)
      Me.Label27.Name = "Label27"
      Me.Label27.Size = New System.Drawing.Size(42, 18)
      Me.Label27.TabIndex = 298
      Me.Label27.Text = "do :"
      '
      'Label1
      '
      Appearance5.TextHAlignAsString = "Left"
      Me.Label1.Appearance = Appearance5
      Me.Label1.Location = New System.Drawing.Point(420, 8)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(34, 18)
      Me.Label1.TabIndex = 297
      Me.Label1.Text = "---"
      '
      'Label28
      '
      Appearance6.TextHAlignAsString = "Left"
      Me.Label28.Appearance = Appearance6
      Me.Label28.Location = New System.Drawing.Point(226, 54)
      Me.Label28.Name = "Label28"
      Me.Label28.Size = New System.Drawing.Size(72, 18)
      Me.Label28.TabIndex = 275
      Me.Label28.Text = "%"
      '
      'nm_Zaloha_Procenta
      '
      Me.nm_Zaloha_Procenta.Location = New System.Drawing.Point(188, 52)
      Me.nm_Zaloha_Procenta.Name = "nm_Zaloha_Procenta"
      Me.nm_Zaloha_Procenta.Size = New System.Drawing.Size(36, 21)
      Me.nm_Zaloha_Procenta.TabIndex = 274
      '
      'Label25
      '
      Appearance10.TextHAlignAsString = "Right"
      Me.Label25.Appearance = Appearance10
      Me.Label25.Location = New System.Drawing.Point(6, 6)
      Me.Label25.Name = "Label25"
      Me.Label25.Size = New System.Drawing.Size(180, 20)
      Me.Label25.TabIndex = 273
      Me.Label25.Text = "Měsíční mzda od :"
      '
      'nm_MzdaOd
      '
      Me.nm_MzdaOd.Location = New System.Drawing.Point(188, 6)
      Me.nm_MzdaOd.Name = "nm_MzdaOd"
      Me.nm_MzdaOd.Size = New System.Drawing.Size(74, 21)
      Me.nm_MzdaOd.TabIndex = 293
      '
      'LblMena_8
      '
      Appearance11.TextHAlignAsString = "Left"
      Me.LblMena_8.Appearance = Appearance11
      Me.LblMena_8.Location = New System.Drawing.Point(264, 8)
      Me.LblMena_8.Name = "LblMena_8"
      Me.LblMena_8.Size = New System.Drawing.Size(34, 18)
      Me.LblMena_8.TabIndex = 294
      Me.LblMena_8.Text = "---"
      '
      'nm_MzdaDo
      '
      Me.nm_MzdaDo.Location = New System.Drawing.Point(344, 6)
      Me.nm_MzdaDo.Name = "nm_MzdaDo"
      Me.nm_MzdaDo.Size = New System.Drawing.Size(74, 21)
      Me.nm_MzdaDo.TabIndex = 296
      '
      'nm_Zaloha
      '
      Me.nm_Zaloha.Location = New System.Drawing.Point(188, 30)
      Me.nm_Zaloha.Name = "nm_Zaloha"
      Me.nm_Zaloha.Size = New System.Drawing.Size(74, 21)
      Me.nm_Zaloha.TabIndex = 299
      '
      'Label4
      '
      Appearance12.TextHAlignAsString = "Right"
      Me.Label4.Appearance = Appearance12
      Me.Label4.Location = New System.Drawing.Point(6, 30)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(180, 20)
      Me.Label4.TabIndex = 298
      Me.Label4.Text = "Záloha na daň :"
      '
      'BtnStorno
      '
      Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.BtnStorno.Location = New System.Drawing.Point(454, 246)
      Me.BtnStorno.Name = "BtnStorno"
      Me.BtnStorno.ShowOutline = False
      Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
      Me.BtnStorno.TabIndex = 272
      Me.BtnStorno.Text = "Zavřít"
      '
      'BtnOK
      '
      Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.BtnOK.Location = New System.Drawing.Point(372, 246)
      Me.BtnOK.Name = "BtnOK"
      Me.BtnOK.ShowOutline = False
      Me.BtnOK.Size = New System.Drawing.Size(80, 28)
      Me.BtnOK.TabIndex = 271
      Me.BtnOK.Text = "Uložit"
      '
      'UltraTabControl2
      '
      Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage3)
      Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
      Me.UltraTabControl2.Location = New System.Drawing.Point(8, 10)
      Me.UltraTabControl2.Name = "UltraTabControl2"
      Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage3
      Me.UltraTabControl2.Size = New System.Drawing.Size(530, 160)
      Me.UltraTabControl2.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.ButtonSharp
      Me.UltraTabControl2.TabIndex = 335
      UltraTab2.TabPage = Me.UltraTabPageControl4
      UltraTab2.Text = "Pojištění"
      Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
      Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
      '
      'UltraTabSharedControlsPage3
      '
      Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
      Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(528, 139)
      '
      'UltraToolbarsManager1
      '
      Me.UltraToolbarsManager1.DesignerFlags = 1
      Me.UltraToolbarsManager1.DockWithinContainer = Me
      Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
      Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedTopCornersOnFloatingWindows
      '
      'Add_Mzdy_Dan_Fill_Panel
      '
      Me.Add_Mzdy_Dan_Fill_Panel.Controls.Add(Me.UltraTabControl2)
      Me.Add_Mzdy_Dan_Fill_Panel.Controls.Add(Me.BtnStorno)
      Me.Add_Mzdy_Dan_Fill_Panel.Controls.Add(Me.BtnOK)
      Me.Add_Mzdy_Dan_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
      Me.Add_Mzdy_Dan_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Add_Mzdy_Dan_Fill_Panel.Location = New System.Drawing.Point(4, 24)
      Me.Add_Mzdy_Dan_Fill_Panel.Name = "Add_Mzdy_Dan_Fill_Panel"
      Me.Add_Mzdy_Dan_Fill_Panel.Size = New System.Drawing.Size(542, 280)
      Me.Add_Mzdy_Dan_Fill_Panel.TabIndex = 0
      '
      '_Add_Mzdy_Dan_Toolbars_Dock_Area_Left
      '
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.Name = "_Add_Mzdy_Dan_Toolbars_Dock_Area_Left"
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 280)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
      '
      '_Add_Mzdy_Dan_Toolbars_Dock_Area_Right
      '
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(546, 24)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.Name = "_Add_Mzdy_Dan_Toolbars_Dock_Area_Right"
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 280)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
      '
      '_Add_Mzdy_Dan_Toolbars_Dock_Area_Top
      '
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.Name = "_Add_Mzdy_Dan_Toolbars_Dock_Area_Top"
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(550, 24)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
      '
      '_Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom
      '
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 304)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.Name = "_Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom"
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(550, 4)
      Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
      '
      'Add_Mzdy_Dan
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.BackColor = System.Drawing.Color.WhiteSmoke
      Me.ClientSize = New System.Drawing.Size(550, 308)
      Me.Controls.Add(Me.Add_Mzdy_Dan_Fill_Panel)
      Me.Controls.Add(Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Left)
      Me.Controls.Add(Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Right)
      Me.Controls.Add(Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Top)
      Me.Controls.Add(Me._Add_Mzdy_Dan_Toolbars_Dock_Area_Bottom)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
      Me.Name = "Add_Mzdy_Dan"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Zdravotní a sociální pojištění"
      Me.UltraTabPageControl4.ResumeLayout(False)
      Me.UltraTabPageControl4.PerformLayout()
      CType(Me.nm_Zaloha_Procenta, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nm_MzdaOd, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nm_MzdaDo, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nm_Zaloha, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.UltraTabControl2.ResumeLayout(False)
      CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.Add_Mzdy_Dan_Fill_Panel.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
End Class
