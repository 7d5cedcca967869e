<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddDPHPrirazeni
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
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTypPolozky = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboCleneni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboCleneni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTypPolozky
        '
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Tahoma"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblTypPolozky.Appearance = Appearance25
        Me.lblTypPolozky.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTypPolozky.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTypPolozky.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypPolozky.Location = New System.Drawing.Point(116, 26)
        Me.lblTypPolozky.Name = "lblTypPolozky"
        Me.lblTypPolozky.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTypPolozky.Size = New System.Drawing.Size(407, 20)
        Me.lblTypPolozky.TabIndex = 372
        Me.lblTypPolozky.Text = "Podskupina :"
        '
        'UltraLabel2
        '
        Appearance21.FontData.Name = "Tahoma"
        Appearance21.TextHAlignAsString = "Right"
        Appearance21.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance21
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 52)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(86, 20)
        Me.UltraLabel2.TabIndex = 371
        Me.UltraLabel2.Text = "Členění DPH :"
        '
        'cboCleneni
        '
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Me.cboCleneni.Appearance = Appearance22
        Me.cboCleneni.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboCleneni.AutoSize = False
        Me.cboCleneni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboCleneni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cboCleneni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCleneni.Location = New System.Drawing.Point(116, 52)
        Me.cboCleneni.Name = "cboCleneni"
        Me.cboCleneni.Size = New System.Drawing.Size(407, 20)
        Me.cboCleneni.TabIndex = 370
        '
        'UltraLabel1
        '
        Appearance26.FontData.Name = "Tahoma"
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance26
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 26)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(86, 20)
        Me.UltraLabel1.TabIndex = 369
        Me.UltraLabel1.Text = "Typ položky :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 110)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 44)
        Me.Panel1.TabIndex = 368
        '
        'UltraLabel3
        '
        Appearance24.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance24.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel3.Appearance = Appearance24
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(563, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel3.UseAppStyling = True
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(481, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance23
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(403, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Text = "Uložit"
        '
        'AddDPHPrirazeni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(563, 154)
        Me.Controls.Add(Me.lblTypPolozky)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboCleneni)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddDPHPrirazeni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AddDPHPrirazeni"
        CType(Me.cboCleneni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblTypPolozky As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboCleneni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
End Class
