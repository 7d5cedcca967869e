<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecurrency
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
        Me.lblTyp = New Infragistics.Win.Misc.UltraLabel()
        Me.cboTyp = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblInterval = New Infragistics.Win.Misc.UltraLabel()
        Me.nmInterval = New System.Windows.Forms.NumericUpDown()
        Me.lblPocet = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPocet = New System.Windows.Forms.NumericUpDown()
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnZrusitOpakovani = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1.SuspendLayout()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(13, 15)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(150, 21)
        Me.lblStart.TabIndex = 0
        Me.lblStart.Text = "První opakování"
        '
        'dtStart
        '
        Me.dtStart.Location = New System.Drawing.Point(170, 15)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(150, 21)
        Me.dtStart.TabIndex = 1
        '
        'lblTyp
        '
        Me.lblTyp.Location = New System.Drawing.Point(13, 42)
        Me.lblTyp.Name = "lblTyp"
        Me.lblTyp.Size = New System.Drawing.Size(150, 21)
        Me.lblTyp.TabIndex = 2
        Me.lblTyp.Text = "Opakovat"
        '
        'cboTyp
        '
        Me.cboTyp.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboTyp.Location = New System.Drawing.Point(170, 42)
        Me.cboTyp.Name = "cboTyp"
        Me.cboTyp.Size = New System.Drawing.Size(150, 21)
        Me.cboTyp.TabIndex = 3
        '
        'lblInterval
        '
        Me.lblInterval.Location = New System.Drawing.Point(13, 69)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(150, 21)
        Me.lblInterval.TabIndex = 4
        Me.lblInterval.Text = "Interval (každý n-tý)"
        '
        'nmInterval
        '
        Me.nmInterval.Location = New System.Drawing.Point(170, 69)
        Me.nmInterval.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nmInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmInterval.Name = "nmInterval"
        Me.nmInterval.Size = New System.Drawing.Size(80, 21)
        Me.nmInterval.TabIndex = 5
        Me.nmInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPocet
        '
        Me.lblPocet.Location = New System.Drawing.Point(13, 96)
        Me.lblPocet.Name = "lblPocet"
        Me.lblPocet.Size = New System.Drawing.Size(150, 21)
        Me.lblPocet.TabIndex = 6
        Me.lblPocet.Text = "Počet opakování"
        '
        'nmPocet
        '
        Me.nmPocet.Location = New System.Drawing.Point(170, 96)
        Me.nmPocet.Maximum = New Decimal(New Integer() {366, 0, 0, 0})
        Me.nmPocet.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmPocet.Name = "nmPocet"
        Me.nmPocet.Size = New System.Drawing.Size(80, 21)
        Me.nmPocet.TabIndex = 7
        Me.nmPocet.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(13, 126)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(420, 21)
        Me.lblInfo.TabIndex = 8
        Me.lblInfo.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnZrusitOpakovani)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 160)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 49)
        Me.Panel1.TabIndex = 9
        '
        'btnZrusitOpakovani
        '
        Me.btnZrusitOpakovani.Location = New System.Drawing.Point(12, 12)
        Me.btnZrusitOpakovani.Name = "btnZrusitOpakovani"
        Me.btnZrusitOpakovani.Size = New System.Drawing.Size(130, 25)
        Me.btnZrusitOpakovani.TabIndex = 2
        Me.btnZrusitOpakovani.Text = "Zrušit opakování"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(366, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(288, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'frmRecurrency
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 209)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.nmPocet)
        Me.Controls.Add(Me.lblPocet)
        Me.Controls.Add(Me.nmInterval)
        Me.Controls.Add(Me.lblInterval)
        Me.Controls.Add(Me.cboTyp)
        Me.Controls.Add(Me.lblTyp)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecurrency"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opakování úlohy"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPocet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStart As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblTyp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboTyp As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblInterval As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPocet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPocet As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnZrusitOpakovani As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
End Class
