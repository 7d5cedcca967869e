<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPhoneLine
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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnSetCustomer = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddKontakt = New Infragistics.Win.Misc.UltraButton()
        Me.LblOsoba = New Infragistics.Win.Misc.UltraLabel()
        Me.LblProvozovna = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPartner = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlQuequesWaiting = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LblCislo = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblQueueCount = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnCurrentLineHeader = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblStav = New Infragistics.Win.Misc.UltraLabel()
        Me.btnConnect = New Infragistics.Win.Misc.UltraButton()
        Me.LblLinka = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlQuequesWaiting.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnCurrentLineHeader.ClientArea.SuspendLayout()
        Me.pnCurrentLineHeader.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSetCustomer
        '
        Appearance14.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BorderColor2 = System.Drawing.Color.DarkGray
        Appearance14.Image = My.Resources.Resources.Arrow___Left
        Me.BtnSetCustomer.Appearance = Appearance14
        Me.BtnSetCustomer.AutoSize = True
        Me.BtnSetCustomer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CalendarItem
        Me.BtnSetCustomer.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSetCustomer.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnSetCustomer.Location = New System.Drawing.Point(2, 2)
        Me.BtnSetCustomer.Name = "BtnSetCustomer"
        Me.BtnSetCustomer.Padding = New System.Drawing.Size(4, 0)
        Me.BtnSetCustomer.ShowFocusRect = False
        Me.BtnSetCustomer.ShowOutline = False
        Me.BtnSetCustomer.Size = New System.Drawing.Size(44, 42)
        Me.BtnSetCustomer.TabIndex = 13
        Me.BtnSetCustomer.TabStop = False
        Me.BtnSetCustomer.Tag = ""
        Me.BtnSetCustomer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddKontakt
        '
        Me.btnAddKontakt.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAddKontakt.Enabled = False
        Me.btnAddKontakt.Location = New System.Drawing.Point(468, 2)
        Me.btnAddKontakt.Name = "btnAddKontakt"
        Me.btnAddKontakt.Size = New System.Drawing.Size(153, 31)
        Me.btnAddKontakt.TabIndex = 60
        Me.btnAddKontakt.Text = "Přiřadit číslo k zákazníkovi"
        '
        'LblOsoba
        '
        Appearance1.FontData.SizeInPoints = 14.0!
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblOsoba.Appearance = Appearance1
        Me.LblOsoba.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblOsoba.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblOsoba.Location = New System.Drawing.Point(104, 2)
        Me.LblOsoba.Name = "LblOsoba"
        Me.LblOsoba.Size = New System.Drawing.Size(517, 31)
        Me.LblOsoba.TabIndex = 12
        Me.LblOsoba.Text = "Jméno zákazníka"
        '
        'LblProvozovna
        '
        Appearance26.FontData.SizeInPoints = 14.0!
        Appearance26.ForeColor = System.Drawing.Color.Black
        Appearance26.TextVAlignAsString = "Middle"
        Me.LblProvozovna.Appearance = Appearance26
        Me.LblProvozovna.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblProvozovna.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblProvozovna.Location = New System.Drawing.Point(104, 2)
        Me.LblProvozovna.Name = "LblProvozovna"
        Me.LblProvozovna.Size = New System.Drawing.Size(517, 31)
        Me.LblProvozovna.TabIndex = 11
        Me.LblProvozovna.Text = "Jméno zákazníka"
        '
        'UltraLabel6
        '
        Appearance13.FontData.SizeInPoints = 12.0!
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance13
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel6.Location = New System.Drawing.Point(2, 2)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Padding = New System.Drawing.Size(0, 4)
        Me.UltraLabel6.Size = New System.Drawing.Size(102, 31)
        Me.UltraLabel6.TabIndex = 4
        Me.UltraLabel6.Tag = ""
        Me.UltraLabel6.Text = "Partner"
        '
        'LblPartner
        '
        Appearance12.FontData.SizeInPoints = 14.0!
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblPartner.Appearance = Appearance12
        Me.LblPartner.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPartner.Location = New System.Drawing.Point(104, 2)
        Me.LblPartner.Name = "LblPartner"
        Me.LblPartner.Size = New System.Drawing.Size(517, 31)
        Me.LblPartner.TabIndex = 10
        Me.LblPartner.Text = "Jméno zákazníka"
        '
        'UltraLabel7
        '
        Appearance4.FontData.SizeInPoints = 12.0!
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance4
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel7.Location = New System.Drawing.Point(2, 2)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Padding = New System.Drawing.Size(0, 4)
        Me.UltraLabel7.Size = New System.Drawing.Size(102, 31)
        Me.UltraLabel7.TabIndex = 5
        Me.UltraLabel7.Tag = ""
        Me.UltraLabel7.Text = "Provozovna"
        '
        'UltraLabel8
        '
        Appearance19.FontData.SizeInPoints = 12.0!
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance19.TextHAlignAsString = "Left"
        Appearance19.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance19
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel8.Location = New System.Drawing.Point(2, 2)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Padding = New System.Drawing.Size(0, 4)
        Me.UltraLabel8.Size = New System.Drawing.Size(102, 31)
        Me.UltraLabel8.TabIndex = 6
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Osoba"
        '
        'pnlQuequesWaiting
        '
        Me.pnlQuequesWaiting.BackColor = System.Drawing.Color.White
        Me.pnlQuequesWaiting.Controls.Add(Me.Panel6)
        Me.pnlQuequesWaiting.Controls.Add(Me.Panel5)
        Me.pnlQuequesWaiting.Controls.Add(Me.Panel4)
        Me.pnlQuequesWaiting.Controls.Add(Me.Panel3)
        Me.pnlQuequesWaiting.Controls.Add(Me.UltraLabel4)
        Me.pnlQuequesWaiting.Controls.Add(Me.Panel2)
        Me.pnlQuequesWaiting.Controls.Add(Me.UltraLabel9)
        Me.pnlQuequesWaiting.Controls.Add(Me.pnCurrentLineHeader)
        Me.pnlQuequesWaiting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlQuequesWaiting.Location = New System.Drawing.Point(0, 0)
        Me.pnlQuequesWaiting.Name = "pnlQuequesWaiting"
        Me.pnlQuequesWaiting.Size = New System.Drawing.Size(623, 534)
        Me.pnlQuequesWaiting.TabIndex = 55
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.LblCislo)
        Me.Panel6.Controls.Add(Me.btnAddKontakt)
        Me.Panel6.Controls.Add(Me.UltraLabel3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 152)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel6.Size = New System.Drawing.Size(623, 35)
        Me.Panel6.TabIndex = 72
        '
        'LblCislo
        '
        Appearance35.FontData.BoldAsString = "False"
        Appearance35.FontData.SizeInPoints = 14.0!
        Appearance35.TextHAlignAsString = "Left"
        Appearance35.TextVAlignAsString = "Middle"
        Me.LblCislo.Appearance = Appearance35
        Me.LblCislo.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCislo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCislo.Location = New System.Drawing.Point(104, 2)
        Me.LblCislo.Name = "LblCislo"
        Me.LblCislo.Size = New System.Drawing.Size(364, 31)
        Me.LblCislo.TabIndex = 10
        Me.LblCislo.Text = "+420000000000"
        '
        'UltraLabel3
        '
        Appearance34.FontData.SizeInPoints = 12.0!
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance34.TextHAlignAsString = "Left"
        Appearance34.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance34
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel3.Location = New System.Drawing.Point(2, 2)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Padding = New System.Drawing.Size(0, 4)
        Me.UltraLabel3.Size = New System.Drawing.Size(102, 31)
        Me.UltraLabel3.TabIndex = 6
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "Číslo"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.LblOsoba)
        Me.Panel5.Controls.Add(Me.UltraLabel8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 117)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel5.Size = New System.Drawing.Size(623, 35)
        Me.Panel5.TabIndex = 70
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.LblProvozovna)
        Me.Panel4.Controls.Add(Me.UltraLabel7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 82)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel4.Size = New System.Drawing.Size(623, 35)
        Me.Panel4.TabIndex = 69
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.LblPartner)
        Me.Panel3.Controls.Add(Me.UltraLabel6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 47)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel3.Size = New System.Drawing.Size(623, 35)
        Me.Panel3.TabIndex = 68
        '
        'UltraLabel4
        '
        Appearance3.BackColor = System.Drawing.Color.Silver
        Me.UltraLabel4.Appearance = Appearance3
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 492)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(623, 1)
        Me.UltraLabel4.TabIndex = 67
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.lblQueueCount)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 493)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel2.Size = New System.Drawing.Size(623, 41)
        Me.Panel2.TabIndex = 56
        '
        'UltraLabel1
        '
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraLabel1.Location = New System.Drawing.Point(458, 2)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Padding = New System.Drawing.Size(10, 0)
        Me.UltraLabel1.Size = New System.Drawing.Size(118, 37)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Čekající hovory"
        '
        'lblQueueCount
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.SizeInPoints = 20.0!
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblQueueCount.Appearance = Appearance5
        Me.lblQueueCount.AutoSize = True
        Me.lblQueueCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblQueueCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQueueCount.Location = New System.Drawing.Point(576, 2)
        Me.lblQueueCount.Name = "lblQueueCount"
        Me.lblQueueCount.Padding = New System.Drawing.Size(10, 0)
        Me.lblQueueCount.Size = New System.Drawing.Size(45, 37)
        Me.lblQueueCount.TabIndex = 1
        Me.lblQueueCount.Text = "0"
        '
        'UltraLabel9
        '
        Appearance6.BackColor = System.Drawing.Color.Silver
        Me.UltraLabel9.Appearance = Appearance6
        Me.UltraLabel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel9.Location = New System.Drawing.Point(0, 46)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(623, 1)
        Me.UltraLabel9.TabIndex = 66
        '
        'pnCurrentLineHeader
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pnCurrentLineHeader.Appearance = Appearance7
        '
        'pnCurrentLineHeader.ClientArea
        '
        Me.pnCurrentLineHeader.ClientArea.Controls.Add(Me.Panel1)
        Me.pnCurrentLineHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnCurrentLineHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnCurrentLineHeader.Name = "pnCurrentLineHeader"
        Me.pnCurrentLineHeader.Size = New System.Drawing.Size(623, 46)
        Me.pnCurrentLineHeader.TabIndex = 65
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LblStav)
        Me.Panel1.Controls.Add(Me.btnConnect)
        Me.Panel1.Controls.Add(Me.LblLinka)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtnSetCustomer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(623, 46)
        Me.Panel1.TabIndex = 8
        '
        'LblStav
        '
        Appearance8.FontData.SizeInPoints = 20.0!
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.LblStav.Appearance = Appearance8
        Me.LblStav.AutoSize = True
        Me.LblStav.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStav.Location = New System.Drawing.Point(119, 2)
        Me.LblStav.Name = "LblStav"
        Me.LblStav.Padding = New System.Drawing.Size(5, 0)
        Me.LblStav.Size = New System.Drawing.Size(400, 42)
        Me.LblStav.TabIndex = 72
        Me.LblStav.Text = "Zvoní"
        Me.LblStav.Visible = False
        '
        'btnConnect
        '
        Appearance18.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BorderColor2 = System.Drawing.Color.DarkGray
        Me.btnConnect.Appearance = Appearance18
        Me.btnConnect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CalendarItem
        Me.btnConnect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnConnect.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnConnect.Location = New System.Drawing.Point(519, 2)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Padding = New System.Drawing.Size(4, 0)
        Me.btnConnect.ShowFocusRect = False
        Me.btnConnect.ShowOutline = False
        Me.btnConnect.Size = New System.Drawing.Size(102, 42)
        Me.btnConnect.TabIndex = 73
        Me.btnConnect.TabStop = False
        Me.btnConnect.Tag = ""
        Me.btnConnect.Text = "Přihlásit"
        Me.btnConnect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblLinka
        '
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance42.BackGradientStyle = CType(25, Infragistics.Win.GradientStyle)
        Appearance42.BorderColor = System.Drawing.Color.DarkGray
        Appearance42.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.SizeInPoints = 20.0!
        Appearance42.TextHAlignAsString = "Center"
        Appearance42.TextVAlignAsString = "Middle"
        Me.LblLinka.Appearance = Appearance42
        Me.LblLinka.AutoSize = True
        Me.LblLinka.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLinka.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.LblLinka.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.LblLinka.Dock = System.Windows.Forms.DockStyle.Left
        Me.LblLinka.Location = New System.Drawing.Point(48, 2)
        Me.LblLinka.Name = "LblLinka"
        Me.LblLinka.Padding = New System.Drawing.Size(5, 0)
        Me.LblLinka.Size = New System.Drawing.Size(71, 42)
        Me.LblLinka.TabIndex = 66
        Me.LblLinka.Text = "000"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(46, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 42)
        Me.Label1.TabIndex = 67
        '
        'ctlPhoneLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlQuequesWaiting)
        Me.Name = "ctlPhoneLine"
        Me.Size = New System.Drawing.Size(623, 534)
        Me.pnlQuequesWaiting.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnCurrentLineHeader.ClientArea.ResumeLayout(False)
        Me.pnCurrentLineHeader.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblQueueCount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnAddKontakt As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSetCustomer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblOsoba As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblProvozovna As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPartner As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnCurrentLineHeader As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents pnlQuequesWaiting As System.Windows.Forms.Panel
    Friend WithEvents LblLinka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LblCislo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStav As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnConnect As Infragistics.Win.Misc.UltraButton
End Class
