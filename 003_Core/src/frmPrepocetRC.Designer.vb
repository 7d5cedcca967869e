<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrepocetRC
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
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance8 = New Infragistics.Win.Appearance
        Appearance6 = New Infragistics.Win.Appearance
        Appearance7 = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.cboZpusobVypoctu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.chkPouzitVzdy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblOmezeniNazev = New Infragistics.Win.Misc.UltraLabel
        Me.lblOmezeni = New Infragistics.Win.Misc.UltraLabel
        Me.pgState = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnPravidla = New Infragistics.Win.Misc.UltraButton
        Me.lblPravidloInfo = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.cboZpusobVypoctu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPouzitVzdy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 297)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(488, 44)
        Me.Panel1.TabIndex = 1
        '
        'UltraLabel2
        '
        Appearance15.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance15.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance15
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(488, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(406, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:36#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance17
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(328, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = ""
        Me.BtnOK.Text = "OK"
        '
        'cboZpusobVypoctu
        '
        Me.cboZpusobVypoctu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboZpusobVypoctu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cboZpusobVypoctu.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.cboZpusobVypoctu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboZpusobVypoctu.Location = New System.Drawing.Point(154, 40)
        Me.cboZpusobVypoctu.Name = "cboZpusobVypoctu"
        Me.cboZpusobVypoctu.Size = New System.Drawing.Size(317, 19)
        Me.cboZpusobVypoctu.TabIndex = 0
        Me.cboZpusobVypoctu.Tag = ""
        Me.cboZpusobVypoctu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel19
        '
        Appearance11.ForeColor = System.Drawing.Color.Black
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance11
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel19.Location = New System.Drawing.Point(16, 40)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(132, 19)
        Me.UltraLabel19.TabIndex = 390
        Me.UltraLabel19.Tag = ""
        Me.UltraLabel19.Text = "Alternativní pravidlo:"
        '
        'chkPouzitVzdy
        '
        Me.chkPouzitVzdy.Location = New System.Drawing.Point(154, 65)
        Me.chkPouzitVzdy.Name = "chkPouzitVzdy"
        Me.chkPouzitVzdy.Size = New System.Drawing.Size(317, 20)
        Me.chkPouzitVzdy.TabIndex = 391
        Me.chkPouzitVzdy.Text = "Vyždy použít alternativní pravidlo"
        '
        'lblOmezeniNazev
        '
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblOmezeniNazev.Appearance = Appearance16
        Me.lblOmezeniNazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOmezeniNazev.ForeColor = System.Drawing.Color.Gray
        Me.lblOmezeniNazev.Location = New System.Drawing.Point(16, 14)
        Me.lblOmezeniNazev.Name = "lblOmezeniNazev"
        Me.lblOmezeniNazev.Size = New System.Drawing.Size(132, 20)
        Me.lblOmezeniNazev.TabIndex = 392
        Me.lblOmezeniNazev.Tag = ""
        Me.lblOmezeniNazev.Text = "Omezení:"
        '
        'lblOmezeni
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.ForeColor = System.Drawing.Color.Black
        Appearance18.TextHAlignAsString = "Left"
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblOmezeni.Appearance = Appearance18
        Me.lblOmezeni.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOmezeni.ForeColor = System.Drawing.Color.Gray
        Me.lblOmezeni.Location = New System.Drawing.Point(154, 14)
        Me.lblOmezeni.Name = "lblOmezeni"
        Me.lblOmezeni.Size = New System.Drawing.Size(260, 20)
        Me.lblOmezeni.TabIndex = 393
        Me.lblOmezeni.Tag = ""
        Me.lblOmezeni.Text = "Omezení"
        '
        'pgState
        '
        Me.pgState.Location = New System.Drawing.Point(154, 253)
        Me.pgState.Name = "pgState"
        Me.pgState.Size = New System.Drawing.Size(317, 23)
        Me.pgState.TabIndex = 394
        Me.pgState.Text = "[Formatted]"
        Me.pgState.Visible = False
        '
        'lblInfo
        '
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblInfo.Appearance = Appearance8
        Me.lblInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInfo.ForeColor = System.Drawing.Color.Gray
        Me.lblInfo.Location = New System.Drawing.Point(154, 231)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(317, 20)
        Me.lblInfo.TabIndex = 395
        Me.lblInfo.Tag = ""
        Me.lblInfo.Text = "Infoi"
        Me.lblInfo.Visible = False
        '
        'UltraLabel1
        '
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.Image = Global.Core.My.Resources.Resources.Info_161
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance6.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel1.Location = New System.Drawing.Point(154, 91)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(317, 47)
        Me.UltraLabel1.TabIndex = 396
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Volba vždy použít tot pravidlo znamená, že nebudou pro různé karty použita předna" & _
            "stavená pravidla ale všechny budou přepočítány tímto zvoleným pravidlem"
        '
        'btnPravidla
        '
        Me.btnPravidla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPravidla.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnPravidla.Location = New System.Drawing.Point(335, 196)
        Me.btnPravidla.Name = "btnPravidla"
        Me.btnPravidla.Size = New System.Drawing.Size(136, 25)
        Me.btnPravidla.TabIndex = 397
        Me.btnPravidla.Tag = ""
        Me.btnPravidla.Text = "Nastavení pravidel RC"
        '
        'lblPravidloInfo
        '
        Appearance7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Appearance7.BorderColor = System.Drawing.Color.Gold
        Appearance7.Image = Global.Core.My.Resources.Resources.Info_161
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblPravidloInfo.Appearance = Appearance7
        Me.lblPravidloInfo.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.lblPravidloInfo.Location = New System.Drawing.Point(154, 144)
        Me.lblPravidloInfo.Name = "lblPravidloInfo"
        Me.lblPravidloInfo.Size = New System.Drawing.Size(317, 48)
        Me.lblPravidloInfo.TabIndex = 398
        Me.lblPravidloInfo.Text = "Vynutit použití alternativního pravidla lze pouze u vybrané skupiny karet. Tuto vo" & _
            "lbu není možné aplikovat na vybranou část struktury katalogu zboží."
        Me.lblPravidloInfo.Visible = False
        '
        'frmPrepocetRC
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(488, 341)
        Me.Controls.Add(Me.lblPravidloInfo)
        Me.Controls.Add(Me.btnPravidla)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pgState)
        Me.Controls.Add(Me.lblOmezeni)
        Me.Controls.Add(Me.lblOmezeniNazev)
        Me.Controls.Add(Me.chkPouzitVzdy)
        Me.Controls.Add(Me.UltraLabel19)
        Me.Controls.Add(Me.cboZpusobVypoctu)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrepocetRC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Přepočet nákupní/referenční ceny skupiny"
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboZpusobVypoctu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPouzitVzdy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboZpusobVypoctu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPouzitVzdy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblOmezeniNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOmezeni As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgState As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnPravidla As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPravidloInfo As Infragistics.Win.Misc.UltraLabel
End Class
