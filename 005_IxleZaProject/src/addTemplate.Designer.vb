<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addTemplate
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnHlavicka = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblKroky = New Infragistics.Win.Misc.UltraLabel()
        Me.CtlTemplateItems1 = New IxleZa.Project.ctlTemplateItems()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.pnHlavicka.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnHlavicka
        '
        Me.pnHlavicka.Controls.Add(Me.lblKroky)
        Me.pnHlavicka.Controls.Add(Me.txtPopis)
        Me.pnHlavicka.Controls.Add(Me.txtNazev)
        Me.pnHlavicka.Controls.Add(Me.UltraLabel2)
        Me.pnHlavicka.Controls.Add(Me.UltraLabel1)
        Me.pnHlavicka.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnHlavicka.Location = New System.Drawing.Point(0, 0)
        Me.pnHlavicka.Name = "pnHlavicka"
        Me.pnHlavicka.Size = New System.Drawing.Size(760, 130)
        Me.pnHlavicka.TabIndex = 0
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 15)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Název šablony"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(140, 15)
        Me.txtNazev.MaxLength = 250
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(600, 21)
        Me.txtNazev.TabIndex = 1
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 42)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Popis"
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(140, 42)
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(600, 56)
        Me.txtPopis.TabIndex = 3
        '
        'lblKroky
        '
        Me.lblKroky.Location = New System.Drawing.Point(13, 106)
        Me.lblKroky.Name = "lblKroky"
        Me.lblKroky.Size = New System.Drawing.Size(300, 21)
        Me.lblKroky.TabIndex = 4
        Me.lblKroky.Text = "Kroky šablony"
        '
        'CtlTemplateItems1
        '
        Me.CtlTemplateItems1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlTemplateItems1.Location = New System.Drawing.Point(0, 130)
        Me.CtlTemplateItems1.Name = "CtlTemplateItems1"
        Me.CtlTemplateItems1.Size = New System.Drawing.Size(760, 321)
        Me.CtlTemplateItems1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 451)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 49)
        Me.Panel1.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(676, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(598, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'addTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 500)
        Me.Controls.Add(Me.CtlTemplateItems1)
        Me.Controls.Add(Me.pnHlavicka)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "addTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Šablona projektu"
        Me.pnHlavicka.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnHlavicka As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblKroky As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlTemplateItems1 As IxleZa.Project.ctlTemplateItems
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
End Class
