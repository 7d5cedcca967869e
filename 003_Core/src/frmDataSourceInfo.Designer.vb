<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataSourceInfo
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSoubor = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFile = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTypSouboru = New Infragistics.Win.Misc.UltraLabel()
        Me.pnButtons = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel8
        '
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance4
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel8.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel8.Location = New System.Drawing.Point(21, 12)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(127, 19)
        Me.UltraLabel8.TabIndex = 361
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Soubor k importu"
        '
        'lblSoubor
        '
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblSoubor.Appearance = Appearance3
        Me.lblSoubor.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSoubor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSoubor.ForeColor = System.Drawing.Color.Gray
        Me.lblSoubor.Location = New System.Drawing.Point(21, 110)
        Me.lblSoubor.Name = "lblSoubor"
        Me.lblSoubor.Size = New System.Drawing.Size(127, 19)
        Me.lblSoubor.TabIndex = 362
        Me.lblSoubor.Tag = ""
        Me.lblSoubor.Text = "Typ souboru"
        '
        'txtFile
        '
        Me.txtFile.AlwaysInEditMode = True
        Appearance1.TextVAlignAsString = "Top"
        Me.txtFile.Appearance = Appearance1
        Me.txtFile.AutoSize = False
        Me.txtFile.Location = New System.Drawing.Point(154, 12)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(357, 88)
        Me.txtFile.TabIndex = 363
        '
        'lblTypSouboru
        '
        Appearance2.ForeColor = System.Drawing.Color.Black
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblTypSouboru.Appearance = Appearance2
        Me.lblTypSouboru.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTypSouboru.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTypSouboru.ForeColor = System.Drawing.Color.Gray
        Me.lblTypSouboru.Location = New System.Drawing.Point(154, 110)
        Me.lblTypSouboru.Name = "lblTypSouboru"
        Me.lblTypSouboru.Size = New System.Drawing.Size(357, 19)
        Me.lblTypSouboru.TabIndex = 364
        Me.lblTypSouboru.Tag = ""
        Me.lblTypSouboru.Text = "Soubor k importu"
        '
        'pnButtons
        '
        Me.pnButtons.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnButtons.Controls.Add(Me.UltraLabel3)
        Me.pnButtons.Controls.Add(Me.btnCancel)
        Me.pnButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnButtons.Location = New System.Drawing.Point(0, 140)
        Me.pnButtons.Name = "pnButtons"
        Me.pnButtons.Size = New System.Drawing.Size(523, 46)
        Me.pnButtons.TabIndex = 365
        '
        'UltraLabel3
        '
        Appearance5.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(523, 1)
        Me.UltraLabel3.TabIndex = 347
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(441, 11)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.ShowOutline = False
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Tag = "<LS:672#>"
        Me.btnCancel.Text = "Zavřít"
        '
        'frmDataSourceInfo
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(523, 186)
        Me.Controls.Add(Me.pnButtons)
        Me.Controls.Add(Me.lblTypSouboru)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.lblSoubor)
        Me.Controls.Add(Me.UltraLabel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDataSourceInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informace o zdroji dat"
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSoubor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFile As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTypSouboru As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnButtons As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class
