<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmError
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblMethod = New Infragistics.Win.Misc.UltraLabel
        Me.LblModul = New Infragistics.Win.Misc.UltraLabel
        Me.LblErrText = New Infragistics.Win.Misc.UltraLabel
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmError_Fill_Panel = New System.Windows.Forms.Panel
        Me._FrmError_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmError_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmError_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmError_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmError_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(96, 3)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(298, 26)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Chyba"
        '
        'UltraButton1
        '
        Me.UltraButton1.BackColorInternal = System.Drawing.SystemColors.Control
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.UltraButton1.Location = New System.Drawing.Point(297, 143)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(91, 31)
        Me.UltraButton1.TabIndex = 1
        Me.UltraButton1.Tag = "<LS:2374#>"
        Me.UltraButton1.Text = "Zavřít"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 64)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(394, 2)
        Me.UltraLabel2.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = Global.Core.My.Resources.Resources.ghgh
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblMethod)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.LblModul)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 64)
        Me.Panel1.TabIndex = 4
        '
        'LblMethod
        '
        Me.LblMethod.Location = New System.Drawing.Point(96, 47)
        Me.LblMethod.Name = "LblMethod"
        Me.LblMethod.Size = New System.Drawing.Size(298, 16)
        Me.LblMethod.TabIndex = 4
        Me.LblMethod.Text = "Chyba"
        '
        'LblModul
        '
        Me.LblModul.Location = New System.Drawing.Point(96, 27)
        Me.LblModul.Name = "LblModul"
        Me.LblModul.Size = New System.Drawing.Size(298, 17)
        Me.LblModul.TabIndex = 3
        Me.LblModul.Text = "Chyba"
        '
        'LblErrText
        '
        Me.LblErrText.Location = New System.Drawing.Point(11, 72)
        Me.LblErrText.Name = "LblErrText"
        Me.LblErrText.Size = New System.Drawing.Size(377, 65)
        Me.LblErrText.TabIndex = 5
        Me.LblErrText.Text = "Chyba"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'FrmError_Fill_Panel
        '
        Me.FrmError_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.FrmError_Fill_Panel.Controls.Add(Me.Panel1)
        Me.FrmError_Fill_Panel.Controls.Add(Me.LblErrText)
        Me.FrmError_Fill_Panel.Controls.Add(Me.UltraButton1)
        Me.FrmError_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmError_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmError_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.FrmError_Fill_Panel.Name = "FrmError_Fill_Panel"
        Me.FrmError_Fill_Panel.Size = New System.Drawing.Size(394, 180)
        Me.FrmError_Fill_Panel.TabIndex = 0
        '
        '_FrmError_Toolbars_Dock_Area_Left
        '
        Me._FrmError_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmError_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmError_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmError_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmError_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._FrmError_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._FrmError_Toolbars_Dock_Area_Left.Name = "_FrmError_Toolbars_Dock_Area_Left"
        Me._FrmError_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 180)
        Me._FrmError_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmError_Toolbars_Dock_Area_Right
        '
        Me._FrmError_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmError_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmError_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmError_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmError_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._FrmError_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(398, 24)
        Me._FrmError_Toolbars_Dock_Area_Right.Name = "_FrmError_Toolbars_Dock_Area_Right"
        Me._FrmError_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 180)
        Me._FrmError_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmError_Toolbars_Dock_Area_Top
        '
        Me._FrmError_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmError_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmError_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmError_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmError_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmError_Toolbars_Dock_Area_Top.Name = "_FrmError_Toolbars_Dock_Area_Top"
        Me._FrmError_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(402, 24)
        Me._FrmError_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmError_Toolbars_Dock_Area_Bottom
        '
        Me._FrmError_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmError_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmError_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmError_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmError_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._FrmError_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 204)
        Me._FrmError_Toolbars_Dock_Area_Bottom.Name = "_FrmError_Toolbars_Dock_Area_Bottom"
        Me._FrmError_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(402, 4)
        Me._FrmError_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'FrmError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 208)
        Me.Controls.Add(Me.FrmError_Fill_Panel)
        Me.Controls.Add(Me._FrmError_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmError_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmError_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._FrmError_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmError"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmError_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblMethod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblModul As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblErrText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmError_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmError_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmError_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmError_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmError_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
