<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportDetail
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.TxtNazevImportu = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtDatabaze = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtZacatek = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtKonec = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtUzivatel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtStav = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtProtokol = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.TxtNazevImportu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDatabaze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZacatek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKonec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUzivatel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.txtProtokol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(743, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 203
        Me.BtnStorno.Tag = "<LS:2538#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'TxtNazevImportu
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.TxtNazevImportu.Appearance = Appearance1
        Me.TxtNazevImportu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNazevImportu.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtNazevImportu.Location = New System.Drawing.Point(122, 8)
        Me.TxtNazevImportu.Name = "TxtNazevImportu"
        Me.TxtNazevImportu.ReadOnly = True
        Me.TxtNazevImportu.Size = New System.Drawing.Size(342, 19)
        Me.TxtNazevImportu.TabIndex = 256
        '
        'Label12
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label12.Appearance = Appearance2
        Me.Label12.Location = New System.Drawing.Point(10, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.TabIndex = 255
        Me.Label12.Tag = "<LS:2531#>"
        Me.Label12.Text = "Název importu :"
        '
        'TxtDatabaze
        '
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.TxtDatabaze.Appearance = Appearance3
        Me.TxtDatabaze.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDatabaze.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtDatabaze.Location = New System.Drawing.Point(122, 74)
        Me.TxtDatabaze.Multiline = True
        Me.TxtDatabaze.Name = "TxtDatabaze"
        Me.TxtDatabaze.ReadOnly = True
        Me.TxtDatabaze.Size = New System.Drawing.Size(342, 48)
        Me.TxtDatabaze.TabIndex = 258
        '
        'Label1
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance4
        Me.Label1.Location = New System.Drawing.Point(10, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 257
        Me.Label1.Tag = "<LS:2535#>"
        Me.Label1.Text = "Soubor :"
        '
        'TxtPoznamka
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.TxtPoznamka.Appearance = Appearance5
        Me.TxtPoznamka.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPoznamka.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtPoznamka.Location = New System.Drawing.Point(122, 124)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.ReadOnly = True
        Me.TxtPoznamka.Size = New System.Drawing.Size(342, 86)
        Me.TxtPoznamka.TabIndex = 260
        '
        'Label2
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance6
        Me.Label2.Location = New System.Drawing.Point(10, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 259
        Me.Label2.Tag = "<LS:2536#>"
        Me.Label2.Text = "Poznámka :"
        '
        'TxtZacatek
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.TxtZacatek.Appearance = Appearance7
        Me.TxtZacatek.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtZacatek.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtZacatek.Location = New System.Drawing.Point(122, 30)
        Me.TxtZacatek.Name = "TxtZacatek"
        Me.TxtZacatek.ReadOnly = True
        Me.TxtZacatek.Size = New System.Drawing.Size(122, 19)
        Me.TxtZacatek.TabIndex = 262
        '
        'Label3
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance8
        Me.Label3.Location = New System.Drawing.Point(10, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 261
        Me.Label3.Tag = "<LS:2532#>"
        Me.Label3.Text = "Začátek :"
        '
        'TxtKonec
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.TxtKonec.Appearance = Appearance9
        Me.TxtKonec.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtKonec.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtKonec.Location = New System.Drawing.Point(346, 30)
        Me.TxtKonec.Name = "TxtKonec"
        Me.TxtKonec.ReadOnly = True
        Me.TxtKonec.Size = New System.Drawing.Size(118, 19)
        Me.TxtKonec.TabIndex = 264
        '
        'Label4
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance10
        Me.Label4.Location = New System.Drawing.Point(250, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 18)
        Me.Label4.TabIndex = 263
        Me.Label4.Tag = "<LS:2533#>"
        Me.Label4.Text = "Konec :"
        '
        'TxtUzivatel
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.TxtUzivatel.Appearance = Appearance11
        Me.TxtUzivatel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtUzivatel.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtUzivatel.Location = New System.Drawing.Point(122, 52)
        Me.TxtUzivatel.Name = "TxtUzivatel"
        Me.TxtUzivatel.ReadOnly = True
        Me.TxtUzivatel.Size = New System.Drawing.Size(342, 19)
        Me.TxtUzivatel.TabIndex = 266
        '
        'Label5
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance12
        Me.Label5.Location = New System.Drawing.Point(10, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.TabIndex = 265
        Me.Label5.Tag = "<LS:2534#>"
        Me.Label5.Text = "Uživatel :"
        '
        'TxtStav
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.TxtStav.Appearance = Appearance13
        Me.TxtStav.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtStav.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.TxtStav.Location = New System.Drawing.Point(122, 214)
        Me.TxtStav.Name = "TxtStav"
        Me.TxtStav.ReadOnly = True
        Me.TxtStav.Size = New System.Drawing.Size(342, 19)
        Me.TxtStav.TabIndex = 268
        '
        'Label6
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance14
        Me.Label6.Location = New System.Drawing.Point(10, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.TabIndex = 267
        Me.Label6.Tag = "<LS:2537#>"
        Me.Label6.Text = "Stav :"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 247)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(826, 44)
        Me.Panel8.TabIndex = 369
        '
        'UltraLabel6
        '
        Appearance15.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance15.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance15.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance15
        Me.UltraLabel6.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(826, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtProtokol
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BorderColor = System.Drawing.Color.Silver
        Me.txtProtokol.Appearance = Appearance16
        Me.txtProtokol.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtProtokol.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtProtokol.Location = New System.Drawing.Point(470, 8)
        Me.txtProtokol.Multiline = True
        Me.txtProtokol.Name = "txtProtokol"
        Me.txtProtokol.ReadOnly = True
        Me.txtProtokol.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProtokol.Size = New System.Drawing.Size(342, 225)
        Me.txtProtokol.TabIndex = 371
        '
        'FrmImportDetail
        '
        Me.AcceptButton = Me.BtnStorno
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(826, 291)
        Me.Controls.Add(Me.txtProtokol)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.TxtStav)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtUzivatel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtKonec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtZacatek)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtPoznamka)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDatabaze)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNazevImportu)
        Me.Controls.Add(Me.Label12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmImportDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmImportDetail"
        CType(Me.TxtNazevImportu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDatabaze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZacatek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKonec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUzivatel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.txtProtokol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtNazevImportu As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtZacatek As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtKonec As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtDatabaze As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtStav As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtProtokol As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtUzivatel As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
