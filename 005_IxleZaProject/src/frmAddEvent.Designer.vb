<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEvent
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
        Me.lblStart = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStart = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblFinish = New Infragistics.Win.Misc.UltraLabel()
        Me.dtFinish = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblNazev = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSkupina = New Infragistics.Win.Misc.UltraLabel()
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPartner = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblPriorita = New Infragistics.Win.Misc.UltraLabel()
        Me.cboPriorita = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblVyuziti = New Infragistics.Win.Misc.UltraLabel()
        Me.cboVyuziti = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblZdroje = New Infragistics.Win.Misc.UltraLabel()
        Me.cboZdroje = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPopis = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1.SuspendLayout()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPriorita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVyuziti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(13, 15)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(120, 21)
        Me.lblStart.TabIndex = 0
        Me.lblStart.Text = "Začátek"
        '
        'dtStart
        '
        Me.dtStart.Location = New System.Drawing.Point(140, 15)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(380, 21)
        Me.dtStart.TabIndex = 1
        '
        'lblFinish
        '
        Me.lblFinish.Location = New System.Drawing.Point(13, 42)
        Me.lblFinish.Name = "lblFinish"
        Me.lblFinish.Size = New System.Drawing.Size(120, 21)
        Me.lblFinish.TabIndex = 2
        Me.lblFinish.Text = "Konec"
        '
        'dtFinish
        '
        Me.dtFinish.Location = New System.Drawing.Point(140, 42)
        Me.dtFinish.Name = "dtFinish"
        Me.dtFinish.Size = New System.Drawing.Size(380, 21)
        Me.dtFinish.TabIndex = 3
        '
        'lblNazev
        '
        Me.lblNazev.Location = New System.Drawing.Point(13, 69)
        Me.lblNazev.Name = "lblNazev"
        Me.lblNazev.Size = New System.Drawing.Size(120, 21)
        Me.lblNazev.TabIndex = 4
        Me.lblNazev.Text = "Název události"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(140, 69)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(380, 21)
        Me.txtNazev.TabIndex = 5
        Me.txtNazev.MaxLength = 150
        '
        'lblSkupina
        '
        Me.lblSkupina.Location = New System.Drawing.Point(13, 96)
        Me.lblSkupina.Name = "lblSkupina"
        Me.lblSkupina.Size = New System.Drawing.Size(120, 21)
        Me.lblSkupina.TabIndex = 6
        Me.lblSkupina.Text = "Skupina"
        '
        'cboSkupina
        '
        Me.cboSkupina.Location = New System.Drawing.Point(140, 96)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(380, 21)
        Me.cboSkupina.TabIndex = 7
        '
        'lblPartner
        '
        Me.lblPartner.Location = New System.Drawing.Point(13, 123)
        Me.lblPartner.Name = "lblPartner"
        Me.lblPartner.Size = New System.Drawing.Size(120, 21)
        Me.lblPartner.TabIndex = 8
        Me.lblPartner.Text = "Partner"
        '
        'txtPartner
        '
        Me.txtPartner.Location = New System.Drawing.Point(140, 123)
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(380, 21)
        Me.txtPartner.TabIndex = 9
        Me.txtPartner.MaxLength = 150
        '
        'lblPriorita
        '
        Me.lblPriorita.Location = New System.Drawing.Point(13, 150)
        Me.lblPriorita.Name = "lblPriorita"
        Me.lblPriorita.Size = New System.Drawing.Size(120, 21)
        Me.lblPriorita.TabIndex = 10
        Me.lblPriorita.Text = "Priorita"
        '
        'cboPriorita
        '
        Me.cboPriorita.Location = New System.Drawing.Point(140, 150)
        Me.cboPriorita.Name = "cboPriorita"
        Me.cboPriorita.Size = New System.Drawing.Size(380, 21)
        Me.cboPriorita.TabIndex = 11
        Me.cboPriorita.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblVyuziti
        '
        Me.lblVyuziti.Location = New System.Drawing.Point(13, 177)
        Me.lblVyuziti.Name = "lblVyuziti"
        Me.lblVyuziti.Size = New System.Drawing.Size(120, 21)
        Me.lblVyuziti.TabIndex = 12
        Me.lblVyuziti.Text = "Využití času"
        '
        'cboVyuziti
        '
        Me.cboVyuziti.Location = New System.Drawing.Point(140, 177)
        Me.cboVyuziti.Name = "cboVyuziti"
        Me.cboVyuziti.Size = New System.Drawing.Size(380, 21)
        Me.cboVyuziti.TabIndex = 13
        Me.cboVyuziti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblZdroje
        '
        Me.lblZdroje.Location = New System.Drawing.Point(13, 204)
        Me.lblZdroje.Name = "lblZdroje"
        Me.lblZdroje.Size = New System.Drawing.Size(120, 21)
        Me.lblZdroje.TabIndex = 14
        Me.lblZdroje.Text = "Přiřazeno"
        '
        'cboZdroje
        '
        Me.cboZdroje.Location = New System.Drawing.Point(140, 204)
        Me.cboZdroje.Name = "cboZdroje"
        Me.cboZdroje.Size = New System.Drawing.Size(380, 21)
        Me.cboZdroje.TabIndex = 15
        Me.cboZdroje.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblPopis
        '
        Me.lblPopis.Location = New System.Drawing.Point(13, 231)
        Me.lblPopis.Name = "lblPopis"
        Me.lblPopis.Size = New System.Drawing.Size(120, 21)
        Me.lblPopis.TabIndex = 16
        Me.lblPopis.Text = "Popis"
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(140, 231)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(380, 90)
        Me.txtPopis.TabIndex = 17
        Me.txtPopis.Multiline = True
        Me.txtPopis.MaxLength = 800
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 338)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 49)
        Me.Panel1.TabIndex = 30
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(456, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(378, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'frmAddEvent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 387)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.lblFinish)
        Me.Controls.Add(Me.dtFinish)
        Me.Controls.Add(Me.lblNazev)
        Me.Controls.Add(Me.txtNazev)
        Me.Controls.Add(Me.lblSkupina)
        Me.Controls.Add(Me.cboSkupina)
        Me.Controls.Add(Me.lblPartner)
        Me.Controls.Add(Me.txtPartner)
        Me.Controls.Add(Me.lblPriorita)
        Me.Controls.Add(Me.cboPriorita)
        Me.Controls.Add(Me.lblVyuziti)
        Me.Controls.Add(Me.cboVyuziti)
        Me.Controls.Add(Me.lblZdroje)
        Me.Controls.Add(Me.cboZdroje)
        Me.Controls.Add(Me.lblPopis)
        Me.Controls.Add(Me.txtPopis)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddEvent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Událost"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPriorita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVyuziti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStart As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblFinish As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtFinish As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSkupina As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblPartner As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblPriorita As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPriorita As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblVyuziti As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboVyuziti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblZdroje As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboZdroje As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblPopis As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
End Class
