<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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

    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVlastnik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAdresa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMesto As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblIC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPSC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblScript As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVerzeJadra As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblServer As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblScript = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblVerzeJadra = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblServer = New Infragistics.Win.Misc.UltraLabel()
        Me.LblIC = New Infragistics.Win.Misc.UltraLabel()
        Me.LblStat = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPSC = New Infragistics.Win.Misc.UltraLabel()
        Me.LblMesto = New Infragistics.Win.Misc.UltraLabel()
        Me.LblAdresa = New Infragistics.Win.Misc.UltraLabel()
        Me.LblVlastnik = New Infragistics.Win.Misc.UltraLabel()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblScript
        '
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.ItalicAsString = "False"
        Appearance43.FontData.Name = "Tahoma"
        Appearance43.ForeColor = System.Drawing.Color.Black
        Me.LblScript.Appearance = Appearance43
        Me.LblScript.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblScript.ForeColor = System.Drawing.Color.White
        Me.LblScript.Location = New System.Drawing.Point(138, 255)
        Me.LblScript.Name = "LblScript"
        Me.LblScript.Size = New System.Drawing.Size(155, 18)
        Me.LblScript.TabIndex = 40
        '
        'Label2
        '
        Appearance8.FontData.ItalicAsString = "False"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.Label2.Appearance = Appearance8
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(28, 255)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 36
        Me.Label2.Tag = "<LS:2588#>"
        Me.Label2.Text = "Připojovací skript :"
        '
        'Label1
        '
        Appearance39.FontData.ItalicAsString = "False"
        Appearance39.FontData.Name = "Tahoma"
        Appearance39.ForeColor = System.Drawing.Color.Black
        Me.Label1.Appearance = Appearance39
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(28, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 18)
        Me.Label1.TabIndex = 35
        Me.Label1.Tag = "<LS:2587#>"
        Me.Label1.Text = "Server databáze :"
        '
        'LblVerzeJadra
        '
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.ItalicAsString = "False"
        Appearance33.FontData.Name = "Tahoma"
        Appearance33.ForeColor = System.Drawing.Color.Black
        Me.LblVerzeJadra.Appearance = Appearance33
        Me.LblVerzeJadra.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVerzeJadra.ForeColor = System.Drawing.Color.White
        Me.LblVerzeJadra.Location = New System.Drawing.Point(138, 215)
        Me.LblVerzeJadra.Name = "LblVerzeJadra"
        Me.LblVerzeJadra.Size = New System.Drawing.Size(155, 18)
        Me.LblVerzeJadra.TabIndex = 38
        '
        'Label3
        '
        Appearance41.FontData.ItalicAsString = "False"
        Appearance41.FontData.Name = "Tahoma"
        Appearance41.ForeColor = System.Drawing.Color.Black
        Me.Label3.Appearance = Appearance41
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(28, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 37
        Me.Label3.Tag = "<LS:2586#>"
        Me.Label3.Text = "Verze jádra :"
        '
        'LblServer
        '
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.ItalicAsString = "False"
        Appearance42.FontData.Name = "Tahoma"
        Appearance42.ForeColor = System.Drawing.Color.Black
        Me.LblServer.Appearance = Appearance42
        Me.LblServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblServer.ForeColor = System.Drawing.Color.White
        Me.LblServer.Location = New System.Drawing.Point(138, 235)
        Me.LblServer.Name = "LblServer"
        Me.LblServer.Size = New System.Drawing.Size(155, 18)
        Me.LblServer.TabIndex = 39
        '
        'LblIC
        '
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.FontData.ItalicAsString = "False"
        Appearance45.FontData.Name = "Tahoma"
        Appearance45.ForeColor = System.Drawing.Color.Black
        Me.LblIC.Appearance = Appearance45
        Me.LblIC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblIC.ForeColor = System.Drawing.Color.White
        Me.LblIC.Location = New System.Drawing.Point(138, 175)
        Me.LblIC.Name = "LblIC"
        Me.LblIC.Size = New System.Drawing.Size(414, 18)
        Me.LblIC.TabIndex = 32
        '
        'LblStat
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.ItalicAsString = "False"
        Appearance14.FontData.Name = "Tahoma"
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.LblStat.Appearance = Appearance14
        Me.LblStat.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStat.ForeColor = System.Drawing.Color.White
        Me.LblStat.Location = New System.Drawing.Point(138, 155)
        Me.LblStat.Name = "LblStat"
        Me.LblStat.Size = New System.Drawing.Size(414, 18)
        Me.LblStat.TabIndex = 31
        '
        'LblPSC
        '
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.ItalicAsString = "False"
        Appearance16.FontData.Name = "Tahoma"
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.LblPSC.Appearance = Appearance16
        Me.LblPSC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPSC.ForeColor = System.Drawing.Color.White
        Me.LblPSC.Location = New System.Drawing.Point(138, 135)
        Me.LblPSC.Name = "LblPSC"
        Me.LblPSC.Size = New System.Drawing.Size(52, 18)
        Me.LblPSC.TabIndex = 30
        '
        'LblMesto
        '
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.ItalicAsString = "False"
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.LblMesto.Appearance = Appearance10
        Me.LblMesto.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMesto.ForeColor = System.Drawing.Color.White
        Me.LblMesto.Location = New System.Drawing.Point(244, 135)
        Me.LblMesto.Name = "LblMesto"
        Me.LblMesto.Size = New System.Drawing.Size(308, 18)
        Me.LblMesto.TabIndex = 29
        '
        'LblAdresa
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.ItalicAsString = "False"
        Appearance20.FontData.Name = "Tahoma"
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.LblAdresa.Appearance = Appearance20
        Me.LblAdresa.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAdresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblAdresa.ForeColor = System.Drawing.Color.White
        Me.LblAdresa.Location = New System.Drawing.Point(138, 115)
        Me.LblAdresa.Name = "LblAdresa"
        Me.LblAdresa.Size = New System.Drawing.Size(414, 18)
        Me.LblAdresa.TabIndex = 28
        '
        'LblVlastnik
        '
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.ItalicAsString = "False"
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.LblVlastnik.Appearance = Appearance9
        Me.LblVlastnik.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVlastnik.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVlastnik.ForeColor = System.Drawing.Color.White
        Me.LblVlastnik.Location = New System.Drawing.Point(138, 95)
        Me.LblVlastnik.Name = "LblVlastnik"
        Me.LblVlastnik.Size = New System.Drawing.Size(414, 18)
        Me.LblVlastnik.TabIndex = 27
        '
        'Label9
        '
        Appearance40.FontData.ItalicAsString = "False"
        Appearance40.FontData.Name = "Tahoma"
        Appearance40.ForeColor = System.Drawing.Color.Black
        Me.Label9.Appearance = Appearance40
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(28, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 18)
        Me.Label9.TabIndex = 25
        Me.Label9.Tag = "<LS:2584#>"
        Me.Label9.Text = "Stát :"
        '
        'Label10
        '
        Appearance15.FontData.ItalicAsString = "False"
        Appearance15.FontData.Name = "Tahoma"
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.Label10.Appearance = Appearance15
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(28, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 18)
        Me.Label10.TabIndex = 26
        Me.Label10.Tag = "<LS:2585#>"
        Me.Label10.Text = "IČ :"
        '
        'Label7
        '
        Appearance35.FontData.ItalicAsString = "False"
        Appearance35.FontData.Name = "Tahoma"
        Appearance35.ForeColor = System.Drawing.Color.Black
        Me.Label7.Appearance = Appearance35
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(192, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 18)
        Me.Label7.TabIndex = 23
        Me.Label7.Tag = "<LS:2583#>"
        Me.Label7.Text = "Město :"
        '
        'Label8
        '
        Appearance11.FontData.ItalicAsString = "False"
        Appearance11.FontData.Name = "Tahoma"
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.Label8.Appearance = Appearance11
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(28, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 18)
        Me.Label8.TabIndex = 24
        Me.Label8.Tag = "<LS:2582#>"
        Me.Label8.Text = "PSČ :"
        '
        'Label4
        '
        Appearance36.FontData.ItalicAsString = "False"
        Appearance36.FontData.Name = "Tahoma"
        Appearance36.ForeColor = System.Drawing.Color.Black
        Me.Label4.Appearance = Appearance36
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(28, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 21
        Me.Label4.Tag = "<LS:2580#>"
        Me.Label4.Text = "Vlastník licence :"
        '
        'Label6
        '
        Appearance17.FontData.ItalicAsString = "False"
        Appearance17.FontData.Name = "Tahoma"
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.Label6.Appearance = Appearance17
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(28, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 18)
        Me.Label6.TabIndex = 22
        Me.Label6.Tag = "<LS:2581#>"
        Me.Label6.Text = "Adresa sídla :"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColorInternal = System.Drawing.Color.Transparent
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(513, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowFocusRect = False
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Tag = "<LS:2589#>"
        Me.btnClose.Text = "Zavřít"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 317)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(595, 44)
        Me.Panel6.TabIndex = 430
        '
        'UltraLabel7
        '
        Appearance37.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance37.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraLabel7.Appearance = Appearance37
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(595, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = Global.Core.My.Resources.Resources.LogoIxleza_Color_30px
        Me.PictureBox1.Location = New System.Drawing.Point(21, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(553, 50)
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'UltraGroupBox1
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.LightGray
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.FontData.BoldAsString = "True"
        Me.UltraGroupBox1.Appearance = Appearance44
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularRaised
        Me.UltraGroupBox1.ContentPadding.Bottom = 20
        Me.UltraGroupBox1.ContentPadding.Left = 20
        Me.UltraGroupBox1.ContentPadding.Right = 20
        Me.UltraGroupBox1.ContentPadding.Top = 20
        Me.UltraGroupBox1.Controls.Add(Me.PictureBox1)
        Me.UltraGroupBox1.Controls.Add(Me.LblScript)
        Me.UltraGroupBox1.Controls.Add(Me.Label4)
        Me.UltraGroupBox1.Controls.Add(Me.Label2)
        Me.UltraGroupBox1.Controls.Add(Me.LblPSC)
        Me.UltraGroupBox1.Controls.Add(Me.LblStat)
        Me.UltraGroupBox1.Controls.Add(Me.Label1)
        Me.UltraGroupBox1.Controls.Add(Me.LblMesto)
        Me.UltraGroupBox1.Controls.Add(Me.Label6)
        Me.UltraGroupBox1.Controls.Add(Me.LblIC)
        Me.UltraGroupBox1.Controls.Add(Me.LblVerzeJadra)
        Me.UltraGroupBox1.Controls.Add(Me.LblAdresa)
        Me.UltraGroupBox1.Controls.Add(Me.Label8)
        Me.UltraGroupBox1.Controls.Add(Me.LblVlastnik)
        Me.UltraGroupBox1.Controls.Add(Me.Label3)
        Me.UltraGroupBox1.Controls.Add(Me.Label9)
        Me.UltraGroupBox1.Controls.Add(Me.Label7)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Controls.Add(Me.LblServer)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(595, 317)
        Me.UltraGroupBox1.TabIndex = 431
        '
        'FrmAbout
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(595, 361)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "O Programu..."
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
