<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyPriceSetting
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
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkKopirovatCenHladinu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkKopirovatSlevyMarze = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkKopirovatZpusobVypoctu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkKopirovatRefakturaci = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCopyFrom = New Infragistics.Win.Misc.UltraLabel()
        Me.btnShowPriceSetting = New Infragistics.Win.Misc.UltraButton()
        Me.lblIdsToCopy = New Infragistics.Win.Misc.UltraLabel()
        Me.pgCopy = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.Panel6.SuspendLayout()
        CType(Me.chkKopirovatCenHladinu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKopirovatSlevyMarze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKopirovatZpusobVypoctu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKopirovatRefakturaci, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 284)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(489, 44)
        Me.Panel6.TabIndex = 431
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(407, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 2
        Me.BtnStorno.Tag = "<LS:872#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.ImageHAlign = CType(1, Infragistics.Win.HAlign)
        Me.BtnOK.Appearance = Appearance7
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(329, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Tag = ""
        Me.BtnOK.Text = "OK"
        '
        'UltraLabel7
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance11
        Me.UltraLabel7.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(489, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkKopirovatCenHladinu
        '
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.chkKopirovatCenHladinu.Appearance = Appearance12
        Me.chkKopirovatCenHladinu.Checked = True
        Me.chkKopirovatCenHladinu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKopirovatCenHladinu.Location = New System.Drawing.Point(148, 118)
        Me.chkKopirovatCenHladinu.Name = "chkKopirovatCenHladinu"
        Me.chkKopirovatCenHladinu.Size = New System.Drawing.Size(335, 21)
        Me.chkKopirovatCenHladinu.TabIndex = 432
        Me.chkKopirovatCenHladinu.Text = "Kopírovat nastavení cenové hladiny"
        '
        'chkKopirovatSlevyMarze
        '
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.chkKopirovatSlevyMarze.Appearance = Appearance13
        Me.chkKopirovatSlevyMarze.Checked = True
        Me.chkKopirovatSlevyMarze.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKopirovatSlevyMarze.Location = New System.Drawing.Point(148, 145)
        Me.chkKopirovatSlevyMarze.Name = "chkKopirovatSlevyMarze"
        Me.chkKopirovatSlevyMarze.Size = New System.Drawing.Size(335, 21)
        Me.chkKopirovatSlevyMarze.TabIndex = 433
        Me.chkKopirovatSlevyMarze.Text = "Kopírovat dodatečné slevy"
        '
        'chkKopirovatZpusobVypoctu
        '
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Middle"
        Me.chkKopirovatZpusobVypoctu.Appearance = Appearance9
        Me.chkKopirovatZpusobVypoctu.Checked = True
        Me.chkKopirovatZpusobVypoctu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKopirovatZpusobVypoctu.Location = New System.Drawing.Point(148, 91)
        Me.chkKopirovatZpusobVypoctu.Name = "chkKopirovatZpusobVypoctu"
        Me.chkKopirovatZpusobVypoctu.Size = New System.Drawing.Size(335, 21)
        Me.chkKopirovatZpusobVypoctu.TabIndex = 434
        Me.chkKopirovatZpusobVypoctu.Text = "Kopírovat způsob výpočtu cen (NC/MOC)"
        '
        'chkKopirovatRefakturaci
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.chkKopirovatRefakturaci.Appearance = Appearance1
        Me.chkKopirovatRefakturaci.Checked = True
        Me.chkKopirovatRefakturaci.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKopirovatRefakturaci.Location = New System.Drawing.Point(148, 172)
        Me.chkKopirovatRefakturaci.Name = "chkKopirovatRefakturaci"
        Me.chkKopirovatRefakturaci.Size = New System.Drawing.Size(335, 21)
        Me.chkKopirovatRefakturaci.TabIndex = 435
        Me.chkKopirovatRefakturaci.Text = "Kopírovat nastavení refakturace"
        '
        'Label7
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label7.Appearance = Appearance2
        Me.Label7.Location = New System.Drawing.Point(38, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 436
        Me.Label7.Tag = ""
        Me.Label7.Text = "Kopírovat od:"
        '
        'lblCopyFrom
        '
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblCopyFrom.Appearance = Appearance16
        Me.lblCopyFrom.Location = New System.Drawing.Point(148, 23)
        Me.lblCopyFrom.Name = "lblCopyFrom"
        Me.lblCopyFrom.Size = New System.Drawing.Size(274, 20)
        Me.lblCopyFrom.TabIndex = 437
        Me.lblCopyFrom.Tag = ""
        Me.lblCopyFrom.Text = "---"
        '
        'btnShowPriceSetting
        '
        Me.btnShowPriceSetting.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnShowPriceSetting.ForeColor = System.Drawing.Color.Black
        Me.btnShowPriceSetting.Location = New System.Drawing.Point(148, 49)
        Me.btnShowPriceSetting.Name = "btnShowPriceSetting"
        Me.btnShowPriceSetting.Size = New System.Drawing.Size(148, 25)
        Me.btnShowPriceSetting.TabIndex = 438
        Me.btnShowPriceSetting.Tag = ""
        Me.btnShowPriceSetting.Text = "Ukázat nastavení cen"
        '
        'lblIdsToCopy
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblIdsToCopy.Appearance = Appearance3
        Me.lblIdsToCopy.Location = New System.Drawing.Point(148, 199)
        Me.lblIdsToCopy.Name = "lblIdsToCopy"
        Me.lblIdsToCopy.Size = New System.Drawing.Size(350, 20)
        Me.lblIdsToCopy.TabIndex = 439
        Me.lblIdsToCopy.Tag = ""
        Me.lblIdsToCopy.Text = "---"
        '
        'pgCopy
        '
        Me.pgCopy.Location = New System.Drawing.Point(148, 225)
        Me.pgCopy.Name = "pgCopy"
        Me.pgCopy.Size = New System.Drawing.Size(274, 23)
        Me.pgCopy.TabIndex = 9
        Me.pgCopy.Text = "[Formatted]"
        Me.pgCopy.Visible = False
        '
        'frmCopyPriceSetting
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(489, 328)
        Me.Controls.Add(Me.pgCopy)
        Me.Controls.Add(Me.lblIdsToCopy)
        Me.Controls.Add(Me.btnShowPriceSetting)
        Me.Controls.Add(Me.lblCopyFrom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkKopirovatRefakturaci)
        Me.Controls.Add(Me.chkKopirovatZpusobVypoctu)
        Me.Controls.Add(Me.chkKopirovatSlevyMarze)
        Me.Controls.Add(Me.chkKopirovatCenHladinu)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCopyPriceSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kopírovat nastavení cen"
        Me.Panel6.ResumeLayout(False)
        CType(Me.chkKopirovatCenHladinu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKopirovatSlevyMarze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKopirovatZpusobVypoctu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKopirovatRefakturaci, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkKopirovatCenHladinu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkKopirovatSlevyMarze As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkKopirovatZpusobVypoctu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkKopirovatRefakturaci As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCopyFrom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnShowPriceSetting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblIdsToCopy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgCopy As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
End Class
