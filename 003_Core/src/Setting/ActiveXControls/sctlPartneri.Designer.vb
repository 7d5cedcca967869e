Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlPartneri
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblMena = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmKreditPo = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmKreditPred = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.nmKreditPo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKreditPred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.lblMena)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.nmKreditPo)
        Me.UltraGroupBox1.Controls.Add(Me.nmKreditPred)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(725, 137)
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.UseAppStyling = False
        '
        'lblMena
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblMena.Appearance = Appearance2
        Me.lblMena.Location = New System.Drawing.Point(554, 12)
        Me.lblMena.Name = "lblMena"
        Me.lblMena.Size = New System.Drawing.Size(40, 21)
        Me.lblMena.TabIndex = 4
        Me.lblMena.Text = "---"
        Me.lblMena.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel2
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.Location = New System.Drawing.Point(290, 12)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(148, 21)
        Me.UltraLabel2.TabIndex = 3
        Me.UltraLabel2.Text = "z toho po splatnosti:"
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel1
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(168, 21)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Základní kredit zákazníka:"
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'nmKreditPo
        '
        Me.nmKreditPo.FormatString = "# ### ##0.00"
        Me.nmKreditPo.Location = New System.Drawing.Point(444, 12)
        Me.nmKreditPo.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.nmKreditPo.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.nmKreditPo.MaskInput = "nnnnnnnn.nn"
        Me.nmKreditPo.MinValue = 0
        Me.nmKreditPo.Name = "nmKreditPo"
        Me.nmKreditPo.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKreditPo.Size = New System.Drawing.Size(104, 21)
        Me.nmKreditPo.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmKreditPo.TabIndex = 1
        Me.nmKreditPo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'nmKreditPred
        '
        Me.nmKreditPred.FormatString = "# ### ##0.00"
        Me.nmKreditPred.Location = New System.Drawing.Point(180, 12)
        Me.nmKreditPred.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.nmKreditPred.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.nmKreditPred.MaskInput = "nnnnnnnn.nn"
        Me.nmKreditPred.MinValue = 0
        Me.nmKreditPred.Name = "nmKreditPred"
        Me.nmKreditPred.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKreditPred.Size = New System.Drawing.Size(104, 21)
        Me.nmKreditPred.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmKreditPred.TabIndex = 0
        Me.nmKreditPred.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'sctlPartneri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Name = "sctlPartneri"
        Me.Size = New System.Drawing.Size(725, 343)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.nmKreditPo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKreditPred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents nmKreditPo As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmKreditPred As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
