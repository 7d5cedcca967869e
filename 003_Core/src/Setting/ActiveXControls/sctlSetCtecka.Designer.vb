Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetCtecka
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.set_Ctecka_Fill_Panel = New System.Windows.Forms.Panel
        Me.chkUseChipReader = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rtbDisplay = New System.Windows.Forms.RichTextBox
        Me.btnClosePort = New Infragistics.Win.Misc.UltraButton
        Me.btnOpenPort = New Infragistics.Win.Misc.UltraButton
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.nmDelkaKodu = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboHandshake = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label5 = New System.Windows.Forms.Label
        Me.cboData = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label4 = New System.Windows.Forms.Label
        Me.cboStop = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.cboParity = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboBaud = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboPort = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.set_Ctecka_Fill_Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        CType(Me.nmDelkaKodu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHandshake, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboParity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set_Ctecka_Fill_Panel
        '
        Me.set_Ctecka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkUseChipReader)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.btnClosePort)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.btnOpenPort)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.groupBox2)
        Me.set_Ctecka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Ctecka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Ctecka_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Ctecka_Fill_Panel.Name = "set_Ctecka_Fill_Panel"
        Me.set_Ctecka_Fill_Panel.Size = New System.Drawing.Size(644, 384)
        Me.set_Ctecka_Fill_Panel.TabIndex = 0
        '
        'chkUseChipReader
        '
        Me.chkUseChipReader.Location = New System.Drawing.Point(13, 13)
        Me.chkUseChipReader.Name = "chkUseChipReader"
        Me.chkUseChipReader.Size = New System.Drawing.Size(308, 20)
        Me.chkUseChipReader.TabIndex = 110
        Me.chkUseChipReader.Tag = "<LS:1102#>"
        Me.chkUseChipReader.Text = "Používat na tomto počítači čtečku bezkontaktních karet"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbDisplay)
        Me.GroupBox1.Location = New System.Drawing.Point(239, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(393, 251)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "<LS:1104#>"
        Me.GroupBox1.Text = "Komunikace"
        '
        'rtbDisplay
        '
        Me.rtbDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDisplay.Location = New System.Drawing.Point(3, 16)
        Me.rtbDisplay.Name = "rtbDisplay"
        Me.rtbDisplay.ReadOnly = True
        Me.rtbDisplay.Size = New System.Drawing.Size(387, 232)
        Me.rtbDisplay.TabIndex = 15
        Me.rtbDisplay.Text = ""
        '
        'btnClosePort
        '
        Me.btnClosePort.Location = New System.Drawing.Point(89, 328)
        Me.btnClosePort.Name = "btnClosePort"
        Me.btnClosePort.Size = New System.Drawing.Size(75, 23)
        Me.btnClosePort.TabIndex = 16
        Me.btnClosePort.Tag = "<LS:1113#>"
        Me.btnClosePort.Text = "Zavřít port "
        '
        'btnOpenPort
        '
        Me.btnOpenPort.Location = New System.Drawing.Point(8, 328)
        Me.btnOpenPort.Name = "btnOpenPort"
        Me.btnOpenPort.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenPort.TabIndex = 13
        Me.btnOpenPort.Tag = "<LS:1112#>"
        Me.btnOpenPort.Text = "Otevřít port :"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.nmDelkaKodu)
        Me.groupBox2.Controls.Add(Me.Label7)
        Me.groupBox2.Controls.Add(Me.Label6)
        Me.groupBox2.Controls.Add(Me.cboHandshake)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.cboData)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.cboStop)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Controls.Add(Me.label2)
        Me.groupBox2.Controls.Add(Me.cboParity)
        Me.groupBox2.Controls.Add(Me.Label1)
        Me.groupBox2.Controls.Add(Me.cboBaud)
        Me.groupBox2.Controls.Add(Me.cboPort)
        Me.groupBox2.Location = New System.Drawing.Point(8, 42)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(225, 280)
        Me.groupBox2.TabIndex = 12
        Me.groupBox2.TabStop = False
        Me.groupBox2.Tag = "<LS:1103#>"
        Me.groupBox2.Text = "Nastavení portu"
        '
        'nmDelkaKodu
        '
        Me.nmDelkaKodu.Location = New System.Drawing.Point(121, 240)
        Me.nmDelkaKodu.MinValue = 0
        Me.nmDelkaKodu.Name = "nmDelkaKodu"
        Me.nmDelkaKodu.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDelkaKodu.Size = New System.Drawing.Size(76, 21)
        Me.nmDelkaKodu.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmDelkaKodu.TabIndex = 23
        Me.nmDelkaKodu.Value = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Tag = "<LS:1111#>"
        Me.Label7.Text = "Délka kódu :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Tag = "<LS:1110#>"
        Me.Label6.Text = "Řízení toku :"
        '
        'cboHandshake
        '
        Me.cboHandshake.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboHandshake.Location = New System.Drawing.Point(121, 210)
        Me.cboHandshake.Name = "cboHandshake"
        Me.cboHandshake.Size = New System.Drawing.Size(76, 21)
        Me.cboHandshake.TabIndex = 20
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(6, 179)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(67, 13)
        Me.label5.TabIndex = 19
        Me.label5.Tag = "<LS:1109#>"
        Me.label5.Text = "Datové bity :"
        '
        'cboData
        '
        Me.cboData.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboData.Location = New System.Drawing.Point(121, 170)
        Me.cboData.Name = "cboData"
        Me.cboData.Size = New System.Drawing.Size(76, 21)
        Me.cboData.TabIndex = 14
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(7, 139)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(84, 13)
        Me.label4.TabIndex = 18
        Me.label4.Tag = "<LS:1108#>"
        Me.label4.Text = "Počet stop bitů :"
        '
        'cboStop
        '
        Me.cboStop.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboStop.Location = New System.Drawing.Point(121, 130)
        Me.cboStop.Name = "cboStop"
        Me.cboStop.Size = New System.Drawing.Size(76, 21)
        Me.cboStop.TabIndex = 13
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(6, 98)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(40, 13)
        Me.label3.TabIndex = 17
        Me.label3.Tag = "<LS:1107#>"
        Me.label3.Text = "Parita :"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(6, 58)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(88, 13)
        Me.label2.TabIndex = 16
        Me.label2.Tag = "<LS:1106#>"
        Me.label2.Text = "Bity za sekundu :"
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboParity.Location = New System.Drawing.Point(121, 89)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(76, 21)
        Me.cboParity.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Tag = "<LS:1105#>"
        Me.Label1.Text = "Port :"
        '
        'cboBaud
        '
        Me.cboBaud.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboBaud.Location = New System.Drawing.Point(121, 54)
        Me.cboBaud.Name = "cboBaud"
        Me.cboBaud.Size = New System.Drawing.Size(76, 21)
        Me.cboBaud.TabIndex = 11
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPort.Location = New System.Drawing.Point(121, 18)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(76, 21)
        Me.cboPort.TabIndex = 10
        '
        'sctlSetCtecka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.set_Ctecka_Fill_Panel)
        Me.Name = "sctlSetCtecka"
        Me.Size = New System.Drawing.Size(644, 384)
        Me.set_Ctecka_Fill_Panel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.nmDelkaKodu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHandshake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboParity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents set_Ctecka_Fill_Panel As System.Windows.Forms.Panel
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents cboHandshake As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents cboData As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents cboStop As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents cboParity As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents cboBaud As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents cboPort As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnOpenPort As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClosePort As Infragistics.Win.Misc.UltraButton
    Private WithEvents rtbDisplay As System.Windows.Forms.RichTextBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nmDelkaKodu As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkUseChipReader As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
End Namespace
