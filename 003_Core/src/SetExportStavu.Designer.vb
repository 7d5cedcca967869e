<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetExportStavu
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.grp1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkExportNuloveKarty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cboSklad = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkFTPActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtDestinationFTPFile = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.chkFTPUpload = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtFTPUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFTPIPAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnSelectFolder = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazevSouboru = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtNazevSlozky = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboFormatExportu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.groupNSG = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.nmPrirazka = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel2.SuspendLayout()
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp1.SuspendLayout()
        CType(Me.chkExportNuloveKarty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.chkFTPActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDestinationFTPFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFTPUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPIPAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtNazevSouboru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazevSlozky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFormatExportu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupNSG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupNSG.SuspendLayout()
        CType(Me.nmPrirazka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 655)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(564, 44)
        Me.Panel2.TabIndex = 360
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(564, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borland
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(481, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 342
        Me.BtnStorno.Tag = "<LS:1868#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borland
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(403, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 25)
        Me.BtnOk.TabIndex = 341
        Me.BtnOk.Tag = "<LS:1867#>"
        Me.BtnOk.Text = "Uložit"
        '
        'grp1
        '
        Me.grp1.Controls.Add(Me.chkExportNuloveKarty)
        Me.grp1.Location = New System.Drawing.Point(12, 371)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(534, 51)
        Me.grp1.TabIndex = 367
        Me.grp1.Text = "Upřesňující exportu "
        '
        'chkExportNuloveKarty
        '
        Me.chkExportNuloveKarty.Location = New System.Drawing.Point(16, 20)
        Me.chkExportNuloveKarty.Name = "chkExportNuloveKarty"
        Me.chkExportNuloveKarty.Size = New System.Drawing.Size(447, 20)
        Me.chkExportNuloveKarty.TabIndex = 143
        Me.chkExportNuloveKarty.Text = "Do exportu zahrnout i skladové karty , které mají aktuální množství 0 ks skladem"
        '
        'cboSklad
        '
        Me.cboSklad.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboSklad.Location = New System.Drawing.Point(105, 35)
        Me.cboSklad.Name = "cboSklad"
        Me.cboSklad.Size = New System.Drawing.Size(346, 21)
        Me.cboSklad.TabIndex = 366
        '
        'UltraLabel4
        '
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 39)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(69, 14)
        Me.UltraLabel4.TabIndex = 365
        Me.UltraLabel4.Tag = ""
        Me.UltraLabel4.Text = "Stav skladu :"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.chkFTPActive)
        Me.UltraGroupBox2.Controls.Add(Me.txtDestinationFTPFile)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox2.Controls.Add(Me.chkFTPUpload)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPUser)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPPass)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPIPAdress)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(12, 166)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(534, 197)
        Me.UltraGroupBox2.TabIndex = 364
        Me.UltraGroupBox2.Text = "Odeslat na FTP"
        '
        'chkFTPActive
        '
        Me.chkFTPActive.Location = New System.Drawing.Point(176, 162)
        Me.chkFTPActive.Name = "chkFTPActive"
        Me.chkFTPActive.Size = New System.Drawing.Size(227, 20)
        Me.chkFTPActive.TabIndex = 142
        Me.chkFTPActive.Text = "Režím přenosu FTP Active"
        '
        'txtDestinationFTPFile
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.txtDestinationFTPFile.Appearance = Appearance4
        Me.txtDestinationFTPFile.Location = New System.Drawing.Point(176, 135)
        Me.txtDestinationFTPFile.Name = "txtDestinationFTPFile"
        Me.txtDestinationFTPFile.Size = New System.Drawing.Size(263, 21)
        Me.txtDestinationFTPFile.TabIndex = 141
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(14, 139)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(118, 14)
        Me.UltraLabel1.TabIndex = 140
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Cílový název souboru :"
        '
        'chkFTPUpload
        '
        Me.chkFTPUpload.Location = New System.Drawing.Point(7, 19)
        Me.chkFTPUpload.Name = "chkFTPUpload"
        Me.chkFTPUpload.Size = New System.Drawing.Size(227, 20)
        Me.chkFTPUpload.TabIndex = 139
        Me.chkFTPUpload.Text = "Po exportu odeslat soubor na FTP "
        '
        'txtFTPUser
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.txtFTPUser.Appearance = Appearance2
        Me.txtFTPUser.Location = New System.Drawing.Point(176, 81)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(263, 21)
        Me.txtFTPUser.TabIndex = 138
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Location = New System.Drawing.Point(14, 83)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(102, 14)
        Me.UltraLabel6.TabIndex = 137
        Me.UltraLabel6.Tag = "<LS:1569#>"
        Me.UltraLabel6.Text = "Uživatelské jméno :"
        '
        'txtFTPPass
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.txtFTPPass.Appearance = Appearance6
        Me.txtFTPPass.Location = New System.Drawing.Point(176, 108)
        Me.txtFTPPass.Name = "txtFTPPass"
        Me.txtFTPPass.Size = New System.Drawing.Size(263, 21)
        Me.txtFTPPass.TabIndex = 136
        '
        'UltraLabel5
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(14, 112)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(99, 14)
        Me.UltraLabel5.TabIndex = 135
        Me.UltraLabel5.Tag = "<LS:1570#>"
        Me.UltraLabel5.Text = "Uživatelské heslo :"
        '
        'txtFTPIPAdress
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.txtFTPIPAdress.Appearance = Appearance9
        Me.txtFTPIPAdress.Location = New System.Drawing.Point(176, 54)
        Me.txtFTPIPAdress.Name = "txtFTPIPAdress"
        Me.txtFTPIPAdress.Size = New System.Drawing.Size(263, 21)
        Me.txtFTPIPAdress.TabIndex = 133
        '
        'UltraLabel9
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance7
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Location = New System.Drawing.Point(14, 61)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(68, 14)
        Me.UltraLabel9.TabIndex = 131
        Me.UltraLabel9.Tag = "<LS:1567#>"
        Me.UltraLabel9.Text = "FTP Server : "
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.btnSelectFolder)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox1.Controls.Add(Me.txtNazevSouboru)
        Me.UltraGroupBox1.Controls.Add(Me.txtNazevSlozky)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(534, 89)
        Me.UltraGroupBox1.TabIndex = 363
        Me.UltraGroupBox1.Text = "Výstupní soubor"
        '
        'btnSelectFolder
        '
        Appearance8.Image = My.Resources.Resources.Find_16
        Me.btnSelectFolder.Appearance = Appearance8
        Me.btnSelectFolder.Location = New System.Drawing.Point(445, 53)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectFolder.TabIndex = 34
        Me.btnSelectFolder.Tag = ""
        Me.btnSelectFolder.Text = "Vyber"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(14, 29)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(144, 14)
        Me.UltraLabel8.TabIndex = 14
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Název výstupního souboru :"
        '
        'txtNazevSouboru
        '
        Me.txtNazevSouboru.Location = New System.Drawing.Point(176, 25)
        Me.txtNazevSouboru.Name = "txtNazevSouboru"
        Me.txtNazevSouboru.Size = New System.Drawing.Size(263, 21)
        Me.txtNazevSouboru.TabIndex = 7
        '
        'txtNazevSlozky
        '
        Me.txtNazevSlozky.Location = New System.Drawing.Point(177, 53)
        Me.txtNazevSlozky.Name = "txtNazevSlozky"
        Me.txtNazevSlozky.Size = New System.Drawing.Size(262, 21)
        Me.txtNazevSlozky.TabIndex = 32
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(14, 57)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(89, 14)
        Me.UltraLabel3.TabIndex = 33
        Me.UltraLabel3.Tag = "<LS:1812#>"
        Me.UltraLabel3.Text = "Uložit do složky :"
        '
        'cboFormatExportu
        '
        Me.cboFormatExportu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboFormatExportu.Location = New System.Drawing.Point(105, 8)
        Me.cboFormatExportu.Name = "cboFormatExportu"
        Me.cboFormatExportu.Size = New System.Drawing.Size(346, 21)
        Me.cboFormatExportu.TabIndex = 362
        '
        'UltraLabel11
        '
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(87, 14)
        Me.UltraLabel11.TabIndex = 361
        Me.UltraLabel11.Tag = ""
        Me.UltraLabel11.Text = "Formát exportu :"
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.txtPoznamka)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(12, 495)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(534, 153)
        Me.UltraGroupBox3.TabIndex = 368
        Me.UltraGroupBox3.Text = "Poznámka"
        '
        'txtPoznamka
        '
        Me.txtPoznamka.Location = New System.Drawing.Point(16, 19)
        Me.txtPoznamka.MaxLength = 255
        Me.txtPoznamka.Multiline = True
        Me.txtPoznamka.Name = "txtPoznamka"
        Me.txtPoznamka.Size = New System.Drawing.Size(504, 123)
        Me.txtPoznamka.TabIndex = 0
        '
        'groupNSG
        '
        Me.groupNSG.Controls.Add(Me.UltraLabel12)
        Me.groupNSG.Controls.Add(Me.nmPrirazka)
        Me.groupNSG.Controls.Add(Me.UltraLabel13)
        Me.groupNSG.Location = New System.Drawing.Point(12, 434)
        Me.groupNSG.Name = "groupNSG"
        Me.groupNSG.Size = New System.Drawing.Size(534, 55)
        Me.groupNSG.TabIndex = 368
        Me.groupNSG.Text = "Upřesňující nastavení (pouze formát NSG)"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(446, 23)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(14, 14)
        Me.UltraLabel12.TabIndex = 16
        Me.UltraLabel12.Text = "%"
        '
        'nmPrirazka
        '
        Me.nmPrirazka.Location = New System.Drawing.Point(176, 21)
        Me.nmPrirazka.Name = "nmPrirazka"
        Me.nmPrirazka.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPrirazka.Size = New System.Drawing.Size(263, 21)
        Me.nmPrirazka.TabIndex = 15
        Me.nmPrirazka.Value = 5
        '
        'UltraLabel13
        '
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Location = New System.Drawing.Point(14, 29)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(83, 14)
        Me.UltraLabel13.TabIndex = 14
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Přirážka k NC  :"
        '
        'SetExportStavu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 699)
        Me.Controls.Add(Me.groupNSG)
        Me.Controls.Add(Me.UltraGroupBox3)
        Me.Controls.Add(Me.grp1)
        Me.Controls.Add(Me.cboSklad)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.cboFormatExportu)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.Panel2)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(580, 737)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 737)
        Me.Name = "SetExportStavu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nastavení exportu stavu skladu"
        Me.Panel2.ResumeLayout(False)
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp1.ResumeLayout(False)
        CType(Me.chkExportNuloveKarty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.chkFTPActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDestinationFTPFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPIPAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtNazevSouboru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazevSlozky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFormatExportu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupNSG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupNSG.ResumeLayout(False)
        Me.groupNSG.PerformLayout()
        CType(Me.nmPrirazka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grp1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cboSklad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkFTPActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtDestinationFTPFile As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkFTPUpload As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtFTPUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFTPIPAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnSelectFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazevSouboru As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNazevSlozky As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboFormatExportu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkExportNuloveKarty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents groupNSG As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPrirazka As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
End Class
