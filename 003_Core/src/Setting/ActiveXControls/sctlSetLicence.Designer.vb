Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetLicence
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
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
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblMesto = New Infragistics.Win.Misc.UltraLabel()
        Me.LblStat = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDic = New Infragistics.Win.Misc.UltraLabel()
        Me.LblIco = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPSC = New Infragistics.Win.Misc.UltraLabel()
        Me.LblUlice = New Infragistics.Win.Misc.UltraLabel()
        Me.LblOkres = New Infragistics.Win.Misc.UltraLabel()
        Me.LblKraj = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label18 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label19 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblNazev = New Infragistics.Win.Misc.UltraLabel()
        Me.Button1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblMesto
        '
        Me.LblMesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.TextHAlignAsString = "Left"
        Me.LblMesto.Appearance = Appearance1
        Me.LblMesto.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMesto.ForeColor = System.Drawing.Color.Black
        Me.LblMesto.Location = New System.Drawing.Point(257, 59)
        Me.LblMesto.Name = "LblMesto"
        Me.LblMesto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMesto.Size = New System.Drawing.Size(370, 16)
        Me.LblMesto.TabIndex = 358
        '
        'LblStat
        '
        Me.LblStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblStat.Appearance = Appearance2
        Me.LblStat.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStat.ForeColor = System.Drawing.Color.Black
        Me.LblStat.Location = New System.Drawing.Point(139, 113)
        Me.LblStat.Name = "LblStat"
        Me.LblStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStat.Size = New System.Drawing.Size(488, 16)
        Me.LblStat.TabIndex = 359
        '
        'LblDic
        '
        Me.LblDic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblDic.Appearance = Appearance3
        Me.LblDic.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDic.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDic.ForeColor = System.Drawing.Color.Black
        Me.LblDic.Location = New System.Drawing.Point(375, 131)
        Me.LblDic.Name = "LblDic"
        Me.LblDic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDic.Size = New System.Drawing.Size(252, 16)
        Me.LblDic.TabIndex = 360
        '
        'LblIco
        '
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblIco.Appearance = Appearance4
        Me.LblIco.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblIco.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblIco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblIco.ForeColor = System.Drawing.Color.Black
        Me.LblIco.Location = New System.Drawing.Point(139, 131)
        Me.LblIco.Name = "LblIco"
        Me.LblIco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblIco.Size = New System.Drawing.Size(172, 16)
        Me.LblIco.TabIndex = 361
        '
        'LblPSC
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblPSC.Appearance = Appearance5
        Me.LblPSC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPSC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPSC.ForeColor = System.Drawing.Color.Black
        Me.LblPSC.Location = New System.Drawing.Point(139, 59)
        Me.LblPSC.Name = "LblPSC"
        Me.LblPSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPSC.Size = New System.Drawing.Size(64, 16)
        Me.LblPSC.TabIndex = 362
        '
        'LblUlice
        '
        Me.LblUlice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblUlice.Appearance = Appearance6
        Me.LblUlice.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblUlice.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUlice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblUlice.ForeColor = System.Drawing.Color.Black
        Me.LblUlice.Location = New System.Drawing.Point(139, 31)
        Me.LblUlice.Name = "LblUlice"
        Me.LblUlice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblUlice.Size = New System.Drawing.Size(488, 26)
        Me.LblUlice.TabIndex = 363
        '
        'LblOkres
        '
        Me.LblOkres.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.LblOkres.Appearance = Appearance7
        Me.LblOkres.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblOkres.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblOkres.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblOkres.ForeColor = System.Drawing.Color.Black
        Me.LblOkres.Location = New System.Drawing.Point(139, 77)
        Me.LblOkres.Name = "LblOkres"
        Me.LblOkres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblOkres.Size = New System.Drawing.Size(488, 16)
        Me.LblOkres.TabIndex = 364
        '
        'LblKraj
        '
        Me.LblKraj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextVAlignAsString = "Middle"
        Me.LblKraj.Appearance = Appearance8
        Me.LblKraj.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblKraj.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblKraj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblKraj.ForeColor = System.Drawing.Color.Black
        Me.LblKraj.Location = New System.Drawing.Point(139, 95)
        Me.LblKraj.Name = "LblKraj"
        Me.LblKraj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblKraj.Size = New System.Drawing.Size(488, 16)
        Me.LblKraj.TabIndex = 365
        '
        'Label10
        '
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Middle"
        Me.Label10.Appearance = Appearance9
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(17, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 295
        Me.Label10.Tag = "<LS:1552#>"
        Me.Label10.Text = "Okres :"
        '
        'Label12
        '
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Middle"
        Me.Label12.Appearance = Appearance10
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(17, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 294
        Me.Label12.Tag = "<LS:1553#>"
        Me.Label12.Text = "Kraj :"
        '
        'Label8
        '
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.Label8.Appearance = Appearance11
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(17, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 296
        Me.Label8.Tag = "<LS:1551#>"
        Me.Label8.Text = "PSČ :"
        '
        'Label2
        '
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance12
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(17, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(120, 26)
        Me.Label2.TabIndex = 298
        Me.Label2.Tag = "<LS:1550#>"
        Me.Label2.Text = "Ulice :"
        '
        'Label3
        '
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance13
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(205, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 297
        Me.Label3.Tag = "<LS:1556#>"
        Me.Label3.Text = "Město :"
        '
        'Label14
        '
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextVAlignAsString = "Middle"
        Me.Label14.Appearance = Appearance14
        Me.Label14.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(17, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(120, 16)
        Me.Label14.TabIndex = 293
        Me.Label14.Tag = "<LS:1554#>"
        Me.Label14.Text = "Stát :"
        '
        'Label1
        '
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance15
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 302
        Me.Label1.Tag = "<LS:1549#>"
        Me.Label1.Text = "Přesný název firmy :"
        '
        'Label18
        '
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.Label18.Appearance = Appearance16
        Me.Label18.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(17, 131)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(120, 16)
        Me.Label18.TabIndex = 353
        Me.Label18.Tag = "<LS:1555#>"
        Me.Label18.Text = "IČ :"
        '
        'Label19
        '
        Appearance17.TextHAlignAsString = "Left"
        Appearance17.TextVAlignAsString = "Middle"
        Me.Label19.Appearance = Appearance17
        Me.Label19.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(313, 131)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(60, 16)
        Me.Label19.TabIndex = 355
        Me.Label19.Tag = "<LS:1557#>"
        Me.Label19.Text = "DIČ :"
        '
        'LblNazev
        '
        Me.LblNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Tahoma"
        Appearance18.TextHAlignAsString = "Left"
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblNazev.Appearance = Appearance18
        Me.LblNazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNazev.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblNazev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNazev.ForeColor = System.Drawing.Color.Black
        Me.LblNazev.Location = New System.Drawing.Point(139, 13)
        Me.LblNazev.Name = "LblNazev"
        Me.LblNazev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblNazev.Size = New System.Drawing.Size(488, 16)
        Me.LblNazev.TabIndex = 357
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColorInternal = System.Drawing.SystemColors.Control
        Me.Button1.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Button1.Location = New System.Drawing.Point(535, 178)
        Me.Button1.Name = "Button1"
        Me.Button1.ShowOutline = False
        Me.Button1.Size = New System.Drawing.Size(92, 25)
        Me.Button1.TabIndex = 357
        Me.Button1.Tag = "<LS:1558#>"
        Me.Button1.Text = "Načíst licenci"
        Me.Button1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGroupBox2
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.UltraGroupBox2.Appearance = Appearance19
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance20
        Me.UltraGroupBox2.ContentPadding.Top = 3
        Me.UltraGroupBox2.Controls.Add(Me.Panel3)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(644, 221)
        Me.UltraGroupBox2.TabIndex = 405
        Me.UltraGroupBox2.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.LblNazev)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.LblMesto)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.LblStat)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.LblDic)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.LblIco)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.LblPSC)
        Me.Panel3.Controls.Add(Me.LblKraj)
        Me.Panel3.Controls.Add(Me.LblUlice)
        Me.Panel3.Controls.Add(Me.LblOkres)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(638, 215)
        Me.Panel3.TabIndex = 0
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 215)
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(638, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 215)
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(638, 0)
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 215)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(638, 0)
        '
        'sctlSetLicence
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Name = "sctlSetLicence"
        Me.Size = New System.Drawing.Size(644, 468)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label18 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Button1 As Infragistics.Win.Misc.UltraButton
    Public WithEvents LblNazev As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblMesto As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblStat As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblDic As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblIco As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblPSC As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblUlice As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblOkres As Infragistics.Win.Misc.UltraLabel
    Public WithEvents LblKraj As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
End Namespace
