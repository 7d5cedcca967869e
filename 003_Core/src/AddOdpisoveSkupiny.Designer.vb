<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddOdpisoveSkupiny
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddOdpisoveSkupiny))
        Me.AddOdpisoveSkupiny_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.nmKoefZvysenaCena = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nmKoefDalsiRok = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.nmKoefPrvniRok = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.nmSazbaZvysenaCena = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.nmSazbaDalsiRok = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.nmSazbaPrvniRok = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.nmDelka = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.AddOdpisoveSkupiny_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.nmKoefZvysenaCena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoefDalsiRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoefPrvniRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.nmSazbaZvysenaCena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSazbaDalsiRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSazbaPrvniRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDelka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddOdpisoveSkupiny_Fill_Panel
        '
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.txtPoznamka)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.nmDelka)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.AddOdpisoveSkupiny_Fill_Panel.Controls.Add(Me.Label1)
        Me.AddOdpisoveSkupiny_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddOdpisoveSkupiny_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddOdpisoveSkupiny_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.AddOdpisoveSkupiny_Fill_Panel.Name = "AddOdpisoveSkupiny_Fill_Panel"
        Me.AddOdpisoveSkupiny_Fill_Panel.Size = New System.Drawing.Size(694, 382)
        Me.AddOdpisoveSkupiny_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox2.Controls.Add(Me.nmKoefZvysenaCena)
        Me.UltraGroupBox2.Controls.Add(Me.nmKoefDalsiRok)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox2.Controls.Add(Me.nmKoefPrvniRok)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Me.UltraGroupBox2.HeaderAppearance = Appearance1
        Me.UltraGroupBox2.Location = New System.Drawing.Point(7, 163)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(680, 67)
        Me.UltraGroupBox2.TabIndex = 148
        Me.UltraGroupBox2.Text = "Koeficienty pro zrychlené odepisování"
        '
        'nmKoefZvysenaCena
        '
        Me.nmKoefZvysenaCena.FormatString = "#0"
        Me.nmKoefZvysenaCena.Location = New System.Drawing.Point(601, 29)
        Me.nmKoefZvysenaCena.MaskInput = "nn"
        Me.nmKoefZvysenaCena.MaxValue = 100
        Me.nmKoefZvysenaCena.MinValue = 0
        Me.nmKoefZvysenaCena.Name = "nmKoefZvysenaCena"
        Me.nmKoefZvysenaCena.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmKoefZvysenaCena.Size = New System.Drawing.Size(56, 21)
        Me.nmKoefZvysenaCena.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmKoefZvysenaCena.TabIndex = 139
        '
        'nmKoefDalsiRok
        '
        Me.nmKoefDalsiRok.FormatString = "#0"
        Me.nmKoefDalsiRok.Location = New System.Drawing.Point(378, 30)
        Me.nmKoefDalsiRok.MaskInput = "nn"
        Me.nmKoefDalsiRok.MaxValue = 100
        Me.nmKoefDalsiRok.MinValue = 0
        Me.nmKoefDalsiRok.Name = "nmKoefDalsiRok"
        Me.nmKoefDalsiRok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmKoefDalsiRok.Size = New System.Drawing.Size(56, 21)
        Me.nmKoefDalsiRok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmKoefDalsiRok.TabIndex = 138
        '
        'UltraLabel4
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.Location = New System.Drawing.Point(462, 35)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel4.TabIndex = 137
        Me.UltraLabel4.Text = "Pro zvýšenou vstupní cenu "
        '
        'UltraLabel8
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance6
        Me.UltraLabel8.Location = New System.Drawing.Point(233, 35)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel8.TabIndex = 135
        Me.UltraLabel8.Text = "V dalších letech odepisování"
        '
        'nmKoefPrvniRok
        '
        Me.nmKoefPrvniRok.FormatString = "#0"
        Me.nmKoefPrvniRok.Location = New System.Drawing.Point(144, 29)
        Me.nmKoefPrvniRok.MaskInput = "nn"
        Me.nmKoefPrvniRok.MaxValue = 100
        Me.nmKoefPrvniRok.MinValue = 0
        Me.nmKoefPrvniRok.Name = "nmKoefPrvniRok"
        Me.nmKoefPrvniRok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmKoefPrvniRok.Size = New System.Drawing.Size(56, 21)
        Me.nmKoefPrvniRok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmKoefPrvniRok.TabIndex = 134
        '
        'UltraLabel9
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance7
        Me.UltraLabel9.Location = New System.Drawing.Point(3, 35)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel9.TabIndex = 133
        Me.UltraLabel9.Text = "V prvním roce odepisování"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.nmSazbaZvysenaCena)
        Me.UltraGroupBox1.Controls.Add(Me.nmSazbaDalsiRok)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox1.Controls.Add(Me.nmSazbaPrvniRok)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Me.UltraGroupBox1.HeaderAppearance = Appearance8
        Me.UltraGroupBox1.Location = New System.Drawing.Point(5, 90)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(680, 67)
        Me.UltraGroupBox1.TabIndex = 147
        Me.UltraGroupBox1.Text = "Sazby pro rovnoměrné odepisování "
        '
        'UltraLabel11
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Appearance = Appearance10
        Me.UltraLabel11.Location = New System.Drawing.Point(660, 34)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(16, 23)
        Me.UltraLabel11.TabIndex = 151
        Me.UltraLabel11.Text = "%"
        '
        'UltraLabel10
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance5
        Me.UltraLabel10.Location = New System.Drawing.Point(438, 36)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(16, 23)
        Me.UltraLabel10.TabIndex = 150
        Me.UltraLabel10.Text = "%"
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.Location = New System.Drawing.Point(204, 35)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(16, 23)
        Me.UltraLabel3.TabIndex = 149
        Me.UltraLabel3.Text = "%"
        '
        'nmSazbaZvysenaCena
        '
        Me.nmSazbaZvysenaCena.FormatString = "#0.00"
        Me.nmSazbaZvysenaCena.Location = New System.Drawing.Point(601, 29)
        Me.nmSazbaZvysenaCena.MaskInput = "nnn.nn"
        Me.nmSazbaZvysenaCena.MaxValue = 100
        Me.nmSazbaZvysenaCena.MinValue = 0
        Me.nmSazbaZvysenaCena.Name = "nmSazbaZvysenaCena"
        Me.nmSazbaZvysenaCena.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmSazbaZvysenaCena.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmSazbaZvysenaCena.Size = New System.Drawing.Size(56, 21)
        Me.nmSazbaZvysenaCena.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmSazbaZvysenaCena.TabIndex = 139
        '
        'nmSazbaDalsiRok
        '
        Me.nmSazbaDalsiRok.FormatString = "#0.00"
        Me.nmSazbaDalsiRok.Location = New System.Drawing.Point(378, 30)
        Me.nmSazbaDalsiRok.MaskInput = "nnn.nn"
        Me.nmSazbaDalsiRok.MaxValue = 100
        Me.nmSazbaDalsiRok.MinValue = 0
        Me.nmSazbaDalsiRok.Name = "nmSazbaDalsiRok"
        Me.nmSazbaDalsiRok.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmSazbaDalsiRok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmSazbaDalsiRok.Size = New System.Drawing.Size(56, 21)
        Me.nmSazbaDalsiRok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmSazbaDalsiRok.TabIndex = 138
        '
        'UltraLabel7
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Appearance = Appearance9
        Me.UltraLabel7.Location = New System.Drawing.Point(462, 35)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel7.TabIndex = 137
        Me.UltraLabel7.Text = "Pro zvýšenou vstupní cenu "
        '
        'UltraLabel6
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance11
        Me.UltraLabel6.Location = New System.Drawing.Point(233, 35)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel6.TabIndex = 135
        Me.UltraLabel6.Text = "V dalších letech odepisování"
        '
        'nmSazbaPrvniRok
        '
        Me.nmSazbaPrvniRok.FormatString = "#0.00"
        Me.nmSazbaPrvniRok.Location = New System.Drawing.Point(144, 29)
        Me.nmSazbaPrvniRok.MaskInput = "nnn.nn"
        Me.nmSazbaPrvniRok.MaxValue = 100
        Me.nmSazbaPrvniRok.MinValue = 0
        Me.nmSazbaPrvniRok.Name = "nmSazbaPrvniRok"
        Me.nmSazbaPrvniRok.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmSazbaPrvniRok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmSazbaPrvniRok.Size = New System.Drawing.Size(56, 21)
        Me.nmSazbaPrvniRok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmSazbaPrvniRok.TabIndex = 134
        '
        'UltraLabel5
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance12
        Me.UltraLabel5.Location = New System.Drawing.Point(3, 35)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(151, 23)
        Me.UltraLabel5.TabIndex = 133
        Me.UltraLabel5.Text = "V prvním roce odepisování"
        '
        'txtPoznamka
        '
        Me.txtPoznamka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPoznamka.Location = New System.Drawing.Point(8, 255)
        Me.txtPoznamka.Multiline = True
        Me.txtPoznamka.Name = "txtPoznamka"
        Me.txtPoznamka.Size = New System.Drawing.Size(676, 71)
        Me.txtPoznamka.TabIndex = 130
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel2.Location = New System.Drawing.Point(7, 236)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(209, 23)
        Me.UltraLabel2.TabIndex = 129
        Me.UltraLabel2.Text = "Popis : "
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 53)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(124, 23)
        Me.UltraLabel1.TabIndex = 128
        Me.UltraLabel1.Text = "Délka odpisu v letech : "
        '
        'nmDelka
        '
        Me.nmDelka.FormatString = "#0"
        Me.nmDelka.Location = New System.Drawing.Point(150, 53)
        Me.nmDelka.MaskInput = "nn"
        Me.nmDelka.MinValue = 0
        Me.nmDelka.Name = "nmDelka"
        Me.nmDelka.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDelka.Size = New System.Drawing.Size(49, 21)
        Me.nmDelka.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmDelka.TabIndex = 127
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance2
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(504, 346)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 125
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(600, 346)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(86, 28)
        Me.BtnStorno.TabIndex = 126
        Me.BtnStorno.Text = "Storno"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(150, 9)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(199, 21)
        Me.txtNazev.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(86, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Název :"
        '
        '_AddOdpisoveSkupiny_Toolbars_Dock_Area_Left
        '
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.Name = "_AddOdpisoveSkupiny_Toolbars_Dock_Area_Left"
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 382)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddOdpisoveSkupiny_Toolbars_Dock_Area_Right
        '
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(698, 24)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.Name = "_AddOdpisoveSkupiny_Toolbars_Dock_Area_Right"
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 382)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddOdpisoveSkupiny_Toolbars_Dock_Area_Top
        '
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.Name = "_AddOdpisoveSkupiny_Toolbars_Dock_Area_Top"
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(702, 24)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom
        '
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 406)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Name = "_AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom"
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(702, 4)
        Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'AddOdpisoveSkupiny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(702, 410)
        Me.Controls.Add(Me.AddOdpisoveSkupiny_Fill_Panel)
        Me.Controls.Add(Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom)
        Me.Name = "AddOdpisoveSkupiny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definice odpisové skupiny"
        Me.AddOdpisoveSkupiny_Fill_Panel.ResumeLayout(False)
        Me.AddOdpisoveSkupiny_Fill_Panel.PerformLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.nmKoefZvysenaCena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoefDalsiRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoefPrvniRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.nmSazbaZvysenaCena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSazbaDalsiRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSazbaPrvniRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDelka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents AddOdpisoveSkupiny_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents _AddOdpisoveSkupiny_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddOdpisoveSkupiny_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddOdpisoveSkupiny_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AddOdpisoveSkupiny_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDelka As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSazbaPrvniRok As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSazbaDalsiRok As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmSazbaZvysenaCena As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents nmKoefZvysenaCena As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmKoefDalsiRok As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmKoefPrvniRok As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
End Class
