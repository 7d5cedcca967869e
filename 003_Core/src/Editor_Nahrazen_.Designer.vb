Partial Class Editor_Nahrazení
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Nahrazení))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Grd = New System.Windows.Forms.ListView
        Me.TxtRozdelit = New System.Windows.Forms.TextBox
        Me.BtnReturn = New Infragistics.Win.Misc.UltraButton
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton
        Me.TxtNazev2 = New System.Windows.Forms.TextBox
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnClear = New Infragistics.Win.Misc.UltraButton
        Me.BtnNahradit = New Infragistics.Win.Misc.UltraButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblZarazaniNazvu = New Infragistics.Win.Misc.UltraLabel
        Me.lblSpravnyNazev = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.chkSloucitDruhyNazev = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.AxCaption1 = New AXCaption
        Me.Panel2.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(973, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 273
        Me.BtnStorno.Tag = "<LS:2673#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = Global.Core.My.Resources.Resources.Save1
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(895, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 272
        Me.BtnOK.Tag = "<LS:2672#>"
        Me.BtnOK.Text = "Provést"
        '
        'Grd
        '
        Me.Grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.FullRowSelect = True
        Me.Grd.HideSelection = False
        Me.Grd.Location = New System.Drawing.Point(3, 2)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(1020, 271)
        Me.Grd.TabIndex = 274
        Me.Grd.UseCompatibleStateImageBehavior = False
        Me.Grd.View = System.Windows.Forms.View.Details
        '
        'TxtRozdelit
        '
        Me.TxtRozdelit.Location = New System.Drawing.Point(19, 31)
        Me.TxtRozdelit.Name = "TxtRozdelit"
        Me.TxtRozdelit.Size = New System.Drawing.Size(223, 20)
        Me.TxtRozdelit.TabIndex = 275
        '
        'BtnReturn
        '
        Me.BtnReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance2.TextHAlignAsString = "Center"
        Me.BtnReturn.Appearance = Appearance2
        Me.BtnReturn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnReturn.Location = New System.Drawing.Point(681, 28)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(64, 26)
        Me.BtnReturn.TabIndex = 280
        Me.BtnReturn.Text = "(F6)"
        '
        'BtnAdd
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance3.TextHAlignAsString = "Center"
        Me.BtnAdd.Appearance = Appearance3
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAdd.Location = New System.Drawing.Point(14, 28)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(63, 26)
        Me.BtnAdd.TabIndex = 279
        Me.BtnAdd.Text = "(F5)"
        '
        'TxtNazev2
        '
        Me.TxtNazev2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNazev2.Location = New System.Drawing.Point(83, 31)
        Me.TxtNazev2.Name = "TxtNazev2"
        Me.TxtNazev2.Size = New System.Drawing.Size(592, 20)
        Me.TxtNazev2.TabIndex = 277
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Top"
        Me.Label3.Appearance = Appearance4
        Me.Label3.Location = New System.Drawing.Point(134, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(676, 31)
        Me.Label3.TabIndex = 280
        Me.Label3.Tag = "<LS:2666#>"
        Me.Label3.Text = "Správným názvem budou nahrazeny všechny původní názvy u všech položkek v databázi," & _
            " které nyní mají některý z původních názvů v seznamu níže."
        '
        'BtnClear
        '
        Appearance5.Image = Global.Core.My.Resources.Resources.Delete
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance5.TextHAlignAsString = "Center"
        Me.BtnClear.Appearance = Appearance5
        Me.BtnClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnClear.Location = New System.Drawing.Point(6, 6)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(165, 26)
        Me.BtnClear.TabIndex = 284
        Me.BtnClear.Tag = "<LS:2667#>"
        Me.BtnClear.Text = "Odebrat ze seznamu (Del)"
        '
        'BtnNahradit
        '
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance6.TextHAlignAsString = "Center"
        Me.BtnNahradit.Appearance = Appearance6
        Me.BtnNahradit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnNahradit.Location = New System.Drawing.Point(177, 6)
        Me.BtnNahradit.Name = "BtnNahradit"
        Me.BtnNahradit.Size = New System.Drawing.Size(156, 26)
        Me.BtnNahradit.TabIndex = 285
        Me.BtnNahradit.Tag = "<LS:2668#>"
        Me.BtnNahradit.Text = "Nahradit text (Ctrl+F)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraGroupBox3)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.UltraGroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 510)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(15, 10, 15, 10)
        Me.Panel2.Size = New System.Drawing.Size(1056, 86)
        Me.Panel2.TabIndex = 287
        '
        'UltraGroupBox3
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox3.Appearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance8
        Me.UltraGroupBox3.ContentPadding.Top = 2
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox3.Controls.Add(Me.BtnReturn)
        Me.UltraGroupBox3.Controls.Add(Me.BtnAdd)
        Me.UltraGroupBox3.Controls.Add(Me.TxtNazev2)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox3.Location = New System.Drawing.Point(285, 10)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(756, 66)
        Me.UltraGroupBox3.TabIndex = 344
        Me.UltraGroupBox3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraLabel4
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.ItalicAsString = "False"
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Top"
        Me.UltraLabel4.Appearance = Appearance9
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel4.Location = New System.Drawing.Point(3, 2)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(750, 20)
        Me.UltraLabel4.TabIndex = 281
        Me.UltraLabel4.Tag = "<LS:2670#>"
        Me.UltraLabel4.Text = "Editace druhého názvu vybrané položky"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(275, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 66)
        Me.Panel1.TabIndex = 345
        '
        'UltraGroupBox2
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox2.Appearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance11
        Me.UltraGroupBox2.ContentPadding.Top = 2
        Me.UltraGroupBox2.Controls.Add(Me.TxtRozdelit)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraGroupBox2.Location = New System.Drawing.Point(15, 10)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(260, 66)
        Me.UltraGroupBox2.TabIndex = 343
        Me.UltraGroupBox2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraLabel2
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.ItalicAsString = "False"
        Appearance12.FontData.Name = "Tahoma"
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(3, 2)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(254, 20)
        Me.UltraLabel2.TabIndex = 286
        Me.UltraLabel2.Tag = "<LS:2669#>"
        Me.UltraLabel2.Text = "Oddělit názvy za textem:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnNahradit)
        Me.Panel3.Controls.Add(Me.BtnClear)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 469)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1056, 41)
        Me.Panel3.TabIndex = 288
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblZarazaniNazvu)
        Me.Panel4.Controls.Add(Me.lblSpravnyNazev)
        Me.Panel4.Controls.Add(Me.UltraLabel1)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 75)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1056, 88)
        Me.Panel4.TabIndex = 290
        '
        'lblZarazaniNazvu
        '
        Me.lblZarazaniNazvu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblZarazaniNazvu.Appearance = Appearance13
        Me.lblZarazaniNazvu.Location = New System.Drawing.Point(134, 30)
        Me.lblZarazaniNazvu.Name = "lblZarazaniNazvu"
        Me.lblZarazaniNazvu.Size = New System.Drawing.Size(904, 23)
        Me.lblZarazaniNazvu.TabIndex = 283
        Me.lblZarazaniNazvu.Text = "Správný název:"
        '
        'lblSpravnyNazev
        '
        Me.lblSpravnyNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Tahoma"
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblSpravnyNazev.Appearance = Appearance14
        Me.lblSpravnyNazev.Location = New System.Drawing.Point(133, 7)
        Me.lblSpravnyNazev.Name = "lblSpravnyNazev"
        Me.lblSpravnyNazev.Size = New System.Drawing.Size(904, 23)
        Me.lblSpravnyNazev.TabIndex = 282
        Me.lblSpravnyNazev.Text = "Správný název:"
        '
        'UltraLabel1
        '
        Appearance15.FontData.Name = "Tahoma"
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance15
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 7)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(119, 23)
        Me.UltraLabel1.TabIndex = 281
        Me.UltraLabel1.Tag = "<LS:2665#>"
        Me.UltraLabel1.Text = "Správný název:"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.UltraGroupBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 163)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel5.Size = New System.Drawing.Size(1056, 306)
        Me.Panel5.TabIndex = 291
        '
        'UltraGroupBox1
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox1.Appearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance17
        Me.UltraGroupBox1.ContentPadding.Top = 2
        Me.UltraGroupBox1.Controls.Add(Me.Grd)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(15, 15)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1026, 276)
        Me.UltraGroupBox1.TabIndex = 342
        Me.UltraGroupBox1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.chkSloucitDruhyNazev)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 596)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1056, 44)
        Me.Panel6.TabIndex = 360
        '
        'chkSloucitDruhyNazev
        '
        Me.chkSloucitDruhyNazev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSloucitDruhyNazev.Checked = True
        Me.chkSloucitDruhyNazev.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSloucitDruhyNazev.Location = New System.Drawing.Point(701, 10)
        Me.chkSloucitDruhyNazev.Name = "chkSloucitDruhyNazev"
        Me.chkSloucitDruhyNazev.Size = New System.Drawing.Size(188, 25)
        Me.chkSloucitDruhyNazev.TabIndex = 286
        Me.chkSloucitDruhyNazev.Tag = "<LS:2671#>"
        Me.chkSloucitDruhyNazev.Text = "Sloučit dodatečné názvy karet"
        '
        'UltraLabel3
        '
        Appearance18.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance18.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel3.Appearance = Appearance18
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(1056, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Nahrazení názvů"
        Me.AxCaption1.Description = "Nástroj k nahrazení importovaných nebo chybných názvů, názvy správnými."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Datasource_List_Refresh
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(1056, 75)
        Me.AxCaption1.TabIndex = 289
        '
        'Editor_Nahrazení
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(1056, 640)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.KeyPreview = True
        Me.Name = "Editor_Nahrazení"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nahrazení názvů"
        Me.Panel2.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Grd As System.Windows.Forms.ListView
    Friend WithEvents TxtRozdelit As System.Windows.Forms.TextBox
    Friend WithEvents BtnReturn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtNazev2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblSpravnyNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZarazaniNazvu As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkSloucitDruhyNazev As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnNahradit As Infragistics.Win.Misc.UltraButton
End Class
