<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_PracovniSmenaPrestavka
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel = New System.Windows.Forms.Panel
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.nm_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nm_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.SuspendLayout()
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.SuspendLayout()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'Add_PracovniSmenaPrestavka_Fill_Panel
        '
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Controls.Add(Me.Add_PracovniSmena_Fill_Panel_Fill_Panel)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Name = "Add_PracovniSmenaPrestavka_Fill_Panel"
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.Size = New System.Drawing.Size(474, 192)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.TabIndex = 0
        '
        'Add_PracovniSmena_Fill_Panel_Fill_Panel
        '
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_M)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_H)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.btnCancel)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.btnOK)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label7)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label8)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Name = "Add_PracovniSmena_Fill_Panel_Fill_Panel"
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Size = New System.Drawing.Size(474, 192)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 319
        Me.Label4.Tag = "<LS:1147#>"
        Me.Label4.Text = "Doba trvání :"
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(118, 44)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(235, 21)
        Me.txtPopis.TabIndex = 318
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(118, 17)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(235, 21)
        Me.txtNazev.TabIndex = 317
        '
        'nm_M
        '
        Me.nm_M.FormatString = "#00"
        Me.nm_M.Location = New System.Drawing.Point(171, 86)
        Me.nm_M.MaskInput = "nn"
        Me.nm_M.MaxValue = 59
        Me.nm_M.MinValue = 0
        Me.nm_M.Name = "nm_M"
        Me.nm_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_M.TabIndex = 316
        '
        'nm_H
        '
        Me.nm_H.FormatString = "#00"
        Me.nm_H.Location = New System.Drawing.Point(119, 86)
        Me.nm_H.MaskInput = "nn"
        Me.nm_H.MaxValue = 23
        Me.nm_H.MinValue = 0
        Me.nm_H.Name = "nm_H"
        Me.nm_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_H.TabIndex = 315
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(393, 157)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = "<LS:1149#>"
        Me.btnCancel.Text = "Zrušit"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.Save
        Appearance1.TextHAlignAsString = "Center"
        Me.btnOK.Appearance = Appearance1
        Me.btnOK.Location = New System.Drawing.Point(312, 157)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Tag = "<LS:1148#>"
        Me.btnOK.Text = "Uložit"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Tag = "<LS:1146#>"
        Me.Label7.Text = "Popis :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Tag = "<LS:1145#>"
        Me.Label8.Text = "Název : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Doba trvání :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Popis :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Název : "
        '
        '_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left
        '
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.Name = "_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left"
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 192)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right
        '
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(478, 24)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.Name = "_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right"
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 192)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top
        '
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.Name = "_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top"
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(482, 24)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom
        '
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 216)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.Name = "_Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom"
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(482, 4)
        Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_PracovniSmenaPrestavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(482, 220)
        Me.Controls.Add(Me.Add_PracovniSmenaPrestavka_Fill_Panel)
        Me.Controls.Add(Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom)
        Me.Name = "Add_PracovniSmenaPrestavka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Přestávka"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.ResumeLayout(False)
        Me.Add_PracovniSmenaPrestavka_Fill_Panel.PerformLayout()
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.ResumeLayout(False)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.PerformLayout()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_PracovniSmenaPrestavka_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents _Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmenaPrestavka_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Add_PracovniSmena_Fill_Panel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents nm_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
