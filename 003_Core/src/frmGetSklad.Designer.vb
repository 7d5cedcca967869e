<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetSklad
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.cboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 122)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 44)
        Me.Panel1.TabIndex = 370
        '
        'UltraLabel3
        '
        Appearance18.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance18.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel3.Appearance = Appearance18
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(346, 1)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(264, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 3
        Me.BtnStorno.Tag = ""
        Me.BtnStorno.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(186, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Tag = ""
        Me.btnOK.Text = "OK"
        '
        'cboSklad
        '
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.cboSklad.Appearance = Appearance15
        Me.cboSklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboSklad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cboSklad.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboSklad.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboSklad.Location = New System.Drawing.Point(32, 21)
        Me.cboSklad.Name = "cboSklad"
        Me.cboSklad.Size = New System.Drawing.Size(286, 19)
        Me.cboSklad.TabIndex = 371
        Me.cboSklad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(32, 46)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(286, 59)
        Me.lblInfo.TabIndex = 372
        Me.lblInfo.Text = "UltraLabel1"
        '
        'frmGetSklad
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(346, 166)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cboSklad)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetSklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výber skladu"
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel

End Class
