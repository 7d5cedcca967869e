<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUhrady
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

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
        Me.LblMena3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblMena2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblMena1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblOdberatel = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDatum = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDoklad = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblZbyvaUhradit = New Infragistics.Win.Misc.UltraLabel()
        Me.LblUhrazeno = New Infragistics.Win.Misc.UltraLabel()
        Me.LblFakturovano = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDruhDokladu = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.FrmUhrady_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Synaptic_Doklady_Uhrady1 = New Synaptic_Doklady_Uhrady()
        Me.IxlezaCaption1 = New IxlezaCaption()
        Me.FrmUhrady_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblMena3
        '
        Me.LblMena3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.TextHAlignAsString = "Left"
        Me.LblMena3.Appearance = Appearance1
        Me.LblMena3.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMena3.ForeColor = System.Drawing.Color.Crimson
        Me.LblMena3.Location = New System.Drawing.Point(679, 50)
        Me.LblMena3.Name = "LblMena3"
        Me.LblMena3.Size = New System.Drawing.Size(38, 18)
        Me.LblMena3.TabIndex = 16
        Me.LblMena3.Text = "---"
        '
        'LblMena2
        '
        Me.LblMena2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.TextHAlignAsString = "Left"
        Me.LblMena2.Appearance = Appearance2
        Me.LblMena2.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMena2.ForeColor = System.Drawing.Color.Black
        Me.LblMena2.Location = New System.Drawing.Point(679, 30)
        Me.LblMena2.Name = "LblMena2"
        Me.LblMena2.Size = New System.Drawing.Size(38, 18)
        Me.LblMena2.TabIndex = 15
        Me.LblMena2.Text = "---"
        '
        'LblMena1
        '
        Me.LblMena1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.TextHAlignAsString = "Left"
        Me.LblMena1.Appearance = Appearance3
        Me.LblMena1.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMena1.ForeColor = System.Drawing.Color.Black
        Me.LblMena1.Location = New System.Drawing.Point(679, 10)
        Me.LblMena1.Name = "LblMena1"
        Me.LblMena1.Size = New System.Drawing.Size(38, 18)
        Me.LblMena1.TabIndex = 14
        Me.LblMena1.Text = "---"
        '
        'Label8
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance4
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 18)
        Me.Label8.TabIndex = 12
        Me.Label8.Tag = "<LS:87#>"
        Me.Label8.Text = "Druh dokladu :"
        Me.Label8.Visible = False
        '
        'LblOdberatel
        '
        Me.LblOdberatel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.TextHAlignAsString = "Left"
        Me.LblOdberatel.Appearance = Appearance5
        Me.LblOdberatel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblOdberatel.ForeColor = System.Drawing.Color.Black
        Me.LblOdberatel.Location = New System.Drawing.Point(108, 30)
        Me.LblOdberatel.Name = "LblOdberatel"
        Me.LblOdberatel.Size = New System.Drawing.Size(367, 18)
        Me.LblOdberatel.TabIndex = 11
        Me.LblOdberatel.Text = "2043002223"
        '
        'Label6
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance6
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 18)
        Me.Label6.TabIndex = 10
        Me.Label6.Tag = "<LS:85#>"
        Me.Label6.Text = "Odběr./dodav. :"
        '
        'LblDatum
        '
        Me.LblDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.TextHAlignAsString = "Left"
        Me.LblDatum.Appearance = Appearance7
        Me.LblDatum.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDatum.ForeColor = System.Drawing.Color.Black
        Me.LblDatum.Location = New System.Drawing.Point(300, 10)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(193, 18)
        Me.LblDatum.TabIndex = 9
        Me.LblDatum.Text = "88.88.8888 88:88:88"
        '
        'LblDoklad
        '
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.TextHAlignAsString = "Left"
        Me.LblDoklad.Appearance = Appearance8
        Me.LblDoklad.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDoklad.ForeColor = System.Drawing.Color.Black
        Me.LblDoklad.Location = New System.Drawing.Point(108, 10)
        Me.LblDoklad.Name = "LblDoklad"
        Me.LblDoklad.Size = New System.Drawing.Size(86, 18)
        Me.LblDoklad.TabIndex = 8
        Me.LblDoklad.Text = "2043002223"
        '
        'Label4
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance9
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(196, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 18)
        Me.Label4.TabIndex = 7
        Me.Label4.Tag = "<LS:83#>"
        Me.Label4.Text = "Datum vystavení :"
        '
        'LblZbyvaUhradit
        '
        Me.LblZbyvaUhradit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.TextHAlignAsString = "Right"
        Me.LblZbyvaUhradit.Appearance = Appearance10
        Me.LblZbyvaUhradit.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblZbyvaUhradit.ForeColor = System.Drawing.Color.Crimson
        Me.LblZbyvaUhradit.Location = New System.Drawing.Point(591, 50)
        Me.LblZbyvaUhradit.Name = "LblZbyvaUhradit"
        Me.LblZbyvaUhradit.Size = New System.Drawing.Size(86, 18)
        Me.LblZbyvaUhradit.TabIndex = 6
        Me.LblZbyvaUhradit.Text = "0"
        '
        'LblUhrazeno
        '
        Me.LblUhrazeno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Tahoma"
        Appearance11.TextHAlignAsString = "Right"
        Me.LblUhrazeno.Appearance = Appearance11
        Me.LblUhrazeno.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblUhrazeno.ForeColor = System.Drawing.Color.Black
        Me.LblUhrazeno.Location = New System.Drawing.Point(591, 30)
        Me.LblUhrazeno.Name = "LblUhrazeno"
        Me.LblUhrazeno.Size = New System.Drawing.Size(86, 18)
        Me.LblUhrazeno.TabIndex = 5
        Me.LblUhrazeno.Text = "0"
        '
        'LblFakturovano
        '
        Me.LblFakturovano.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Tahoma"
        Appearance12.TextHAlignAsString = "Right"
        Me.LblFakturovano.Appearance = Appearance12
        Me.LblFakturovano.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFakturovano.ForeColor = System.Drawing.Color.Black
        Me.LblFakturovano.Location = New System.Drawing.Point(591, 10)
        Me.LblFakturovano.Name = "LblFakturovano"
        Me.LblFakturovano.Size = New System.Drawing.Size(86, 18)
        Me.LblFakturovano.TabIndex = 4
        Me.LblFakturovano.Text = "0"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance13
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(477, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = "<LS:88#>"
        Me.Label5.Text = "Zbývá uhradit :"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance14
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(477, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:86#>"
        Me.Label3.Text = "Uhrazená částka :"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance15
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(477, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:84#>"
        Me.Label2.Text = "Fakturovaná částka :"
        '
        'LblDruhDokladu
        '
        Me.LblDruhDokladu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Tahoma"
        Appearance16.TextHAlignAsString = "Left"
        Me.LblDruhDokladu.Appearance = Appearance16
        Me.LblDruhDokladu.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDruhDokladu.ForeColor = System.Drawing.Color.Black
        Me.LblDruhDokladu.Location = New System.Drawing.Point(108, 50)
        Me.LblDruhDokladu.Name = "LblDruhDokladu"
        Me.LblDruhDokladu.Size = New System.Drawing.Size(367, 18)
        Me.LblDruhDokladu.TabIndex = 13
        Me.LblDruhDokladu.Text = "2043002223"
        Me.LblDruhDokladu.Visible = False
        '
        'Label1
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance17
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:82#>"
        Me.Label1.Text = "Číslo dokladu :"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(701, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 297
        Me.BtnCancel.Tag = "<LS:89#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'FrmUhrady_Fill_Panel
        '
        Me.FrmUhrady_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.FrmUhrady_Fill_Panel.Controls.Add(Me.Synaptic_Doklady_Uhrady1)
        Me.FrmUhrady_Fill_Panel.Controls.Add(Me.Panel3)
        Me.FrmUhrady_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmUhrady_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmUhrady_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.FrmUhrady_Fill_Panel.Name = "FrmUhrady_Fill_Panel"
        Me.FrmUhrady_Fill_Panel.Size = New System.Drawing.Size(784, 363)
        Me.FrmUhrady_Fill_Panel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 408)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 44)
        Me.Panel1.TabIndex = 359
        '
        'UltraLabel2
        '
        Appearance18.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance18.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance18.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel2.Appearance = Appearance18
        Me.UltraLabel2.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(784, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LblMena3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.LblMena2)
        Me.Panel3.Controls.Add(Me.LblZbyvaUhradit)
        Me.Panel3.Controls.Add(Me.LblDruhDokladu)
        Me.Panel3.Controls.Add(Me.LblDoklad)
        Me.Panel3.Controls.Add(Me.LblMena1)
        Me.Panel3.Controls.Add(Me.LblUhrazeno)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.LblDatum)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.LblFakturovano)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.LblOdberatel)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(784, 75)
        Me.Panel3.TabIndex = 424
        '
        'Synaptic_Doklady_Uhrady1
        '
        Me.Synaptic_Doklady_Uhrady1.BackColor = System.Drawing.SystemColors.Control
        Me.Synaptic_Doklady_Uhrady1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Doklady_Uhrady1.Location = New System.Drawing.Point(0, 75)
        Me.Synaptic_Doklady_Uhrady1.Name = "Synaptic_Doklady_Uhrady1"
        Me.Synaptic_Doklady_Uhrady1.Size = New System.Drawing.Size(784, 288)
        Me.Synaptic_Doklady_Uhrady1.TabIndex = 280
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Úhrady dokladu"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Přehled úhrad vybraného dokladu."
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Certificate_Information
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(784, 45)
        Me.IxlezaCaption1.StartDateRange = IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 360
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'FrmUhrady
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(784, 452)
        Me.Controls.Add(Me.FrmUhrady_Fill_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.MinimumSize = New System.Drawing.Size(800, 490)
        Me.Name = "FrmUhrady"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmUhrady"
        Me.FrmUhrady_Fill_Panel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Synaptic_Doklady_Uhrady1 As Synaptic_Doklady_Uhrady
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblFakturovano As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUhrazeno As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblZbyvaUhradit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDoklad As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblOdberatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDruhDokladu As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMena1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMena2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMena3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents FrmUhrady_Fill_Panel As System.Windows.Forms.Panel
End Class
