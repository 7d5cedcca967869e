<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLevelLock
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance7 = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton10 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton11 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton12 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton13 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton14 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton15 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton16 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton9 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLevelLock))
        EditorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance8 = New Infragistics.Win.Appearance
        EditorButton2 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance9 = New Infragistics.Win.Appearance
        Appearance10 = New Infragistics.Win.Appearance
        EditorButton3 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance11 = New Infragistics.Win.Appearance
        EditorButton4 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance12 = New Infragistics.Win.Appearance
        Appearance13 = New Infragistics.Win.Appearance
        EditorButton5 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance14 = New Infragistics.Win.Appearance
        EditorButton6 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance15 = New Infragistics.Win.Appearance
        Appearance16 = New Infragistics.Win.Appearance
        EditorButton7 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance17 = New Infragistics.Win.Appearance
        EditorButton8 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance18 = New Infragistics.Win.Appearance
        Appearance19 = New Infragistics.Win.Appearance
        EditorButton9 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance20 = New Infragistics.Win.Appearance
        EditorButton10 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance21 = New Infragistics.Win.Appearance
        Appearance22 = New Infragistics.Win.Appearance
        EditorButton11 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance23 = New Infragistics.Win.Appearance
        EditorButton12 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance24 = New Infragistics.Win.Appearance
        Appearance25 = New Infragistics.Win.Appearance
        Appearance26 = New Infragistics.Win.Appearance
        EditorButton13 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance27 = New Infragistics.Win.Appearance
        EditorButton14 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance28 = New Infragistics.Win.Appearance
        Appearance29 = New Infragistics.Win.Appearance
        EditorButton15 = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Appearance30 = New Infragistics.Win.Appearance
        EditorButton16 = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Appearance31 = New Infragistics.Win.Appearance
        Appearance32 = New Infragistics.Win.Appearance
        Me.lblLevel6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLevel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLevel4 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLevel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLevel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLevel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Podpis6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Podpis5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Podpis4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Podpis3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Podpis2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Podpis1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblLevel7 = New Infragistics.Win.Misc.UltraLabel
        Me.Podpis7 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.pnLevel1 = New System.Windows.Forms.Panel
        Me.pnLevel2 = New System.Windows.Forms.Panel
        Me.pnLevel3 = New System.Windows.Forms.Panel
        Me.pnLevel4 = New System.Windows.Forms.Panel
        Me.pnLevel5 = New System.Windows.Forms.Panel
        Me.pnLevel6 = New System.Windows.Forms.Panel
        Me.pnLevel7 = New System.Windows.Forms.Panel
        Me.pnLevel8 = New System.Windows.Forms.Panel
        Me.Podpis8 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblLevel8 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.Podpis6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Podpis7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnLevel1.SuspendLayout()
        Me.pnLevel2.SuspendLayout()
        Me.pnLevel3.SuspendLayout()
        Me.pnLevel4.SuspendLayout()
        Me.pnLevel5.SuspendLayout()
        Me.pnLevel6.SuspendLayout()
        Me.pnLevel7.SuspendLayout()
        Me.pnLevel8.SuspendLayout()
        CType(Me.Podpis8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLevel6
        '
        Appearance1.FontData.Name = "Tahoma"
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblLevel6.Appearance = Appearance1
        Me.lblLevel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel6.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel6.Name = "lblLevel6"
        Me.lblLevel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel6.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel6.TabIndex = 279
        Me.lblLevel6.Tag = "<LS:2454#>"
        Me.lblLevel6.Text = "Schválení úhrady :"
        '
        'lblLevel5
        '
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Gray
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblLevel5.Appearance = Appearance2
        Me.lblLevel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel5.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel5.Name = "lblLevel5"
        Me.lblLevel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel5.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel5.TabIndex = 278
        Me.lblLevel5.Tag = "<LS:2453#>"
        Me.lblLevel5.Text = "Příjem na sklad :"
        '
        'lblLevel4
        '
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.ForeColor = System.Drawing.Color.Gray
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblLevel4.Appearance = Appearance3
        Me.lblLevel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel4.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel4.Name = "lblLevel4"
        Me.lblLevel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel4.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel4.TabIndex = 277
        Me.lblLevel4.Tag = "<LS:2452#>"
        Me.lblLevel4.Text = "Formální správnost :"
        '
        'lblLevel3
        '
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblLevel3.Appearance = Appearance4
        Me.lblLevel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel3.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel3.Name = "lblLevel3"
        Me.lblLevel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel3.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel3.TabIndex = 276
        Me.lblLevel3.Tag = "<LS:2451#>"
        Me.lblLevel3.Text = "Přejímací protokol :"
        '
        'lblLevel2
        '
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblLevel2.Appearance = Appearance5
        Me.lblLevel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel2.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel2.Name = "lblLevel2"
        Me.lblLevel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel2.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel2.TabIndex = 275
        Me.lblLevel2.Tag = "<LS:2450#>"
        Me.lblLevel2.Text = "Navedení položek :"
        '
        'lblLevel1
        '
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.ForeColor = System.Drawing.Color.Gray
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblLevel1.Appearance = Appearance6
        Me.lblLevel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel1.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel1.Name = "lblLevel1"
        Me.lblLevel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel1.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel1.TabIndex = 274
        Me.lblLevel1.Tag = "<LS:2449#>"
        Me.lblLevel1.Text = "Obecné informace :"
        '
        'Podpis6
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.BorderColor = System.Drawing.Color.Gainsboro
        Appearance7.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.Podpis6.Appearance = Appearance7
        Me.Podpis6.AutoSize = False
        Me.Podpis6.BackColor = System.Drawing.Color.Transparent
        Me.Podpis6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.TextHAlignAsString = "Center"
        EditorButton1.Appearance = Appearance8
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton1.Key = "Lock"
        EditorButton1.Text = "Provést"
        EditorButton1.Width = 50
        Appearance9.TextHAlignAsString = "Center"
        EditorButton2.Appearance = Appearance9
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton2.Key = "Unlock"
        EditorButton2.Text = "Zrušit"
        EditorButton2.Width = 50
        Me.Podpis6.ButtonsRight.Add(EditorButton1)
        Me.Podpis6.ButtonsRight.Add(EditorButton2)
        Me.Podpis6.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis6.Location = New System.Drawing.Point(129, 2)
        Me.Podpis6.MaxLength = 80
        Me.Podpis6.Name = "Podpis6"
        Me.Podpis6.ReadOnly = True
        Me.Podpis6.Size = New System.Drawing.Size(446, 20)
        Me.Podpis6.TabIndex = 273
        Me.Podpis6.Tag = "<LS:2455#>"
        Me.Podpis6.Text = "Neprovedeno"
        Me.Podpis6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Podpis5
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BorderColor = System.Drawing.Color.Gainsboro
        Appearance10.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.Image = My.Resources.Secure1
        Me.Podpis5.Appearance = Appearance10
        Me.Podpis5.AutoSize = False
        Me.Podpis5.BackColor = System.Drawing.Color.Transparent
        Me.Podpis5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.TextHAlignAsString = "Center"
        EditorButton3.Appearance = Appearance11
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton3.Key = "Lock"
        EditorButton3.Text = "Provést"
        EditorButton3.Width = 50
        Appearance12.TextHAlignAsString = "Center"
        EditorButton4.Appearance = Appearance12
        EditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton4.Key = "Unlock"
        EditorButton4.Text = "Zrušit"
        EditorButton4.Width = 50
        Me.Podpis5.ButtonsRight.Add(EditorButton3)
        Me.Podpis5.ButtonsRight.Add(EditorButton4)
        Me.Podpis5.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis5.Location = New System.Drawing.Point(129, 2)
        Me.Podpis5.MaxLength = 80
        Me.Podpis5.Name = "Podpis5"
        Me.Podpis5.ReadOnly = True
        Me.Podpis5.Size = New System.Drawing.Size(446, 20)
        Me.Podpis5.TabIndex = 272
        Me.Podpis5.Tag = "<LS:2455#>"
        Me.Podpis5.Text = "Neprovedeno"
        Me.Podpis5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Podpis4
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.BorderColor = System.Drawing.Color.Gainsboro
        Appearance13.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.Image = CType(resources.GetObject("Appearance192.Image"), Object)
        Me.Podpis4.Appearance = Appearance13
        Me.Podpis4.AutoSize = False
        Me.Podpis4.BackColor = System.Drawing.Color.Transparent
        Me.Podpis4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.TextHAlignAsString = "Center"
        EditorButton5.Appearance = Appearance14
        EditorButton5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton5.Key = "Lock"
        EditorButton5.Text = "Provést"
        EditorButton5.Width = 50
        Appearance15.TextHAlignAsString = "Center"
        EditorButton6.Appearance = Appearance15
        EditorButton6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton6.Key = "Unlock"
        EditorButton6.Text = "Zrušit"
        EditorButton6.Width = 50
        Me.Podpis4.ButtonsRight.Add(EditorButton5)
        Me.Podpis4.ButtonsRight.Add(EditorButton6)
        Me.Podpis4.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis4.Location = New System.Drawing.Point(129, 2)
        Me.Podpis4.MaxLength = 80
        Me.Podpis4.Name = "Podpis4"
        Me.Podpis4.ReadOnly = True
        Me.Podpis4.Size = New System.Drawing.Size(446, 20)
        Me.Podpis4.TabIndex = 271
        Me.Podpis4.Tag = "<LS:2455#>"
        Me.Podpis4.Text = "Neprovedeno"
        Me.Podpis4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Podpis3
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.BorderColor = System.Drawing.Color.Gainsboro
        Appearance16.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance16.FontData.Name = "Tahoma"
        Appearance16.Image = CType(resources.GetObject("Appearance195.Image"), Object)
        Me.Podpis3.Appearance = Appearance16
        Me.Podpis3.AutoSize = False
        Me.Podpis3.BackColor = System.Drawing.Color.Transparent
        Me.Podpis3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.TextHAlignAsString = "Center"
        EditorButton7.Appearance = Appearance17
        EditorButton7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton7.Key = "Lock"
        EditorButton7.Text = "Provést"
        EditorButton7.Width = 50
        Appearance18.TextHAlignAsString = "Center"
        EditorButton8.Appearance = Appearance18
        EditorButton8.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton8.Key = "Unlock"
        EditorButton8.Text = "Zrušit"
        EditorButton8.Width = 50
        Me.Podpis3.ButtonsRight.Add(EditorButton7)
        Me.Podpis3.ButtonsRight.Add(EditorButton8)
        Me.Podpis3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis3.Location = New System.Drawing.Point(129, 2)
        Me.Podpis3.MaxLength = 80
        Me.Podpis3.Name = "Podpis3"
        Me.Podpis3.ReadOnly = True
        Me.Podpis3.Size = New System.Drawing.Size(446, 20)
        Me.Podpis3.TabIndex = 270
        Me.Podpis3.Tag = "<LS:2455#>"
        Me.Podpis3.Text = "Neprovedeno"
        Me.Podpis3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Podpis2
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.BorderColor = System.Drawing.Color.Gainsboro
        Appearance19.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance19.FontData.Name = "Tahoma"
        Appearance19.Image = CType(resources.GetObject("Appearance198.Image"), Object)
        Me.Podpis2.Appearance = Appearance19
        Me.Podpis2.AutoSize = False
        Me.Podpis2.BackColor = System.Drawing.Color.Transparent
        Me.Podpis2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.TextHAlignAsString = "Center"
        EditorButton9.Appearance = Appearance20
        EditorButton9.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton9.Key = "Lock"
        EditorButton9.Text = "Provést"
        EditorButton9.Width = 50
        Appearance21.TextHAlignAsString = "Center"
        EditorButton10.Appearance = Appearance21
        EditorButton10.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton10.Key = "Unlock"
        EditorButton10.Text = "Zrušit"
        EditorButton10.Width = 50
        Me.Podpis2.ButtonsRight.Add(EditorButton9)
        Me.Podpis2.ButtonsRight.Add(EditorButton10)
        Me.Podpis2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis2.Location = New System.Drawing.Point(129, 2)
        Me.Podpis2.MaxLength = 80
        Me.Podpis2.Name = "Podpis2"
        Me.Podpis2.ReadOnly = True
        Me.Podpis2.Size = New System.Drawing.Size(446, 20)
        Me.Podpis2.TabIndex = 269
        Me.Podpis2.Tag = "<LS:2455#>"
        Me.Podpis2.Text = "Neprovedeno"
        Me.Podpis2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Podpis1
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.BorderColor = System.Drawing.Color.Gainsboro
        Appearance22.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance22.FontData.Name = "Tahoma"
        Appearance22.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.Podpis1.Appearance = Appearance22
        Me.Podpis1.AutoSize = False
        Me.Podpis1.BackColor = System.Drawing.Color.Transparent
        Me.Podpis1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.TextHAlignAsString = "Center"
        EditorButton11.Appearance = Appearance23
        EditorButton11.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton11.Key = "Lock"
        EditorButton11.Text = "Provést"
        EditorButton11.Width = 50
        Appearance24.TextHAlignAsString = "Center"
        EditorButton12.Appearance = Appearance24
        EditorButton12.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton12.Key = "Unlock"
        EditorButton12.Text = "Zrušit"
        EditorButton12.Width = 50
        Me.Podpis1.ButtonsRight.Add(EditorButton11)
        Me.Podpis1.ButtonsRight.Add(EditorButton12)
        Me.Podpis1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis1.Location = New System.Drawing.Point(129, 2)
        Me.Podpis1.MaxLength = 80
        Me.Podpis1.Name = "Podpis1"
        Me.Podpis1.ReadOnly = True
        Me.Podpis1.Size = New System.Drawing.Size(446, 20)
        Me.Podpis1.TabIndex = 268
        Me.Podpis1.Tag = "<LS:2455#>"
        Me.Podpis1.Text = "Neprovedeno"
        Me.Podpis1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLevel7
        '
        Appearance25.FontData.Name = "Tahoma"
        Appearance25.ForeColor = System.Drawing.Color.Gray
        Appearance25.TextHAlignAsString = "Left"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblLevel7.Appearance = Appearance25
        Me.lblLevel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel7.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel7.Name = "lblLevel7"
        Me.lblLevel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel7.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel7.TabIndex = 281
        Me.lblLevel7.Tag = "<LS:2454#>"
        Me.lblLevel7.Text = "Schválení úhrady :"
        '
        'Podpis7
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Appearance26.BorderColor = System.Drawing.Color.Gainsboro
        Appearance26.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance26.FontData.Name = "Tahoma"
        Appearance26.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Me.Podpis7.Appearance = Appearance26
        Me.Podpis7.AutoSize = False
        Me.Podpis7.BackColor = System.Drawing.Color.Transparent
        Me.Podpis7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance27.TextHAlignAsString = "Center"
        EditorButton13.Appearance = Appearance27
        EditorButton13.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton13.Key = "Lock"
        EditorButton13.Text = "Provést"
        EditorButton13.Width = 50
        Appearance28.TextHAlignAsString = "Center"
        EditorButton14.Appearance = Appearance28
        EditorButton14.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton14.Key = "Unlock"
        EditorButton14.Text = "Zrušit"
        EditorButton14.Width = 50
        Me.Podpis7.ButtonsRight.Add(EditorButton13)
        Me.Podpis7.ButtonsRight.Add(EditorButton14)
        Me.Podpis7.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis7.Location = New System.Drawing.Point(129, 2)
        Me.Podpis7.MaxLength = 80
        Me.Podpis7.Name = "Podpis7"
        Me.Podpis7.ReadOnly = True
        Me.Podpis7.Size = New System.Drawing.Size(446, 20)
        Me.Podpis7.TabIndex = 280
        Me.Podpis7.Tag = "<LS:2455#>"
        Me.Podpis7.Text = "Neprovedeno"
        Me.Podpis7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnLevel1
        '
        Me.pnLevel1.Controls.Add(Me.Podpis1)
        Me.pnLevel1.Controls.Add(Me.lblLevel1)
        Me.pnLevel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel1.Location = New System.Drawing.Point(0, 0)
        Me.pnLevel1.Name = "pnLevel1"
        Me.pnLevel1.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel1.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel1.TabIndex = 282
        '
        'pnLevel2
        '
        Me.pnLevel2.Controls.Add(Me.Podpis2)
        Me.pnLevel2.Controls.Add(Me.lblLevel2)
        Me.pnLevel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel2.Location = New System.Drawing.Point(0, 24)
        Me.pnLevel2.Name = "pnLevel2"
        Me.pnLevel2.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel2.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel2.TabIndex = 283
        '
        'pnLevel3
        '
        Me.pnLevel3.Controls.Add(Me.Podpis3)
        Me.pnLevel3.Controls.Add(Me.lblLevel3)
        Me.pnLevel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel3.Location = New System.Drawing.Point(0, 48)
        Me.pnLevel3.Name = "pnLevel3"
        Me.pnLevel3.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel3.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel3.TabIndex = 284
        '
        'pnLevel4
        '
        Me.pnLevel4.Controls.Add(Me.Podpis4)
        Me.pnLevel4.Controls.Add(Me.lblLevel4)
        Me.pnLevel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel4.Location = New System.Drawing.Point(0, 72)
        Me.pnLevel4.Name = "pnLevel4"
        Me.pnLevel4.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel4.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel4.TabIndex = 285
        '
        'pnLevel5
        '
        Me.pnLevel5.Controls.Add(Me.Podpis5)
        Me.pnLevel5.Controls.Add(Me.lblLevel5)
        Me.pnLevel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel5.Location = New System.Drawing.Point(0, 96)
        Me.pnLevel5.Name = "pnLevel5"
        Me.pnLevel5.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel5.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel5.TabIndex = 286
        '
        'pnLevel6
        '
        Me.pnLevel6.Controls.Add(Me.Podpis6)
        Me.pnLevel6.Controls.Add(Me.lblLevel6)
        Me.pnLevel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel6.Location = New System.Drawing.Point(0, 120)
        Me.pnLevel6.Name = "pnLevel6"
        Me.pnLevel6.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel6.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel6.TabIndex = 287
        '
        'pnLevel7
        '
        Me.pnLevel7.Controls.Add(Me.Podpis7)
        Me.pnLevel7.Controls.Add(Me.lblLevel7)
        Me.pnLevel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel7.Location = New System.Drawing.Point(0, 144)
        Me.pnLevel7.Name = "pnLevel7"
        Me.pnLevel7.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel7.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel7.TabIndex = 288
        '
        'pnLevel8
        '
        Me.pnLevel8.Controls.Add(Me.Podpis8)
        Me.pnLevel8.Controls.Add(Me.lblLevel8)
        Me.pnLevel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLevel8.Location = New System.Drawing.Point(0, 168)
        Me.pnLevel8.Name = "pnLevel8"
        Me.pnLevel8.Padding = New System.Windows.Forms.Padding(2)
        Me.pnLevel8.Size = New System.Drawing.Size(577, 24)
        Me.pnLevel8.TabIndex = 289
        '
        'Podpis8
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.BorderColor = System.Drawing.Color.Gainsboro
        Appearance29.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance29.FontData.Name = "Tahoma"
        Appearance29.Image = CType(resources.GetObject("Appearance186.Image"), Object)
        Me.Podpis8.Appearance = Appearance29
        Me.Podpis8.AutoSize = False
        Me.Podpis8.BackColor = System.Drawing.Color.Transparent
        Me.Podpis8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.TextHAlignAsString = "Center"
        EditorButton15.Appearance = Appearance30
        EditorButton15.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton15.Key = "Lock"
        EditorButton15.Text = "Provést"
        EditorButton15.Width = 50
        Appearance31.TextHAlignAsString = "Center"
        EditorButton16.Appearance = Appearance31
        EditorButton16.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton16.Key = "Unlock"
        EditorButton16.Text = "Zrušit"
        EditorButton16.Width = 50
        Me.Podpis8.ButtonsRight.Add(EditorButton15)
        Me.Podpis8.ButtonsRight.Add(EditorButton16)
        Me.Podpis8.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.Podpis8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Podpis8.Location = New System.Drawing.Point(129, 2)
        Me.Podpis8.MaxLength = 80
        Me.Podpis8.Name = "Podpis8"
        Me.Podpis8.ReadOnly = True
        Me.Podpis8.Size = New System.Drawing.Size(446, 20)
        Me.Podpis8.TabIndex = 283
        Me.Podpis8.Tag = "<LS:2455#>"
        Me.Podpis8.Text = "Neprovedeno"
        Me.Podpis8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLevel8
        '
        Appearance32.FontData.Name = "Tahoma"
        Appearance32.ForeColor = System.Drawing.Color.Gray
        Appearance32.TextHAlignAsString = "Left"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblLevel8.Appearance = Appearance32
        Me.lblLevel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLevel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLevel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel8.Location = New System.Drawing.Point(2, 2)
        Me.lblLevel8.Name = "lblLevel8"
        Me.lblLevel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel8.Size = New System.Drawing.Size(127, 20)
        Me.lblLevel8.TabIndex = 282
        Me.lblLevel8.Tag = "<LS:2454#>"
        Me.lblLevel8.Text = "Schválení úhrady :"
        '
        'ctlLevelLock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.pnLevel8)
        Me.Controls.Add(Me.pnLevel7)
        Me.Controls.Add(Me.pnLevel6)
        Me.Controls.Add(Me.pnLevel5)
        Me.Controls.Add(Me.pnLevel4)
        Me.Controls.Add(Me.pnLevel3)
        Me.Controls.Add(Me.pnLevel2)
        Me.Controls.Add(Me.pnLevel1)
        Me.Name = "ctlLevelLock"
        Me.Size = New System.Drawing.Size(577, 253)
        CType(Me.Podpis6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Podpis7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnLevel1.ResumeLayout(False)
        Me.pnLevel2.ResumeLayout(False)
        Me.pnLevel3.ResumeLayout(False)
        Me.pnLevel4.ResumeLayout(False)
        Me.pnLevel5.ResumeLayout(False)
        Me.pnLevel6.ResumeLayout(False)
        Me.pnLevel7.ResumeLayout(False)
        Me.pnLevel8.ResumeLayout(False)
        CType(Me.Podpis8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblLevel6 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblLevel5 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblLevel4 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblLevel3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblLevel2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblLevel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Podpis6 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Podpis5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Podpis4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Podpis3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Podpis2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Podpis1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents lblLevel7 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Podpis7 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents pnLevel1 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel2 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel3 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel4 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel5 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel6 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel7 As System.Windows.Forms.Panel
    Friend WithEvents pnLevel8 As System.Windows.Forms.Panel
    Public WithEvents Podpis8 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents lblLevel8 As Infragistics.Win.Misc.UltraLabel
End Class
