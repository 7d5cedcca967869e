Namespace Setting.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class set_MatrixRec
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.set_MatrixRec_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.nm_checkTime = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtSLQUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSQLPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSQLIPAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.txtFTPUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFTPPort = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtFTPIPAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.set_MatrixRec_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.nm_checkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtSLQUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLIPAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.txtFTPUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPIPAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set_MatrixRec_Fill_Panel
        '
        Me.set_MatrixRec_Fill_Panel.Controls.Add(Me.UltraGroupBox3)
        Me.set_MatrixRec_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.set_MatrixRec_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.set_MatrixRec_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.set_MatrixRec_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.set_MatrixRec_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_MatrixRec_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_MatrixRec_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_MatrixRec_Fill_Panel.Name = "set_MatrixRec_Fill_Panel"
        Me.set_MatrixRec_Fill_Panel.Size = New System.Drawing.Size(612, 525)
        Me.set_MatrixRec_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.nm_checkTime)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(5, 265)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(596, 108)
        Me.UltraGroupBox3.TabIndex = 140
        Me.UltraGroupBox3.Tag = "<LS:1576#>"
        Me.UltraGroupBox3.Text = "Ostatní nastavení :"
        '
        'nm_checkTime
        '
        Me.nm_checkTime.Location = New System.Drawing.Point(243, 30)
        Me.nm_checkTime.MinValue = 1
        Me.nm_checkTime.Name = "nm_checkTime"
        Me.nm_checkTime.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_checkTime.Size = New System.Drawing.Size(193, 21)
        Me.nm_checkTime.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_checkTime.TabIndex = 133
        '
        'UltraLabel10
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance1
        Me.UltraLabel10.Location = New System.Drawing.Point(18, 25)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(220, 33)
        Me.UltraLabel10.TabIndex = 115
        Me.UltraLabel10.Tag = "<LS:1577#>"
        Me.UltraLabel10.Text = "Časový interval pro spuštění úlohy importu nahrávek do SQL Úložiště. ( v minutách " & _
            ")"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.txtSLQUser)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.txtSQLPass)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox1.Controls.Add(Me.txtSQLIPAdress)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(5, 151)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(596, 108)
        Me.UltraGroupBox1.TabIndex = 139
        Me.UltraGroupBox1.Tag = "<LS:1572#>"
        Me.UltraGroupBox1.Text = "Nastavení přístupu k cílovému úložišti SQL : "
        '
        'txtSLQUser
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.txtSLQUser.Appearance = Appearance7
        Me.txtSLQUser.Location = New System.Drawing.Point(243, 48)
        Me.txtSLQUser.Name = "txtSLQUser"
        Me.txtSLQUser.Size = New System.Drawing.Size(193, 21)
        Me.txtSLQUser.TabIndex = 130
        '
        'UltraLabel1
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel1.TabIndex = 124
        Me.UltraLabel1.Tag = "<LS:1574#>"
        Me.UltraLabel1.Text = "Uživatelské jméno :"
        '
        'txtSQLPass
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.txtSQLPass.Appearance = Appearance9
        Me.txtSQLPass.Location = New System.Drawing.Point(243, 75)
        Me.txtSQLPass.Name = "txtSQLPass"
        Me.txtSQLPass.Size = New System.Drawing.Size(193, 21)
        Me.txtSQLPass.TabIndex = 121
        '
        'UltraLabel5
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.Location = New System.Drawing.Point(18, 77)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel5.TabIndex = 120
        Me.UltraLabel5.Tag = "<LS:1575#>"
        Me.UltraLabel5.Text = "Uživatelské heslo :"
        '
        'txtSQLIPAdress
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.txtSQLIPAdress.Appearance = Appearance6
        Me.txtSQLIPAdress.Location = New System.Drawing.Point(243, 20)
        Me.txtSQLIPAdress.Name = "txtSQLIPAdress"
        Me.txtSQLIPAdress.Size = New System.Drawing.Size(193, 21)
        Me.txtSQLIPAdress.TabIndex = 118
        '
        'UltraLabel8
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance11
        Me.UltraLabel8.Location = New System.Drawing.Point(18, 25)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(220, 23)
        Me.UltraLabel8.TabIndex = 115
        Me.UltraLabel8.Tag = "<LS:1573#>"
        Me.UltraLabel8.Text = "IP Adresa nebo DNS název SQL Serveru : "
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.Location = New System.Drawing.Point(529, 488)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 140
        Me.BtnStorno.Tag = "<LS:1579#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = My.Resources.OKBlue_16
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance12
        Me.BtnOK.Location = New System.Drawing.Point(451, 488)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 139
        Me.BtnOK.Tag = "<LS:1578#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.UltraButton1)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPUser)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPPass)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPPort)
        Me.UltraGroupBox2.Controls.Add(Me.txtFTPIPAdress)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(5, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(596, 133)
        Me.UltraGroupBox2.TabIndex = 138
        Me.UltraGroupBox2.Tag = "<LS:1566#>"
        Me.UltraGroupBox2.Text = "Nastavení přístupu ke zdrojovému  úložišti FTP : "
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraButton1.Location = New System.Drawing.Point(502, 97)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.ShowFocusRect = False
        Me.UltraButton1.Size = New System.Drawing.Size(88, 28)
        Me.UltraButton1.TabIndex = 141
        Me.UltraButton1.Tag = "<LS:1571#>"
        Me.UltraButton1.Text = "FTP Test"
        '
        'txtFTPUser
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.txtFTPUser.Appearance = Appearance13
        Me.txtFTPUser.Location = New System.Drawing.Point(243, 75)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(193, 21)
        Me.txtFTPUser.TabIndex = 130
        '
        'UltraLabel6
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance14
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 75)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel6.TabIndex = 124
        Me.UltraLabel6.Tag = "<LS:1569#>"
        Me.UltraLabel6.Text = "Uživatelské jméno :"
        '
        'txtFTPPass
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.txtFTPPass.Appearance = Appearance15
        Me.txtFTPPass.Location = New System.Drawing.Point(243, 102)
        Me.txtFTPPass.Name = "txtFTPPass"
        Me.txtFTPPass.Size = New System.Drawing.Size(193, 21)
        Me.txtFTPPass.TabIndex = 121
        '
        'UltraLabel4
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 104)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel4.TabIndex = 120
        Me.UltraLabel4.Tag = "<LS:1570#>"
        Me.UltraLabel4.Text = "Uživatelské heslo :"
        '
        'txtFTPPort
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.txtFTPPort.Appearance = Appearance4
        Me.txtFTPPort.Location = New System.Drawing.Point(243, 48)
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.txtFTPPort.Size = New System.Drawing.Size(193, 21)
        Me.txtFTPPort.TabIndex = 119
        '
        'txtFTPIPAdress
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.txtFTPIPAdress.Appearance = Appearance16
        Me.txtFTPIPAdress.Location = New System.Drawing.Point(243, 20)
        Me.txtFTPIPAdress.Name = "txtFTPIPAdress"
        Me.txtFTPIPAdress.Size = New System.Drawing.Size(193, 21)
        Me.txtFTPIPAdress.TabIndex = 118
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 51)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel3.TabIndex = 116
        Me.UltraLabel3.Tag = "<LS:1568#>"
        Me.UltraLabel3.Text = "FTP Port :"
        '
        'UltraLabel2
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance5
        Me.UltraLabel2.Location = New System.Drawing.Point(18, 25)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(220, 23)
        Me.UltraLabel2.TabIndex = 115
        Me.UltraLabel2.Tag = "<LS:1567#>"
        Me.UltraLabel2.Text = "IP Adresa nebo DNS název FTP Serveru : "
        '
        'set_MatrixRec
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(612, 525)
        Me.Controls.Add(Me.set_MatrixRec_Fill_Panel)
        Me.Name = "set_MatrixRec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Konfigurace nahrávácího zařízení MatrixREC"
        Me.set_MatrixRec_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.nm_checkTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtSLQUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLIPAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.txtFTPUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPIPAdress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents set_MatrixRec_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtFTPUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFTPPort As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFTPIPAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtSLQUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSQLPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSQLIPAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_checkTime As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
