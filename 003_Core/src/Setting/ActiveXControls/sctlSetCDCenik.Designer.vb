Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetCDCenik
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents Label19 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents BtnBrowse As Infragistics.Win.Misc.UltraButton
  Friend WithEvents TxtDBAktCeniku As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Friend WithEvents Nastaveni_CDCenik_Fill_Panel As System.Windows.Forms.Panel

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
    Me.Label19 = New Infragistics.Win.Misc.UltraLabel()
    Me.TxtDBAktCeniku = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.BtnBrowse = New Infragistics.Win.Misc.UltraButton()
    Me.Nastaveni_CDCenik_Fill_Panel = New System.Windows.Forms.Panel()
    CType(Me.TxtDBAktCeniku, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Nastaveni_CDCenik_Fill_Panel.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label19
    '
    appearance4.TextHAlignAsString = "Right"
    Me.Label19.Appearance = appearance4
    Me.Label19.Location = New System.Drawing.Point(16, 13)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(272, 20)
    Me.Label19.TabIndex = 252
    Me.Label19.Tag = "<LS:1065#>"
    Me.Label19.Text = "Adresář pro aktualizační databázi ceníku ::"
    '
    'TxtDBAktCeniku
    '
    Me.TxtDBAktCeniku.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TxtDBAktCeniku.Location = New System.Drawing.Point(290, 13)
    Me.TxtDBAktCeniku.Name = "TxtDBAktCeniku"
    Me.TxtDBAktCeniku.Size = New System.Drawing.Size(356, 21)
    Me.TxtDBAktCeniku.TabIndex = 257
    '
    'BtnBrowse
    '
    Me.BtnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnBrowse.Location = New System.Drawing.Point(648, 13)
    Me.BtnBrowse.Name = "BtnBrowse"
    Me.BtnBrowse.Size = New System.Drawing.Size(72, 22)
    Me.BtnBrowse.TabIndex = 258
    Me.BtnBrowse.Tag = "<LS:1066#>"
    Me.BtnBrowse.Text = "Procházet"
    '
    'Nastaveni_CDCenik_Fill_Panel
    '
    Me.Nastaveni_CDCenik_Fill_Panel.Controls.Add(Me.TxtDBAktCeniku)
    Me.Nastaveni_CDCenik_Fill_Panel.Controls.Add(Me.Label19)
    Me.Nastaveni_CDCenik_Fill_Panel.Controls.Add(Me.BtnBrowse)
    Me.Nastaveni_CDCenik_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
    Me.Nastaveni_CDCenik_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Nastaveni_CDCenik_Fill_Panel.Location = New System.Drawing.Point(0, 0)
    Me.Nastaveni_CDCenik_Fill_Panel.Name = "Nastaveni_CDCenik_Fill_Panel"
    Me.Nastaveni_CDCenik_Fill_Panel.Size = New System.Drawing.Size(730, 420)
    Me.Nastaveni_CDCenik_Fill_Panel.TabIndex = 0
    '
    'sctlSetCDCenik
    '
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Controls.Add(Me.Nastaveni_CDCenik_Fill_Panel)
    Me.Name = "sctlSetCDCenik"
    Me.Size = New System.Drawing.Size(730, 420)
    CType(Me.TxtDBAktCeniku, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Nastaveni_CDCenik_Fill_Panel.ResumeLayout(False)
    Me.Nastaveni_CDCenik_Fill_Panel.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
End Class
End Namespace
