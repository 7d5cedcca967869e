<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeStructureGroup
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1000 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.CboSortiment = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboPodskupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblPuvodniStruktura = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPodskupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 116)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(755, 44)
        Me.Panel1.TabIndex = 362
        '
        'UltraLabel3
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraLabel3.Appearance = Appearance1
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(755, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(673, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:2797#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance2
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(595, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Tag = "<LS:2796#>"
        Me.BtnOK.Text = "Uložit"
        '
        'CboSortiment
        '
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.CboSortiment.Appearance = Appearance19
        Me.CboSortiment.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CboSortiment.AutoSize = False
        Me.CboSortiment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboSortiment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CboSortiment.Location = New System.Drawing.Point(526, 59)
        Me.CboSortiment.Name = "CboSortiment"
        Me.CboSortiment.Size = New System.Drawing.Size(187, 20)
        Me.CboSortiment.TabIndex = 360
        '
        'UltraLabel1
        '
        Appearance20.FontData.Name = "Tahoma"
        Appearance20.TextHAlignAsString = "Right"
        Appearance20.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance20
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 33)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(130, 20)
        Me.UltraLabel1.TabIndex = 364
        Me.UltraLabel1.Tag = "<LS:2794#>"
        Me.UltraLabel1.Text = "Původní struktura :"
        '
        'CboPodskupina
        '
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.CboPodskupina.Appearance = Appearance21
        Me.CboPodskupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CboPodskupina.AutoSize = False
        Me.CboPodskupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboPodskupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CboPodskupina.Location = New System.Drawing.Point(333, 59)
        Me.CboPodskupina.Name = "CboPodskupina"
        Me.CboPodskupina.Size = New System.Drawing.Size(187, 20)
        Me.CboPodskupina.TabIndex = 363
        '
        'UltraLabel2
        '
        Appearance22.FontData.Name = "Tahoma"
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance22
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 59)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(130, 20)
        Me.UltraLabel2.TabIndex = 366
        Me.UltraLabel2.Tag = "<LS:2795#>"
        Me.UltraLabel2.Text = "Cílová struktura :"
        '
        'cboSkupina
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.cboSkupina.Appearance = Appearance4
        Me.cboSkupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboSkupina.AutoSize = False
        Me.cboSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboSkupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cboSkupina.Location = New System.Drawing.Point(160, 59)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(167, 20)
        Me.cboSkupina.TabIndex = 365
        '
        'lblPuvodniStruktura
        '
        Appearance1000.FontData.BoldAsString = "True"
        Appearance1000.FontData.Name = "Tahoma"
        Appearance1000.TextVAlignAsString = "Middle"
        Me.lblPuvodniStruktura.Appearance = Appearance1000
        Me.lblPuvodniStruktura.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPuvodniStruktura.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPuvodniStruktura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPuvodniStruktura.Location = New System.Drawing.Point(160, 33)
        Me.lblPuvodniStruktura.Name = "lblPuvodniStruktura"
        Me.lblPuvodniStruktura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPuvodniStruktura.Size = New System.Drawing.Size(553, 20)
        Me.lblPuvodniStruktura.TabIndex = 367
        Me.lblPuvodniStruktura.Text = "Podskupina :"
        '
        'frmMergeStructureGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(755, 160)
        Me.Controls.Add(Me.lblPuvodniStruktura)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboSkupina)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.CboPodskupina)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CboSortiment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMergeStructureGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Přesunout strukturu"
        Me.Panel1.ResumeLayout(False)
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPodskupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents CboSortiment As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboPodskupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents lblPuvodniStruktura As Infragistics.Win.Misc.UltraLabel
End Class
