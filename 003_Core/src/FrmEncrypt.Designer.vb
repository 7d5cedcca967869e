<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmEncrypt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtKlic As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboAlgoritmus As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TxtKlic2 As Infragistics.Win.UltraWinEditors.UltraTextEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEncrypt))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtKlic = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtKlic2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CboAlgoritmus = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKlic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKlic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboAlgoritmus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Appearance4.TextHAlignAsString = "Left"
        Me.Label2.Appearance = Appearance4
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(80, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(266, 24)
        Me.Label2.TabIndex = 15
        Me.Label2.Tag = "<LS:149#>"
        Me.Label2.Text = "Šifrovací klíč"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(62, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'TxtKlic
        '
        Me.TxtKlic.Location = New System.Drawing.Point(184, 86)
        Me.TxtKlic.Name = "TxtKlic"
        Me.TxtKlic.Size = New System.Drawing.Size(162, 21)
        Me.TxtKlic.TabIndex = 13
        '
        'Label1
        '
        Appearance7.TextHAlignAsString = "Left"
        Me.Label1.Appearance = Appearance7
        Me.Label1.Location = New System.Drawing.Point(82, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 22)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = "<LS:150#>"
        Me.Label1.Text = "Zadejte klíč pro šifrování souboru"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(266, 138)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(82, 28)
        Me.BtnCancel.TabIndex = 11
        Me.BtnCancel.Tag = "<LS:155#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(180, 138)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 10
        Me.BtnOK.Tag = "<LS:154#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label3
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance5
        Me.Label3.Location = New System.Drawing.Point(82, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Tag = "<LS:152#>"
        Me.Label3.Text = "Klíč :"
        '
        'Label4
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance1
        Me.Label4.Location = New System.Drawing.Point(82, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Tag = "<LS:151#>"
        Me.Label4.Text = "Algoritmus :"
        '
        'Label5
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance8
        Me.Label5.Location = New System.Drawing.Point(82, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Tag = "<LS:153#>"
        Me.Label5.Text = "Klíč (potvrzení) :"
        '
        'TxtKlic2
        '
        Me.TxtKlic2.Location = New System.Drawing.Point(184, 108)
        Me.TxtKlic2.Name = "TxtKlic2"
        Me.TxtKlic2.Size = New System.Drawing.Size(162, 21)
        Me.TxtKlic2.TabIndex = 18
        '
        'CboAlgoritmus
        '
        Me.CboAlgoritmus.AutoSize = False
        Me.CboAlgoritmus.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.CboAlgoritmus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CboAlgoritmus.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboAlgoritmus.Location = New System.Drawing.Point(184, 62)
        Me.CboAlgoritmus.Name = "CboAlgoritmus"
        Me.CboAlgoritmus.Size = New System.Drawing.Size(162, 22)
        Me.CboAlgoritmus.TabIndex = 294
        '
        'FrmEncrypt
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(354, 172)
        Me.Controls.Add(Me.CboAlgoritmus)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtKlic2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtKlic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmEncrypt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Šifrování souborů"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKlic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKlic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboAlgoritmus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
