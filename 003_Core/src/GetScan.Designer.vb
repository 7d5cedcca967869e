<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetScan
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblText = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.LblSlozka = New Infragistics.Win.Misc.UltraLabel
        Me.LblStav = New Infragistics.Win.Misc.UltraLabel
        Me.TxtSoubor = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnStart = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStopSave = New Infragistics.Win.Misc.UltraButton
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.LblStranky = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CboScanner = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CboRozliseni = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CboBarvy = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.TxtSoubor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CboScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboRozliseni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboBarvy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(92, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(406, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "<LS:240#>"
        Me.Label1.Text = "Skenovat do souboru"
        '
        'LblText
        '
        Me.LblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblText.ForeColor = System.Drawing.Color.Gray
        Me.LblText.Location = New System.Drawing.Point(96, 32)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(402, 39)
        Me.LblText.TabIndex = 2
        Me.LblText.Text = "Label2"
        '
        'Label3
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance2
        Me.Label3.Location = New System.Drawing.Point(20, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Tag = "<LS:242#>"
        Me.Label3.Text = "Aktuální složka :"
        '
        'Label4
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance4
        Me.Label4.Location = New System.Drawing.Point(19, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Tag = "<LS:243#>"
        Me.Label4.Text = "Název souboru :"
        '
        'Label5
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance3
        Me.Label5.Location = New System.Drawing.Point(20, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Tag = "<LS:248#>"
        Me.Label5.Text = "Aktuální stav :"
        '
        'LblSlozka
        '
        Appearance6.TextHAlignAsString = "Left"
        Me.LblSlozka.Appearance = Appearance6
        Me.LblSlozka.Location = New System.Drawing.Point(189, 16)
        Me.LblSlozka.Name = "LblSlozka"
        Me.LblSlozka.Size = New System.Drawing.Size(278, 20)
        Me.LblSlozka.TabIndex = 6
        '
        'LblStav
        '
        Appearance7.TextHAlignAsString = "Left"
        Me.LblStav.Appearance = Appearance7
        Me.LblStav.Location = New System.Drawing.Point(189, 16)
        Me.LblStav.Name = "LblStav"
        Me.LblStav.Size = New System.Drawing.Size(289, 20)
        Me.LblStav.TabIndex = 7
        '
        'TxtSoubor
        '
        Me.TxtSoubor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtSoubor.Location = New System.Drawing.Point(192, 39)
        Me.TxtSoubor.Name = "TxtSoubor"
        Me.TxtSoubor.Size = New System.Drawing.Size(286, 19)
        Me.TxtSoubor.TabIndex = 8
        '
        'BtnStart
        '
        Me.BtnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStart.Location = New System.Drawing.Point(223, 310)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(87, 26)
        Me.BtnStart.TabIndex = 9
        Me.BtnStart.Tag = "<LS:250#>"
        Me.BtnStart.Text = "Skenovat"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LblText)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(510, 76)
        Me.Panel1.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = My.Resources.Resources.Scanner_48
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(83, 74)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 74)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(510, 2)
        Me.UltraLabel1.TabIndex = 3
        '
        'BtnStopSave
        '
        Me.BtnStopSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStopSave.Location = New System.Drawing.Point(316, 310)
        Me.BtnStopSave.Name = "BtnStopSave"
        Me.BtnStopSave.Size = New System.Drawing.Size(87, 26)
        Me.BtnStopSave.TabIndex = 11
        Me.BtnStopSave.Tag = "<LS:251#>"
        Me.BtnStopSave.Text = "Uložit"
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(409, 310)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(87, 26)
        Me.BtnClose.TabIndex = 12
        Me.BtnClose.Tag = "<LS:252#>"
        Me.BtnClose.Text = "Zavřít"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Tag = "<LS:249#>"
        Me.Label2.Text = "Počet naskenovaných stránek :"
        '
        'LblStranky
        '
        Appearance9.TextHAlignAsString = "Left"
        Me.LblStranky.Appearance = Appearance9
        Me.LblStranky.Location = New System.Drawing.Point(189, 36)
        Me.LblStranky.Name = "LblStranky"
        Me.LblStranky.Size = New System.Drawing.Size(289, 20)
        Me.LblStranky.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LblStranky)
        Me.GroupBox1.Controls.Add(Me.LblStav)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 239)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(484, 65)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "<LS:247#>"
        Me.GroupBox1.Text = "Informace o stavu"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.CboScanner)
        Me.GroupBox2.Controls.Add(Me.CboRozliseni)
        Me.GroupBox2.Controls.Add(Me.CboBarvy)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TxtSoubor)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.LblSlozka)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(12, 87)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(485, 146)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "<LS:241#>"
        Me.GroupBox2.Text = "Nastavení skenování"
        '
        'CboScanner
        '
        Me.CboScanner.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboScanner.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CboScanner.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboScanner.Location = New System.Drawing.Point(192, 118)
        Me.CboScanner.Name = "CboScanner"
        Me.CboScanner.Size = New System.Drawing.Size(286, 19)
        Me.CboScanner.TabIndex = 14
        '
        'CboRozliseni
        '
        Me.CboRozliseni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboRozliseni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CboRozliseni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboRozliseni.Location = New System.Drawing.Point(192, 91)
        Me.CboRozliseni.Name = "CboRozliseni"
        Me.CboRozliseni.Size = New System.Drawing.Size(286, 19)
        Me.CboRozliseni.TabIndex = 13
        '
        'CboBarvy
        '
        Me.CboBarvy.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboBarvy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CboBarvy.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboBarvy.Location = New System.Drawing.Point(192, 64)
        Me.CboBarvy.Name = "CboBarvy"
        Me.CboBarvy.Size = New System.Drawing.Size(286, 19)
        Me.CboBarvy.TabIndex = 12
        '
        'Label8
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance5
        Me.Label8.Location = New System.Drawing.Point(20, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(163, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Tag = "<LS:246#>"
        Me.Label8.Text = "Zařízení (skener)  :"
        '
        'Label7
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance8
        Me.Label7.Location = New System.Drawing.Point(19, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Tag = "<LS:245#>"
        Me.Label7.Text = "Rozlišení (DPI)  :"
        '
        'Label6
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance10
        Me.Label6.Location = New System.Drawing.Point(19, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(163, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Tag = "<LS:244#>"
        Me.Label6.Text = "Barevná hloubka :"
        '
        'GetScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 345)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnStopSave)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GetScan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skenování souboru"
        CType(Me.TxtSoubor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.CboScanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboRozliseni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboBarvy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSlozka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStav As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtSoubor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStopSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStranky As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboRozliseni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboBarvy As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboScanner As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
