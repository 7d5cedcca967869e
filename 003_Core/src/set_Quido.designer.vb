<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class set_Quido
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.set_Quido_Fill_Panel = New System.Windows.Forms.Panel()
        Me.btnTest = New Infragistics.Win.Misc.UltraButton()
        Me.cboRele = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnDefault = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmOpenTime = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtConString = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me._set_Quido_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._set_Quido_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Quido_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Quido_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmDelayTime = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.set_Quido_Fill_Panel.SuspendLayout()
        CType(Me.cboRele, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmOpenTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelayTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set_Quido_Fill_Panel
        '
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.nmDelayTime)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.btnTest)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.cboRele)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.btnDefault)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.nmOpenTime)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.txtConString)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.set_Quido_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.set_Quido_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Quido_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Quido_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.set_Quido_Fill_Panel.Name = "set_Quido_Fill_Panel"
        Me.set_Quido_Fill_Panel.Size = New System.Drawing.Size(645, 181)
        Me.set_Quido_Fill_Panel.TabIndex = 0
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.DataContainer_MoveNextHS
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnTest.Appearance = Appearance1
        Me.btnTest.Location = New System.Drawing.Point(347, 134)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.ShowFocusRect = False
        Me.btnTest.Size = New System.Drawing.Size(88, 28)
        Me.btnTest.TabIndex = 124
        Me.btnTest.Text = "Test"
        '
        'cboRele
        '
        Me.cboRele.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboRele.Location = New System.Drawing.Point(171, 76)
        Me.cboRele.Name = "cboRele"
        Me.cboRele.Size = New System.Drawing.Size(100, 21)
        Me.cboRele.TabIndex = 123
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 76)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(126, 19)
        Me.UltraLabel4.TabIndex = 122
        Me.UltraLabel4.Text = "Ovládané relé :"
        '
        'btnDefault
        '
        Me.btnDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnDefault.Appearance = Appearance2
        Me.btnDefault.Location = New System.Drawing.Point(544, 24)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.ShowFocusRect = False
        Me.btnDefault.Size = New System.Drawing.Size(88, 21)
        Me.btnDefault.TabIndex = 121
        Me.btnDefault.Text = "Výchozí"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(276, 53)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(44, 19)
        Me.UltraLabel3.TabIndex = 120
        Me.UltraLabel3.Text = "( ms )"
        '
        'nmOpenTime
        '
        Me.nmOpenTime.Location = New System.Drawing.Point(171, 49)
        Me.nmOpenTime.MaxValue = 100000
        Me.nmOpenTime.MinValue = 0
        Me.nmOpenTime.Name = "nmOpenTime"
        Me.nmOpenTime.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmOpenTime.Size = New System.Drawing.Size(100, 21)
        Me.nmOpenTime.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmOpenTime.TabIndex = 119
        Me.nmOpenTime.Value = 1
        '
        'txtConString
        '
        Me.txtConString.Location = New System.Drawing.Point(171, 22)
        Me.txtConString.Name = "txtConString"
        Me.txtConString.Size = New System.Drawing.Size(340, 21)
        Me.txtConString.TabIndex = 118
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(18, 51)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(126, 19)
        Me.UltraLabel2.TabIndex = 117
        Me.UltraLabel2.Text = "Doba otevření zásuvky :"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 22)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 23)
        Me.UltraLabel1.TabIndex = 116
        Me.UltraLabel1.Text = "Připojovací řetězec :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(541, 134)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 115
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.OKBlue_16
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance4
        Me.BtnOK.Location = New System.Drawing.Point(441, 134)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 114
        Me.BtnOK.Text = "Uložit"
        '
        '_set_Quido_Toolbars_Dock_Area_Left
        '
        Me._set_Quido_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Quido_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Quido_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_Quido_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Quido_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._set_Quido_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._set_Quido_Toolbars_Dock_Area_Left.Name = "_set_Quido_Toolbars_Dock_Area_Left"
        Me._set_Quido_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 181)
        Me._set_Quido_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.StandardSqure
        '
        '_set_Quido_Toolbars_Dock_Area_Right
        '
        Me._set_Quido_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Quido_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Quido_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_Quido_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Quido_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._set_Quido_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(649, 24)
        Me._set_Quido_Toolbars_Dock_Area_Right.Name = "_set_Quido_Toolbars_Dock_Area_Right"
        Me._set_Quido_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 181)
        Me._set_Quido_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Quido_Toolbars_Dock_Area_Top
        '
        Me._set_Quido_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Quido_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Quido_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_Quido_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Quido_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_Quido_Toolbars_Dock_Area_Top.Name = "_set_Quido_Toolbars_Dock_Area_Top"
        Me._set_Quido_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(653, 24)
        Me._set_Quido_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Quido_Toolbars_Dock_Area_Bottom
        '
        Me._set_Quido_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Quido_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Quido_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_Quido_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Quido_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._set_Quido_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 205)
        Me._set_Quido_Toolbars_Dock_Area_Bottom.Name = "_set_Quido_Toolbars_Dock_Area_Bottom"
        Me._set_Quido_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(653, 4)
        Me._set_Quido_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(276, 103)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(44, 19)
        Me.UltraLabel5.TabIndex = 127
        Me.UltraLabel5.Text = "( ms )"
        '
        'nmDelayTime
        '
        Me.nmDelayTime.Location = New System.Drawing.Point(171, 99)
        Me.nmDelayTime.MaxValue = 100000
        Me.nmDelayTime.MinValue = 0
        Me.nmDelayTime.Name = "nmDelayTime"
        Me.nmDelayTime.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDelayTime.Size = New System.Drawing.Size(100, 21)
        Me.nmDelayTime.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmDelayTime.TabIndex = 126
        Me.nmDelayTime.Value = 1
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 101)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(155, 19)
        Me.UltraLabel6.TabIndex = 125
        Me.UltraLabel6.Text = "Zpožděné otevření zásuvky :"
        '
        'set_Quido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(653, 209)
        Me.Controls.Add(Me.set_Quido_Fill_Panel)
        Me.Controls.Add(Me._set_Quido_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_Quido_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_Quido_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_Quido_Toolbars_Dock_Area_Bottom)
        Me.Name = "set_Quido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nastavení modulu Quido USB 4/4"
        Me.set_Quido_Fill_Panel.ResumeLayout(False)
        Me.set_Quido_Fill_Panel.PerformLayout()
        CType(Me.cboRele, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmOpenTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDelayTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents set_Quido_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _set_Quido_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Quido_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Quido_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Quido_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmOpenTime As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtConString As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDefault As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboRele As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnTest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDelayTime As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
End Class
