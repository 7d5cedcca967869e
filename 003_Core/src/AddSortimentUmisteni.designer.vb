<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddSortimentUmisteni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPoradi As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents CboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents CboSortiment As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboPatro As Infragistics.Win.UltraWinEditors.UltraComboEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPoradi = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CboSortiment = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CboPatro = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmPoradi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPatro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(314, 118)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 7
        Me.BtnStorno.Tag = "<LS:3070#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(230, 118)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Tag = "<LS:3069#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label7
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance1
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(172, 18)
        Me.Label7.TabIndex = 295
        Me.Label7.Tag = "<LS:3066#>"
        Me.Label7.Text = "Sklad :"
        '
        'Label9
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance2
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(10, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(172, 18)
        Me.Label9.TabIndex = 298
        Me.Label9.Tag = "<LS:3067#>"
        Me.Label9.Text = "Sortiment :"
        '
        'nmPoradi
        '
        Me.nmPoradi.Location = New System.Drawing.Point(184, 70)
        Me.nmPoradi.Name = "nmPoradi"
        Me.nmPoradi.Size = New System.Drawing.Size(60, 21)
        Me.nmPoradi.TabIndex = 300
        Me.nmPoradi.Text = "0"
        '
        'Label8
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance8
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(172, 20)
        Me.Label8.TabIndex = 301
        Me.Label8.Tag = "<LS:3068#>"
        Me.Label8.Text = "Pořadové číslo ve skladu :"
        '
        'CboSklad
        '
        Me.CboSklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.CboSklad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005
        Me.CboSklad.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboSklad.Location = New System.Drawing.Point(184, 30)
        Me.CboSklad.MaxDropDownItems = 15
        Me.CboSklad.Name = "CboSklad"
        Me.CboSklad.Size = New System.Drawing.Size(208, 19)
        Me.CboSklad.TabIndex = 306
        '
        'CboSortiment
        '
        Me.CboSortiment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.CboSortiment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005
        Me.CboSortiment.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboSortiment.Location = New System.Drawing.Point(184, 50)
        Me.CboSortiment.MaxDropDownItems = 15
        Me.CboSortiment.Name = "CboSortiment"
        Me.CboSortiment.Size = New System.Drawing.Size(208, 19)
        Me.CboSortiment.TabIndex = 307
        '
        'CboPatro
        '
        Me.CboPatro.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.CboPatro.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005
        Me.CboPatro.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboPatro.Location = New System.Drawing.Point(184, 10)
        Me.CboPatro.MaxDropDownItems = 15
        Me.CboPatro.Name = "CboPatro"
        Me.CboPatro.Size = New System.Drawing.Size(208, 19)
        Me.CboPatro.TabIndex = 309
        '
        'Label1
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance9
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(172, 18)
        Me.Label1.TabIndex = 308
        Me.Label1.Tag = "<LS:3065#>"
        Me.Label1.Text = "Podlaží  :"
        '
        'AddSortimentUmisteni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(402, 152)
        Me.Controls.Add(Me.CboPatro)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CboSortiment)
        Me.Controls.Add(Me.CboSklad)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.nmPoradi)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnStorno)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddSortimentUmisteni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Umístění sortimentu ve skladu"
        CType(Me.nmPoradi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPatro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
