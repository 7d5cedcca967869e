<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVolbaTypuDokladu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboTypDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVolbaTypuDokladu))
		Dim UltraLabelAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.CboTypDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
		Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
		Me.BtnOK = New Infragistics.Win.Misc.UltraButton
		Me.Label1 = New Infragistics.Win.Misc.UltraLabel
		CType(Me.CboTypDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CboTypDokladu
		'
		Me.CboTypDokladu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.CboTypDokladu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
		Me.CboTypDokladu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
		Me.CboTypDokladu.Location = New System.Drawing.Point(138, 20)
		Me.CboTypDokladu.Name = "CboTypDokladu"
		Me.CboTypDokladu.Size = New System.Drawing.Size(274, 19)
		Me.CboTypDokladu.TabIndex = 316
		'
		'BtnStorno
		'
		Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnStorno.ForeColor = System.Drawing.Color.Black
		Me.BtnStorno.Location = New System.Drawing.Point(324, 68)
		Me.BtnStorno.Name = "BtnStorno"
		Me.BtnStorno.Size = New System.Drawing.Size(88, 26)
		Me.BtnStorno.TabIndex = 315
		Me.BtnStorno.Tag = "<LS:145#>"
		Me.BtnStorno.Text = "Zavřít"
		'
		'BtnOK
		'
		Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance11.Image = CType(resources.GetObject("Appearance1.Image"), Object)
		Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
		Me.BtnOK.Appearance = Appearance11
		Me.BtnOK.ForeColor = System.Drawing.Color.Black
		Me.BtnOK.Location = New System.Drawing.Point(230, 68)
		Me.BtnOK.Name = "BtnOK"
		Me.BtnOK.Size = New System.Drawing.Size(88, 26)
		Me.BtnOK.TabIndex = 314
		Me.BtnOK.Tag = "<LS:144#>"
		Me.BtnOK.Text = "Vybrat"
		'
		'Label1
		'
		UltraLabelAppearance1.TextHAlignAsString = "Right"
		Me.Label1.Appearance = UltraLabelAppearance1
		Me.Label1.Location = New System.Drawing.Point(8, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(128, 20)
		Me.Label1.TabIndex = 317
		Me.Label1.Tag = "<LS:143#>"
		Me.Label1.Text = "Volba typu dokladu :"
		'
		'FrmVolbaTypuDokladu
		'
		Me.AcceptButton = Me.BtnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.BtnStorno
		Me.ClientSize = New System.Drawing.Size(420, 100)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.CboTypDokladu)
		Me.Controls.Add(Me.BtnStorno)
		Me.Controls.Add(Me.BtnOK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "FrmVolbaTypuDokladu"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Volba typu dokladu"
		CType(Me.CboTypDokladu, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
