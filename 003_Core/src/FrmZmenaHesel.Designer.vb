<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZmenaHesel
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmZmenaHesel))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnPin = New Infragistics.Win.Misc.UltraButton()
        Me.BtnZmenitLogin = New Infragistics.Win.Misc.UltraButton()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPIN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtPIN_New = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo3_NewConfirm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo2_NewConfirm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo3_New = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtHeslo_New = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnZmenitHeslo3 = New Infragistics.Win.Misc.UltraButton()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo2_New = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtHeslo_NewConfirm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnZmenitHeslo2 = New Infragistics.Win.Misc.UltraButton()
        Me.BtnZmenitHeslo = New Infragistics.Win.Misc.UltraButton()
        Me.TxtHeslo3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo_Orgin = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.TxtPIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPIN_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TxtHeslo3_NewConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo2_NewConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo3_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo2_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo_NewConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo_Orgin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.BtnPin)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnZmenitLogin)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtPIN)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtPIN_New)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtLogin)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(428, 401)
        '
        'BtnPin
        '
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnPin.Appearance = Appearance8
        Me.BtnPin.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnPin.ForeColor = System.Drawing.Color.Black
        Me.BtnPin.Location = New System.Drawing.Point(319, 127)
        Me.BtnPin.Name = "BtnPin"
        Me.BtnPin.Size = New System.Drawing.Size(72, 25)
        Me.BtnPin.TabIndex = 49
        Me.BtnPin.Tag = "<LS:824#>"
        Me.BtnPin.Text = "Změnit"
        '
        'BtnZmenitLogin
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnZmenitLogin.Appearance = Appearance3
        Me.BtnZmenitLogin.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnZmenitLogin.ForeColor = System.Drawing.Color.Black
        Me.BtnZmenitLogin.Location = New System.Drawing.Point(319, 52)
        Me.BtnZmenitLogin.Name = "BtnZmenitLogin"
        Me.BtnZmenitLogin.Size = New System.Drawing.Size(72, 25)
        Me.BtnZmenitLogin.TabIndex = 34
        Me.BtnZmenitLogin.Tag = "<LS:821#>"
        Me.BtnZmenitLogin.Text = "Změnit"
        '
        'Label10
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance1
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(17, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 16)
        Me.Label10.TabIndex = 45
        Me.Label10.Tag = "<LS:822#>"
        Me.Label10.Text = "Původní PIN :"
        '
        'TxtPIN
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.TxtPIN.Appearance = Appearance2
        Me.TxtPIN.BackColor = System.Drawing.Color.White
        Me.TxtPIN.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPIN.Location = New System.Drawing.Point(153, 102)
        Me.TxtPIN.MaxLength = 4
        Me.TxtPIN.Name = "TxtPIN"
        Me.TxtPIN.PasswordChar = "*"c
        Me.TxtPIN.Size = New System.Drawing.Size(50, 19)
        Me.TxtPIN.TabIndex = 46
        Me.TxtPIN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtPIN_New
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.TxtPIN_New.Appearance = Appearance4
        Me.TxtPIN_New.BackColor = System.Drawing.Color.White
        Me.TxtPIN_New.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPIN_New.Location = New System.Drawing.Point(341, 102)
        Me.TxtPIN_New.MaxLength = 4
        Me.TxtPIN_New.Name = "TxtPIN_New"
        Me.TxtPIN_New.PasswordChar = "*"c
        Me.TxtPIN_New.Size = New System.Drawing.Size(50, 19)
        Me.TxtPIN_New.TabIndex = 48
        Me.TxtPIN_New.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtLogin
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.TxtLogin.Appearance = Appearance5
        Me.TxtLogin.BackColor = System.Drawing.Color.White
        Me.TxtLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtLogin.Location = New System.Drawing.Point(153, 27)
        Me.TxtLogin.Name = "TxtLogin"
        Me.TxtLogin.Size = New System.Drawing.Size(238, 19)
        Me.TxtLogin.TabIndex = 30
        Me.TxtLogin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label11
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Me.Label11.Appearance = Appearance6
        Me.Label11.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(231, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 16)
        Me.Label11.TabIndex = 47
        Me.Label11.Tag = "<LS:823#>"
        Me.Label11.Text = "Nový PIN :"
        '
        'Label3
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance7
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(28, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Tag = "<LS:820#>"
        Me.Label3.Text = "Uživatelské jméno :"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo3_NewConfirm)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo2)
        Me.UltraTabPageControl4.Controls.Add(Me.Label14)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo2_NewConfirm)
        Me.UltraTabPageControl4.Controls.Add(Me.Label5)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo3_New)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo_New)
        Me.UltraTabPageControl4.Controls.Add(Me.Label1)
        Me.UltraTabPageControl4.Controls.Add(Me.BtnZmenitHeslo3)
        Me.UltraTabPageControl4.Controls.Add(Me.Label6)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo2_New)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo_NewConfirm)
        Me.UltraTabPageControl4.Controls.Add(Me.Label7)
        Me.UltraTabPageControl4.Controls.Add(Me.Label13)
        Me.UltraTabPageControl4.Controls.Add(Me.BtnZmenitHeslo2)
        Me.UltraTabPageControl4.Controls.Add(Me.BtnZmenitHeslo)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo3)
        Me.UltraTabPageControl4.Controls.Add(Me.Label12)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtHeslo_Orgin)
        Me.UltraTabPageControl4.Controls.Add(Me.Label4)
        Me.UltraTabPageControl4.Controls.Add(Me.Label2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(428, 401)
        '
        'UltraLabel4
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Bottom"
        Me.UltraLabel4.Appearance = Appearance9
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel4.Location = New System.Drawing.Point(147, 265)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(238, 16)
        Me.UltraLabel4.TabIndex = 52
        Me.UltraLabel4.Tag = "<LS:832#>"
        Me.UltraLabel4.Text = "Heslo pro pokladnu:"
        '
        'UltraLabel1
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Bottom"
        Me.UltraLabel1.Appearance = Appearance10
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel1.Location = New System.Drawing.Point(147, 27)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(238, 16)
        Me.UltraLabel1.TabIndex = 50
        Me.UltraLabel1.Tag = "<LS:826#>"
        Me.UltraLabel1.Text = "Heslo pro přihlášení:"
        '
        'TxtHeslo3_NewConfirm
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3_NewConfirm.Appearance = Appearance11
        Me.TxtHeslo3_NewConfirm.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3_NewConfirm.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo3_NewConfirm.Location = New System.Drawing.Point(147, 329)
        Me.TxtHeslo3_NewConfirm.Name = "TxtHeslo3_NewConfirm"
        Me.TxtHeslo3_NewConfirm.PasswordChar = "*"c
        Me.TxtHeslo3_NewConfirm.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo3_NewConfirm.TabIndex = 43
        Me.TxtHeslo3_NewConfirm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Bottom"
        Me.UltraLabel3.Appearance = Appearance13
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel3.Location = New System.Drawing.Point(147, 147)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(238, 16)
        Me.UltraLabel3.TabIndex = 51
        Me.UltraLabel3.Tag = "<LS:831#>"
        Me.UltraLabel3.Text = "Heslo pro potvrzení:"
        '
        'TxtHeslo2
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2.Appearance = Appearance14
        Me.TxtHeslo2.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo2.Location = New System.Drawing.Point(147, 167)
        Me.TxtHeslo2.Name = "TxtHeslo2"
        Me.TxtHeslo2.PasswordChar = "*"c
        Me.TxtHeslo2.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo2.TabIndex = 38
        Me.TxtHeslo2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label14
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Right"
        Me.Label14.Appearance = Appearance15
        Me.Label14.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(37, 310)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 16)
        Me.Label14.TabIndex = 40
        Me.Label14.Tag = "<LS:828#>"
        Me.Label14.Text = "Nové heslo :"
        '
        'TxtHeslo2_NewConfirm
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2_NewConfirm.Appearance = Appearance16
        Me.TxtHeslo2_NewConfirm.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2_NewConfirm.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo2_NewConfirm.Location = New System.Drawing.Point(147, 211)
        Me.TxtHeslo2_NewConfirm.Name = "TxtHeslo2_NewConfirm"
        Me.TxtHeslo2_NewConfirm.PasswordChar = "*"c
        Me.TxtHeslo2_NewConfirm.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo2_NewConfirm.TabIndex = 43
        Me.TxtHeslo2_NewConfirm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance17
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 16)
        Me.Label5.TabIndex = 42
        Me.Label5.Tag = "<LS:829#>"
        Me.Label5.Text = "Potvrzení hesla :"
        '
        'TxtHeslo3_New
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3_New.Appearance = Appearance18
        Me.TxtHeslo3_New.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3_New.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo3_New.Location = New System.Drawing.Point(147, 307)
        Me.TxtHeslo3_New.Name = "TxtHeslo3_New"
        Me.TxtHeslo3_New.PasswordChar = "*"c
        Me.TxtHeslo3_New.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo3_New.TabIndex = 41
        Me.TxtHeslo3_New.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtHeslo_New
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_New.Appearance = Appearance20
        Me.TxtHeslo_New.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_New.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo_New.Location = New System.Drawing.Point(147, 69)
        Me.TxtHeslo_New.Name = "TxtHeslo_New"
        Me.TxtHeslo_New.PasswordChar = "*"c
        Me.TxtHeslo_New.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo_New.TabIndex = 34
        Me.TxtHeslo_New.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance21
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(37, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 31
        Me.Label1.Tag = "<LS:827#>"
        Me.Label1.Text = "Původní heslo :"
        '
        'BtnZmenitHeslo3
        '
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnZmenitHeslo3.Appearance = Appearance25
        Me.BtnZmenitHeslo3.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnZmenitHeslo3.ForeColor = System.Drawing.Color.Black
        Me.BtnZmenitHeslo3.Location = New System.Drawing.Point(313, 354)
        Me.BtnZmenitHeslo3.Name = "BtnZmenitHeslo3"
        Me.BtnZmenitHeslo3.Size = New System.Drawing.Size(72, 25)
        Me.BtnZmenitHeslo3.TabIndex = 39
        Me.BtnZmenitHeslo3.Tag = "<LS:830#>"
        Me.BtnZmenitHeslo3.Text = "Změnit"
        '
        'Label6
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance22
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(20, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Tag = "<LS:828#>"
        Me.Label6.Text = "Nové heslo :"
        '
        'TxtHeslo2_New
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2_New.Appearance = Appearance23
        Me.TxtHeslo2_New.BackColor = System.Drawing.Color.White
        Me.TxtHeslo2_New.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo2_New.Location = New System.Drawing.Point(147, 189)
        Me.TxtHeslo2_New.Name = "TxtHeslo2_New"
        Me.TxtHeslo2_New.PasswordChar = "*"c
        Me.TxtHeslo2_New.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo2_New.TabIndex = 41
        Me.TxtHeslo2_New.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtHeslo_NewConfirm
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_NewConfirm.Appearance = Appearance24
        Me.TxtHeslo_NewConfirm.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_NewConfirm.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo_NewConfirm.Location = New System.Drawing.Point(147, 91)
        Me.TxtHeslo_NewConfirm.Name = "TxtHeslo_NewConfirm"
        Me.TxtHeslo_NewConfirm.PasswordChar = "*"c
        Me.TxtHeslo_NewConfirm.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo_NewConfirm.TabIndex = 36
        Me.TxtHeslo_NewConfirm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Appearance26.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance26
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(20, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 16)
        Me.Label7.TabIndex = 37
        Me.Label7.Tag = "<LS:827#>"
        Me.Label7.Text = "Původní heslo :"
        '
        'Label13
        '
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Appearance27.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance27
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(37, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 16)
        Me.Label13.TabIndex = 37
        Me.Label13.Tag = "<LS:827#>"
        Me.Label13.Text = "Původní heslo :"
        '
        'BtnZmenitHeslo2
        '
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnZmenitHeslo2.Appearance = Appearance19
        Me.BtnZmenitHeslo2.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnZmenitHeslo2.Location = New System.Drawing.Point(313, 236)
        Me.BtnZmenitHeslo2.Name = "BtnZmenitHeslo2"
        Me.BtnZmenitHeslo2.Size = New System.Drawing.Size(72, 25)
        Me.BtnZmenitHeslo2.TabIndex = 39
        Me.BtnZmenitHeslo2.Tag = "<LS:830#>"
        Me.BtnZmenitHeslo2.Text = "Změnit"
        '
        'BtnZmenitHeslo
        '
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnZmenitHeslo.Appearance = Appearance12
        Me.BtnZmenitHeslo.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnZmenitHeslo.ForeColor = System.Drawing.Color.Black
        Me.BtnZmenitHeslo.Location = New System.Drawing.Point(313, 116)
        Me.BtnZmenitHeslo.Name = "BtnZmenitHeslo"
        Me.BtnZmenitHeslo.Size = New System.Drawing.Size(72, 25)
        Me.BtnZmenitHeslo.TabIndex = 33
        Me.BtnZmenitHeslo.Tag = "<LS:830#>"
        Me.BtnZmenitHeslo.Text = "Změnit"
        '
        'TxtHeslo3
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3.Appearance = Appearance28
        Me.TxtHeslo3.BackColor = System.Drawing.Color.White
        Me.TxtHeslo3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo3.Location = New System.Drawing.Point(147, 285)
        Me.TxtHeslo3.Name = "TxtHeslo3"
        Me.TxtHeslo3.PasswordChar = "*"c
        Me.TxtHeslo3.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo3.TabIndex = 38
        Me.TxtHeslo3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label12
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.TextHAlignAsString = "Right"
        Me.Label12.Appearance = Appearance29
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(37, 332)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 16)
        Me.Label12.TabIndex = 42
        Me.Label12.Tag = "<LS:829#>"
        Me.Label12.Text = "Potvrzení hesla :"
        '
        'TxtHeslo_Orgin
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_Orgin.Appearance = Appearance30
        Me.TxtHeslo_Orgin.BackColor = System.Drawing.Color.White
        Me.TxtHeslo_Orgin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo_Orgin.Location = New System.Drawing.Point(147, 47)
        Me.TxtHeslo_Orgin.Name = "TxtHeslo_Orgin"
        Me.TxtHeslo_Orgin.PasswordChar = "*"c
        Me.TxtHeslo_Orgin.Size = New System.Drawing.Size(238, 19)
        Me.TxtHeslo_Orgin.TabIndex = 32
        Me.TxtHeslo_Orgin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Appearance31.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance31
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(37, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Tag = "<LS:829#>"
        Me.Label4.Text = "Potvrzení hesla :"
        '
        'Label2
        '
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance32
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(37, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 33
        Me.Label2.Tag = "<LS:828#>"
        Me.Label2.Text = "Nové heslo :"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(496, 380)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(496, 380)
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnCancel.Appearance = Appearance33
        Me.BtnCancel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.ForeColor = System.Drawing.Color.Black
        Me.BtnCancel.Location = New System.Drawing.Point(377, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 54
        Me.BtnCancel.Tag = "<LS:825#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(15, 15)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(430, 422)
        Me.UltraTabControl1.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl1.TabIndex = 55
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:818#>"
        UltraTab1.Text = "Přihlašovací informace"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Tag = "<LS:819#>"
        UltraTab2.Text = "Změna hesel"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(428, 401)
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Přihlašovací informace"
        Me.AxCaption1.Description = "Zde můžete změnit vaše uživatelské jméno ""Login"", vaše heslo pro přihlášení a heslo pro potvrzování."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Keys_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(460, 75)
        Me.AxCaption1.TabIndex = 302
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.UltraLabel2)
        Me.Panel3.Controls.Add(Me.BtnCancel)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 527)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(460, 44)
        Me.Panel3.TabIndex = 431
        '
        'UltraLabel2
        '
        Appearance34.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance34.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance34.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel2.Appearance = Appearance34
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(460, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel1.Size = New System.Drawing.Size(460, 452)
        Me.Panel1.TabIndex = 432
        '
        'FrmZmenaHesel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(460, 571)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZmenaHesel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Změna přihlašovacích informací"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.TxtPIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPIN_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TxtHeslo3_NewConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo2_NewConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo3_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo2_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo_NewConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo_Orgin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnZmenitHeslo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtHeslo_Orgin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtHeslo_New As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtHeslo_NewConfirm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnZmenitLogin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo2_NewConfirm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo2_New As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnZmenitHeslo2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPIN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPIN_New As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnPin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnZmenitHeslo3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo3_New As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo3_NewConfirm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

End Class
