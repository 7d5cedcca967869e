Namespace Hardware
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarCodeReader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BarCodeReader))
        Me.txtPopis = New Infragistics.Win.Misc.UltraLabel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.BarCodeReader_Fill_Panel = New System.Windows.Forms.Panel
        Me.CtlBarCode1 = New Core.ctlBarCode
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me._BarCodeReader_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._BarCodeReader_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._BarCodeReader_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.BarCodeReader_Fill_Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(114, 12)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(337, 41)
        Me.txtPopis.TabIndex = 1
        Me.txtPopis.Text = "Popis"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(283, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Tag = "<LS:2429#>"
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(372, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Tag = "<LS:2430#>"
        Me.btnCancel.Text = "Storno"
        '
        'BarCodeReader_Fill_Panel
        '
        Me.BarCodeReader_Fill_Panel.Controls.Add(Me.CtlBarCode1)
        Me.BarCodeReader_Fill_Panel.Controls.Add(Me.btnCancel)
        Me.BarCodeReader_Fill_Panel.Controls.Add(Me.btnOK)
        Me.BarCodeReader_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.BarCodeReader_Fill_Panel.Controls.Add(Me.UltraPictureBox1)
        Me.BarCodeReader_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.BarCodeReader_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarCodeReader_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.BarCodeReader_Fill_Panel.Name = "BarCodeReader_Fill_Panel"
        Me.BarCodeReader_Fill_Panel.Size = New System.Drawing.Size(455, 122)
        Me.BarCodeReader_Fill_Panel.TabIndex = 0
        '
        'CtlBarCode1
        '
        Me.CtlBarCode1.BarCode = ""
        Me.CtlBarCode1.Location = New System.Drawing.Point(114, 59)
        Me.CtlBarCode1.Name = "CtlBarCode1"
        Me.CtlBarCode1.Size = New System.Drawing.Size(333, 20)
        Me.CtlBarCode1.TabIndex = 5
        '
        'UltraPictureBox1
        '
        Appearance1.BorderColor = System.Drawing.Color.Transparent
        Me.UltraPictureBox1.Appearance = Appearance1
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(20, 12)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(67, 57)
        Me.UltraPictureBox1.TabIndex = 0
        '
        '_BarCodeReader_Toolbars_Dock_Area_Left
        '
        Me._BarCodeReader_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._BarCodeReader_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._BarCodeReader_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._BarCodeReader_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BarCodeReader_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._BarCodeReader_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._BarCodeReader_Toolbars_Dock_Area_Left.Name = "_BarCodeReader_Toolbars_Dock_Area_Left"
        Me._BarCodeReader_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 122)
        Me._BarCodeReader_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        '_BarCodeReader_Toolbars_Dock_Area_Right
        '
        Me._BarCodeReader_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._BarCodeReader_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._BarCodeReader_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._BarCodeReader_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BarCodeReader_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._BarCodeReader_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(459, 24)
        Me._BarCodeReader_Toolbars_Dock_Area_Right.Name = "_BarCodeReader_Toolbars_Dock_Area_Right"
        Me._BarCodeReader_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 122)
        Me._BarCodeReader_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_BarCodeReader_Toolbars_Dock_Area_Top
        '
        Me._BarCodeReader_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._BarCodeReader_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._BarCodeReader_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._BarCodeReader_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BarCodeReader_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._BarCodeReader_Toolbars_Dock_Area_Top.Name = "_BarCodeReader_Toolbars_Dock_Area_Top"
        Me._BarCodeReader_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(463, 24)
        Me._BarCodeReader_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_BarCodeReader_Toolbars_Dock_Area_Bottom
        '
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 146)
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.Name = "_BarCodeReader_Toolbars_Dock_Area_Bottom"
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(463, 4)
        Me._BarCodeReader_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'BarCodeReader
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(463, 150)
        Me.Controls.Add(Me.BarCodeReader_Fill_Panel)
        Me.Controls.Add(Me._BarCodeReader_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._BarCodeReader_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._BarCodeReader_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._BarCodeReader_Toolbars_Dock_Area_Bottom)
        Me.Name = "BarCodeReader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sejmout čárový kód"
        Me.BarCodeReader_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtPopis As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents BarCodeReader_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _BarCodeReader_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _BarCodeReader_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _BarCodeReader_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _BarCodeReader_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents CtlBarCode1 As Core.ctlBarCode
End Class
End Namespace
