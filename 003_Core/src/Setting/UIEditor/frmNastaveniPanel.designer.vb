Namespace Setting.UIEditor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNastaveniPanel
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnCurrentSetting = New System.Windows.Forms.Panel()
        Me.gbSaving = New System.Windows.Forms.Panel()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel1.SuspendLayout()
        Me.gbSaving.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.pnCurrentSetting)
        Me.Panel1.Controls.Add(Me.gbSaving)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(759, 509)
        Me.Panel1.TabIndex = 114
        '
        'pnCurrentSetting
        '
        Me.pnCurrentSetting.BackColor = System.Drawing.SystemColors.Control
        Me.pnCurrentSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCurrentSetting.Location = New System.Drawing.Point(0, 0)
        Me.pnCurrentSetting.Name = "pnCurrentSetting"
        Me.pnCurrentSetting.Size = New System.Drawing.Size(759, 459)
        Me.pnCurrentSetting.TabIndex = 112
        '
        'gbSaving
        '
        Me.gbSaving.BackColor = System.Drawing.Color.Transparent
        Me.gbSaving.Controls.Add(Me.BtnCancel)
        Me.gbSaving.Controls.Add(Me.BtnOK)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.gbSaving.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbSaving.Location = New System.Drawing.Point(0, 459)
        Me.gbSaving.Name = "gbSaving"
        Me.gbSaving.Size = New System.Drawing.Size(759, 50)
        Me.gbSaving.TabIndex = 0
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(673, 13)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 362
        Me.BtnCancel.Tag = "<LS:2201#>"
        Me.BtnCancel.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnOK.Location = New System.Drawing.Point(597, 13)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 361
        Me.BtnOK.Tag = "<LS:2200#>"
        Me.BtnOK.Text = "Uložit"
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(759, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(759, 0)
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 50)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(759, 0)
        '
        'frmNastaveniPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 509)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmNastaveniPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmNastaveniPanel"
        Me.Panel1.ResumeLayout(False)
        Me.gbSaving.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents pnCurrentSetting As System.Windows.Forms.Panel
    Friend WithEvents gbSaving As System.Windows.Forms.Panel
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
End Namespace
