<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetPenaltyPercent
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
        Dim UltraAppearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmProcenta = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel6.SuspendLayout()
        CType(Me.nmProcenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 68)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(335, 44)
        Me.Panel6.TabIndex = 431
        '
        'UltraLabel7
        '
        UltraAppearance7.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraAppearance7.BackColor2 = System.Drawing.Color.SteelBlue
        UltraAppearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Me.UltraLabel7.Appearance = UltraAppearance7
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(335, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnOK.Appearance = Appearance1
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnOK.Location = New System.Drawing.Point(175, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 281
        Me.btnOK.Tag = "<LS:2504#>"
        Me.btnOK.Text = "OK"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(253, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 280
        Me.BtnStorno.Tag = "<LS:2505#>"
        Me.BtnStorno.Text = "Storno"
        '
        'UltraLabel1
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 23)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(129, 21)
        Me.UltraLabel1.TabIndex = 432
        Me.UltraLabel1.Text = "Penalizační úrok:"
        '
        'nmProcenta
        '
        Me.nmProcenta.FormatString = "#0.0000"
        Me.nmProcenta.Location = New System.Drawing.Point(153, 23)
        Me.nmProcenta.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmProcenta.MaskInput = "nn.nnnn"
        Me.nmProcenta.MaxValue = 999
        Me.nmProcenta.MinValue = 0
        Me.nmProcenta.Name = "nmProcenta"
        Me.nmProcenta.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmProcenta.Size = New System.Drawing.Size(88, 21)
        Me.nmProcenta.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmProcenta.TabIndex = 433
        '
        'UltraLabel2
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.Location = New System.Drawing.Point(244, 23)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(60, 21)
        Me.UltraLabel2.TabIndex = 434
        Me.UltraLabel2.Text = "% denně"
        '
        'frmGetPenaltyPercent
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(335, 112)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.nmProcenta)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetPenaltyPercent"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Penalizační faktura - úrok v procentech"
        Me.Panel6.ResumeLayout(False)
        CType(Me.nmProcenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmProcenta As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
End Class
