<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddTaskComment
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.txtPoznamky = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel1.SuspendLayout()
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 163)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 49)
        Me.Panel1.TabIndex = 1
        '
        'UltraLabel14
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel14.Appearance = Appearance1
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(427, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(343, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(265, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'txtPoznamky
        '
        Me.txtPoznamky.AcceptsReturn = True
        Me.txtPoznamky.AlwaysInEditMode = True
        Me.txtPoznamky.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPoznamky.Location = New System.Drawing.Point(0, 0)
        Me.txtPoznamky.MaxLength = 500
        Me.txtPoznamky.Multiline = True
        Me.txtPoznamky.Name = "txtPoznamky"
        Me.txtPoznamky.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.txtPoznamky.Size = New System.Drawing.Size(427, 163)
        Me.txtPoznamky.TabIndex = 0
        '
        'AddTaskComment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(427, 212)
        Me.Controls.Add(Me.txtPoznamky)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddTaskComment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Komentář"
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPoznamky As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
