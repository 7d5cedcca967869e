Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetAutomatickeUzamykaniObdobi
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
        Me.chkPouzivatAutomatickeUzamykani = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmAutomatickeUzamykaniPocetDnu = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboUzamykatDobropisyDle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.nmAutomatickeUzamykaniPocetDnu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUzamykatDobropisyDle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPouzivatAutomatickeUzamykani
        '
        Me.chkPouzivatAutomatickeUzamykani.Location = New System.Drawing.Point(28, 16)
        Me.chkPouzivatAutomatickeUzamykani.Name = "chkPouzivatAutomatickeUzamykani"
        Me.chkPouzivatAutomatickeUzamykani.Size = New System.Drawing.Size(256, 20)
        Me.chkPouzivatAutomatickeUzamykani.TabIndex = 0
        Me.chkPouzivatAutomatickeUzamykani.Tag = "<LS:1023#>"
        Me.chkPouzivatAutomatickeUzamykani.Text = "Používat automatické uzamykání období"
        '
        'nmAutomatickeUzamykaniPocetDnu
        '
        Me.nmAutomatickeUzamykaniPocetDnu.Location = New System.Drawing.Point(271, 42)
        Me.nmAutomatickeUzamykaniPocetDnu.MaxValue = 100
        Me.nmAutomatickeUzamykaniPocetDnu.MinValue = 0
        Me.nmAutomatickeUzamykaniPocetDnu.Name = "nmAutomatickeUzamykaniPocetDnu"
        Me.nmAutomatickeUzamykaniPocetDnu.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmAutomatickeUzamykaniPocetDnu.Size = New System.Drawing.Size(100, 21)
        Me.nmAutomatickeUzamykaniPocetDnu.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmAutomatickeUzamykaniPocetDnu.TabIndex = 1
        Me.nmAutomatickeUzamykaniPocetDnu.Value = 100
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(48, 46)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(216, 14)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Tag = "<LS:1024#>"
        Me.UltraLabel1.Text = "Uzamykat období po uplynutí (počet dnů) :"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(93, 78)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(171, 14)
        Me.UltraLabel2.TabIndex = 3
        Me.UltraLabel2.Tag = "<LS:1025#>"
        Me.UltraLabel2.Text = "Uzamykat vydané dobropisy dle :"
        '
        'cboUzamykatDobropisyDle
        '
        Me.cboUzamykatDobropisyDle.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboUzamykatDobropisyDle.Location = New System.Drawing.Point(271, 71)
        Me.cboUzamykatDobropisyDle.Name = "cboUzamykatDobropisyDle"
        Me.cboUzamykatDobropisyDle.Size = New System.Drawing.Size(234, 21)
        Me.cboUzamykatDobropisyDle.TabIndex = 4
        '
        'sctlSetAutomatickeUzamykaniObdobi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.cboUzamykatDobropisyDle)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.nmAutomatickeUzamykaniPocetDnu)
        Me.Controls.Add(Me.chkPouzivatAutomatickeUzamykani)
        Me.Name = "sctlSetAutomatickeUzamykaniObdobi"
        Me.Size = New System.Drawing.Size(639, 346)
        CType(Me.nmAutomatickeUzamykaniPocetDnu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUzamykatDobropisyDle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPouzivatAutomatickeUzamykani As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmAutomatickeUzamykaniPocetDnu As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboUzamykatDobropisyDle As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
End Namespace
