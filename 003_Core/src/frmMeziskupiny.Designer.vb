<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeziskupiny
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
		Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.CtlMeziskupiny1 = New Core.ctlMeziskupiny
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
		Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'CtlMeziskupiny1
		'
		Me.CtlMeziskupiny1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CtlMeziskupiny1.Location = New System.Drawing.Point(0, 0)
		Me.CtlMeziskupiny1.Name = "CtlMeziskupiny1"
		Me.CtlMeziskupiny1.Size = New System.Drawing.Size(614, 354)
		Me.CtlMeziskupiny1.TabIndex = 0
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
		Me.Panel1.Controls.Add(Me.UltraLabel2)
		Me.Panel1.Controls.Add(Me.BtnStorno)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 354)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(614, 44)
		Me.Panel1.TabIndex = 4
		'
		'UltraLabel2
		'
		Appearance51.BackColor = System.Drawing.Color.DeepSkyBlue
		Appearance51.BackColor2 = System.Drawing.Color.SteelBlue
		Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.UltraLabel2.Appearance = Appearance51
		Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
		Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
		Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
		Me.UltraLabel2.Name = "UltraLabel2"
		Me.UltraLabel2.Size = New System.Drawing.Size(614, 1)
		Me.UltraLabel2.TabIndex = 8
		Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
		Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
		Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'BtnStorno
		'
		Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnStorno.Location = New System.Drawing.Point(530, 9)
		Me.BtnStorno.Name = "BtnStorno"
		Me.BtnStorno.ShowOutline = False
		Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
		Me.BtnStorno.TabIndex = 1
		Me.BtnStorno.Tag = ""
		Me.BtnStorno.Text = "Zavřít"
		'
		'frmMeziskupiny
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.BtnStorno
		Me.ClientSize = New System.Drawing.Size(614, 398)
		Me.Controls.Add(Me.CtlMeziskupiny1)
		Me.Controls.Add(Me.Panel1)
		Me.Name = "frmMeziskupiny"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Meziskupiny"
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CtlMeziskupiny1 As Core.ctlMeziskupiny
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
End Class
