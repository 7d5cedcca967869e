Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tester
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.nm_CastkaOd = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboStat = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboDoprava = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Button1 = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDoprava, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'nm_CastkaOd
        '
        Me.nm_CastkaOd.AutoSize = False
        Me.nm_CastkaOd.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.nm_CastkaOd.FormatString = "## ### ##0.00"
        Me.nm_CastkaOd.Location = New System.Drawing.Point(196, 46)
        Me.nm_CastkaOd.MaskInput = "nnnnnnnn.nn"
        Me.nm_CastkaOd.Name = "nm_CastkaOd"
        Me.nm_CastkaOd.PromptChar = " "c
        Me.nm_CastkaOd.Size = New System.Drawing.Size(84, 19)
        Me.nm_CastkaOd.TabIndex = 119
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Location = New System.Drawing.Point(12, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 16)
        Me.Label2.TabIndex = 117
        Me.Label2.Tag = "<LS:1380#>"
        Me.Label2.Text = "Stát odběratele je :"
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 16)
        Me.Label1.TabIndex = 116
        Me.Label1.Tag = "<LS:1379#>"
        Me.Label1.Text = "Doprava je :"
        '
        'CboStat
        '
        Me.CboStat.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboStat.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboStat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboStat.Location = New System.Drawing.Point(196, 26)
        Me.CboStat.Name = "CboStat"
        Me.CboStat.Size = New System.Drawing.Size(200, 19)
        Me.CboStat.TabIndex = 115
        '
        'cboDoprava
        '
        Me.cboDoprava.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.cboDoprava.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboDoprava.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDoprava.Location = New System.Drawing.Point(196, 6)
        Me.cboDoprava.Name = "cboDoprava"
        Me.cboDoprava.Size = New System.Drawing.Size(200, 19)
        Me.cboDoprava.TabIndex = 114
        '
        'Label4
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance3
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 16)
        Me.Label4.TabIndex = 118
        Me.Label4.Tag = "<LS:1381#>"
        Me.Label4.Text = "Částka dokladu je :"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(300, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 22)
        Me.Button1.TabIndex = 120
        Me.Button1.Tag = "<LS:1382#>"
        Me.Button1.Text = "Vyhodnotit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(308, 252)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 121
        Me.BtnStorno.Tag = "<LS:1384#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(388, 160)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "<LS:1383#>"
        Me.GroupBox1.Text = "Položky k zaúčtování"
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Location = New System.Drawing.Point(3, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(382, 130)
        Me.ListBox1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(50, 256)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(74, 20)
        Me.TextBox1.TabIndex = 123
        Me.TextBox1.Text = "3"
        '
        'Tester
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 284)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.nm_CastkaOd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CboStat)
        Me.Controls.Add(Me.cboDoprava)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Tester"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tester"
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDoprava, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nm_CastkaOd As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboStat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents cboDoprava As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Button1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
End Namespace
