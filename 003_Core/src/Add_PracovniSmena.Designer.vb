<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_PracovniSmena
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtZkratka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Add_PracovniSmena_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.nm_MaxPocet = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nm_OptPocet = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nm_MinPocet = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblPreview = New Infragistics.Win.Misc.UltraLabel()
        Me.ucpBarvaPozadi = New Infragistics.Win.UltraWinEditors.UltraColorPicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ucpBarvaTextu = New Infragistics.Win.UltraWinEditors.UltraColorPicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtUvazekTydne_H = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtKonecPracDobyM = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtKonecPracH = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_TydenUvazek = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPracDobaM = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtPracDobaH = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_PracovniSmenyPrestavky1 = New Core.AX_PracovniSmenyPrestavky()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nm_Delka_Do_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nm_Delka_Do_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nm_M_Od = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nm_H_Od = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.txtZkratka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_PracovniSmena_Fill_Panel.SuspendLayout()
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.nm_MaxPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_OptPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_MinPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ucpBarvaPozadi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucpBarvaTextu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUvazekTydne_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonecPracDobyM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonecPracH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_TydenUvazek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPracDobaM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPracDobaH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Delka_Do_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Delka_Do_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_M_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_H_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:1121#>"
        Me.Label1.Text = "Zkratka : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:1122#>"
        Me.Label2.Text = "Název : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:1123#>"
        Me.Label3.Text = "Popis :"
        '
        'txtZkratka
        '
        Me.txtZkratka.Location = New System.Drawing.Point(83, 33)
        Me.txtZkratka.Name = "txtZkratka"
        Me.txtZkratka.Size = New System.Drawing.Size(74, 21)
        Me.txtZkratka.TabIndex = 3
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(83, 55)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(345, 21)
        Me.txtNazev.TabIndex = 4
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(83, 82)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(345, 21)
        Me.txtPopis.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(454, 634)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = "<LS:1141#>"
        Me.btnCancel.Text = "Zřušit"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance103.Image = My.Resources.Resources.Save
        Appearance103.TextHAlignAsString = "Center"
        Me.btnOK.Appearance = Appearance103
        Me.btnOK.Location = New System.Drawing.Point(373, 634)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Tag = "<LS:1140#>"
        Me.btnOK.Text = "Uložit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Tag = "<LS:1124#>"
        Me.Label4.Text = "Pracovní doba od :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Tag = "<LS:1126#>"
        Me.Label5.Text = "Délka pracovní doby :"
        '
        'Add_PracovniSmena_Fill_Panel
        '
        Me.Add_PracovniSmena_Fill_Panel.Controls.Add(Me.Add_PracovniSmena_Fill_Panel_Fill_Panel)
        Me.Add_PracovniSmena_Fill_Panel.Controls.Add(Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left)
        Me.Add_PracovniSmena_Fill_Panel.Controls.Add(Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right)
        Me.Add_PracovniSmena_Fill_Panel.Controls.Add(Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top)
        Me.Add_PracovniSmena_Fill_Panel.Controls.Add(Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom)
        Me.Add_PracovniSmena_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_PracovniSmena_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_PracovniSmena_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_PracovniSmena_Fill_Panel.Name = "Add_PracovniSmena_Fill_Panel"
        Me.Add_PracovniSmena_Fill_Panel.Size = New System.Drawing.Size(543, 668)
        Me.Add_PracovniSmena_Fill_Panel.TabIndex = 0
        '
        'Add_PracovniSmena_Fill_Panel_Fill_Panel
        '
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel16)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtUvazekTydne_H)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label9)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel14)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel15)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtKonecPracDobyM)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtKonecPracH)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label8)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel13)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_TydenUvazek)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label7)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtPracDobaM)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtPracDobaH)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.cboStredisko)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel11)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.AX_PracovniSmenyPrestavky1)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label6)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_Delka_Do_M)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_Delka_Do_H)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_M_Od)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.nm_H_Od)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label5)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.btnCancel)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.btnOK)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.txtZkratka)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Name = "Add_PracovniSmena_Fill_Panel_Fill_Panel"
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.Size = New System.Drawing.Size(543, 668)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.nm_MaxPocet)
        Me.UltraGroupBox2.Controls.Add(Me.nm_OptPocet)
        Me.UltraGroupBox2.Controls.Add(Me.nm_MinPocet)
        Me.UltraGroupBox2.Controls.Add(Me.Label14)
        Me.UltraGroupBox2.Controls.Add(Me.Label12)
        Me.UltraGroupBox2.Controls.Add(Me.Label13)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(10, 301)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(517, 101)
        Me.UltraGroupBox2.TabIndex = 363
        Me.UltraGroupBox2.Tag = "<LS:1135#>"
        Me.UltraGroupBox2.Text = "Počet pracovníků na směně"
        '
        'nm_MaxPocet
        '
        Me.nm_MaxPocet.FormatString = "#"
        Me.nm_MaxPocet.Location = New System.Drawing.Point(304, 48)
        Me.nm_MaxPocet.MaskInput = "nnnn"
        Me.nm_MaxPocet.MaxValue = 9999
        Me.nm_MaxPocet.MinValue = 0
        Me.nm_MaxPocet.Name = "nm_MaxPocet"
        Me.nm_MaxPocet.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_MaxPocet.Size = New System.Drawing.Size(46, 21)
        Me.nm_MaxPocet.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_MaxPocet.TabIndex = 364
        '
        'nm_OptPocet
        '
        Me.nm_OptPocet.FormatString = "#"
        Me.nm_OptPocet.Location = New System.Drawing.Point(304, 74)
        Me.nm_OptPocet.MaskInput = "nnnn"
        Me.nm_OptPocet.MaxValue = 9999
        Me.nm_OptPocet.MinValue = 0
        Me.nm_OptPocet.Name = "nm_OptPocet"
        Me.nm_OptPocet.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_OptPocet.Size = New System.Drawing.Size(46, 21)
        Me.nm_OptPocet.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_OptPocet.TabIndex = 363
        '
        'nm_MinPocet
        '
        Me.nm_MinPocet.FormatString = "#"
        Me.nm_MinPocet.Location = New System.Drawing.Point(304, 19)
        Me.nm_MinPocet.MaskInput = "nnnn"
        Me.nm_MinPocet.MaxValue = 9999
        Me.nm_MinPocet.MinValue = 0
        Me.nm_MinPocet.Name = "nm_MinPocet"
        Me.nm_MinPocet.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_MinPocet.Size = New System.Drawing.Size(46, 21)
        Me.nm_MinPocet.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_MinPocet.TabIndex = 362
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(8, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 13)
        Me.Label14.TabIndex = 361
        Me.Label14.Tag = "<LS:1138#>"
        Me.Label14.Text = "Optimální počet zaměstnanců  na směně"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(8, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(236, 13)
        Me.Label12.TabIndex = 360
        Me.Label12.Tag = "<LS:1137#>"
        Me.Label12.Text = "Maximální možný počet zaměstnanců  na směně"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(8, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(261, 13)
        Me.Label13.TabIndex = 359
        Me.Label13.Tag = "<LS:1136#>"
        Me.Label13.Text = "Minimální požadovaný počet zaměstnanců  na směně"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.lblPreview)
        Me.UltraGroupBox1.Controls.Add(Me.ucpBarvaPozadi)
        Me.UltraGroupBox1.Controls.Add(Me.Label11)
        Me.UltraGroupBox1.Controls.Add(Me.ucpBarvaTextu)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(10, 210)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(517, 85)
        Me.UltraGroupBox1.TabIndex = 360
        Me.UltraGroupBox1.Tag = "<LS:1131#>"
        Me.UltraGroupBox1.Text = "Zvýraznění v pracovním výkaze"
        '
        'lblPreview
        '
        Appearance101.BackColor = System.Drawing.Color.White
        Appearance101.TextHAlignAsString = "Center"
        Appearance101.TextVAlignAsString = "Middle"
        Me.lblPreview.Appearance = Appearance101
        Me.lblPreview.Location = New System.Drawing.Point(400, 18)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(100, 22)
        Me.lblPreview.TabIndex = 362
        Me.lblPreview.Tag = "<LS:1133#>"
        Me.lblPreview.Text = "Ukázka "
        '
        'ucpBarvaPozadi
        '
        Me.ucpBarvaPozadi.Location = New System.Drawing.Point(110, 48)
        Me.ucpBarvaPozadi.Name = "ucpBarvaPozadi"
        Me.ucpBarvaPozadi.Size = New System.Drawing.Size(144, 21)
        Me.ucpBarvaPozadi.TabIndex = 361
        Me.ucpBarvaPozadi.Text = "Control"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(8, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 360
        Me.Label11.Tag = "<LS:1134#>"
        Me.Label11.Text = "Barva pozadí : "
        '
        'ucpBarvaTextu
        '
        Me.ucpBarvaTextu.Location = New System.Drawing.Point(110, 19)
        Me.ucpBarvaTextu.Name = "ucpBarvaTextu"
        Me.ucpBarvaTextu.Size = New System.Drawing.Size(144, 21)
        Me.ucpBarvaTextu.TabIndex = 358
        Me.ucpBarvaTextu.Text = "Control"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(8, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 359
        Me.Label10.Tag = "<LS:1132#>"
        Me.Label10.Text = "Barva textu : "
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Location = New System.Drawing.Point(514, 189)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel16.TabIndex = 357
        Me.UltraLabel16.Text = "h"
        '
        'txtUvazekTydne_H
        '
        Me.txtUvazekTydne_H.Location = New System.Drawing.Point(468, 179)
        Me.txtUvazekTydne_H.Name = "txtUvazekTydne_H"
        Me.txtUvazekTydne_H.ReadOnly = True
        Me.txtUvazekTydne_H.Size = New System.Drawing.Size(42, 21)
        Me.txtUvazekTydne_H.TabIndex = 356
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(294, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(166, 13)
        Me.Label9.TabIndex = 355
        Me.Label9.Tag = "<LS:1130#>"
        Me.Label9.Text = "Týdenní hodinový úvazek : "
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Location = New System.Drawing.Point(513, 126)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel14.TabIndex = 354
        Me.UltraLabel14.Text = "m"
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Location = New System.Drawing.Point(449, 126)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel15.TabIndex = 353
        Me.UltraLabel15.Text = "h"
        '
        'txtKonecPracDobyM
        '
        Me.txtKonecPracDobyM.Location = New System.Drawing.Point(468, 116)
        Me.txtKonecPracDobyM.Name = "txtKonecPracDobyM"
        Me.txtKonecPracDobyM.ReadOnly = True
        Me.txtKonecPracDobyM.Size = New System.Drawing.Size(42, 21)
        Me.txtKonecPracDobyM.TabIndex = 352
        '
        'txtKonecPracH
        '
        Me.txtKonecPracH.Location = New System.Drawing.Point(403, 116)
        Me.txtKonecPracH.Name = "txtKonecPracH"
        Me.txtKonecPracH.ReadOnly = True
        Me.txtKonecPracH.Size = New System.Drawing.Size(42, 21)
        Me.txtKonecPracH.TabIndex = 351
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(286, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 350
        Me.Label8.Tag = "<LS:1125#>"
        Me.Label8.Text = "Konec pracovní doby : "
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Location = New System.Drawing.Point(513, 157)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel8.TabIndex = 348
        Me.UltraLabel8.Text = "m"
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Location = New System.Drawing.Point(449, 157)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel9.TabIndex = 347
        Me.UltraLabel9.Text = "h"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Location = New System.Drawing.Point(172, 187)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(26, 23)
        Me.UltraLabel13.TabIndex = 346
        Me.UltraLabel13.Tag = "<LS:1129#>"
        Me.UltraLabel13.Text = "dní"
        '
        'nm_TydenUvazek
        '
        Me.nm_TydenUvazek.FormatString = "#00"
        Me.nm_TydenUvazek.Location = New System.Drawing.Point(124, 179)
        Me.nm_TydenUvazek.MaskInput = "n"
        Me.nm_TydenUvazek.MaxValue = 7
        Me.nm_TydenUvazek.MinValue = 0
        Me.nm_TydenUvazek.Name = "nm_TydenUvazek"
        Me.nm_TydenUvazek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_TydenUvazek.Size = New System.Drawing.Size(46, 21)
        Me.nm_TydenUvazek.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_TydenUvazek.TabIndex = 345
        Me.nm_TydenUvazek.Value = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 344
        Me.Label7.Tag = "<LS:1128#>"
        Me.Label7.Text = "Týdenní úvazek : "
        '
        'txtPracDobaM
        '
        Me.txtPracDobaM.Location = New System.Drawing.Point(468, 147)
        Me.txtPracDobaM.Name = "txtPracDobaM"
        Me.txtPracDobaM.ReadOnly = True
        Me.txtPracDobaM.Size = New System.Drawing.Size(42, 21)
        Me.txtPracDobaM.TabIndex = 343
        '
        'txtPracDobaH
        '
        Me.txtPracDobaH.Location = New System.Drawing.Point(403, 147)
        Me.txtPracDobaH.Name = "txtPracDobaH"
        Me.txtPracDobaH.ReadOnly = True
        Me.txtPracDobaH.Size = New System.Drawing.Size(42, 21)
        Me.txtPracDobaH.TabIndex = 342
        '
        'cboStredisko
        '
        Me.cboStredisko.Location = New System.Drawing.Point(383, 6)
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(144, 21)
        Me.cboStredisko.TabIndex = 341
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Location = New System.Drawing.Point(314, 8)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(67, 19)
        Me.UltraLabel11.TabIndex = 339
        Me.UltraLabel11.Tag = "<LS:1120#>"
        Me.UltraLabel11.Text = "Středisko :"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Location = New System.Drawing.Point(236, 148)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel7.TabIndex = 326
        Me.UltraLabel7.Text = "m"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(236, 119)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel6.TabIndex = 325
        Me.UltraLabel6.Text = "m"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(172, 148)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel5.TabIndex = 324
        Me.UltraLabel5.Text = "h"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(171, 119)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(17, 23)
        Me.UltraLabel4.TabIndex = 323
        Me.UltraLabel4.Text = "h"
        '
        'AX_PracovniSmenyPrestavky1
        '
        Me.AX_PracovniSmenyPrestavky1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AX_PracovniSmenyPrestavky1.Location = New System.Drawing.Point(10, 428)
        Me.AX_PracovniSmenyPrestavky1.Name = "AX_PracovniSmenyPrestavky1"
        Me.AX_PracovniSmenyPrestavky1.Size = New System.Drawing.Size(517, 200)
        Me.AX_PracovniSmenyPrestavky1.TabIndex = 322
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance104.FontData.BoldAsString = "True"
        Me.UltraLabel3.Appearance = Appearance104
        Me.UltraLabel3.Location = New System.Drawing.Point(10, 408)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(133, 14)
        Me.UltraLabel3.TabIndex = 321
        Me.UltraLabel3.Tag = "<LS:1139#>"
        Me.UltraLabel3.Text = "Nárok na přestávky :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(294, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 317
        Me.Label6.Tag = "<LS:1127#>"
        Me.Label6.Text = "Pracovní doba : "
        '
        'nm_Delka_Do_M
        '
        Me.nm_Delka_Do_M.FormatString = "#00"
        Me.nm_Delka_Do_M.Location = New System.Drawing.Point(189, 142)
        Me.nm_Delka_Do_M.MaskInput = "nn"
        Me.nm_Delka_Do_M.MaxValue = 59
        Me.nm_Delka_Do_M.MinValue = 0
        Me.nm_Delka_Do_M.Name = "nm_Delka_Do_M"
        Me.nm_Delka_Do_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Delka_Do_M.Size = New System.Drawing.Size(46, 21)
        Me.nm_Delka_Do_M.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Delka_Do_M.TabIndex = 316
        '
        'nm_Delka_Do_H
        '
        Me.nm_Delka_Do_H.FormatString = "#00"
        Me.nm_Delka_Do_H.Location = New System.Drawing.Point(125, 142)
        Me.nm_Delka_Do_H.MaskInput = "nn"
        Me.nm_Delka_Do_H.MaxValue = 99
        Me.nm_Delka_Do_H.MinValue = 0
        Me.nm_Delka_Do_H.Name = "nm_Delka_Do_H"
        Me.nm_Delka_Do_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Delka_Do_H.Size = New System.Drawing.Size(46, 21)
        Me.nm_Delka_Do_H.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Delka_Do_H.TabIndex = 315
        '
        'nm_M_Od
        '
        Me.nm_M_Od.FormatString = "#00"
        Me.nm_M_Od.Location = New System.Drawing.Point(189, 115)
        Me.nm_M_Od.MaskInput = "nn"
        Me.nm_M_Od.MaxValue = 59
        Me.nm_M_Od.MinValue = 0
        Me.nm_M_Od.Name = "nm_M_Od"
        Me.nm_M_Od.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_M_Od.Size = New System.Drawing.Size(46, 21)
        Me.nm_M_Od.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_M_Od.TabIndex = 314
        '
        'nm_H_Od
        '
        Me.nm_H_Od.FormatString = "#00"
        Me.nm_H_Od.Location = New System.Drawing.Point(124, 114)
        Me.nm_H_Od.MaskInput = "nn"
        Me.nm_H_Od.MaxValue = 23
        Me.nm_H_Od.MinValue = 0
        Me.nm_H_Od.Name = "nm_H_Od"
        Me.nm_H_Od.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_H_Od.Size = New System.Drawing.Size(46, 21)
        Me.nm_H_Od.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_H_Od.TabIndex = 313
        '
        '_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left
        '
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.Name = "_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left"
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 668)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'UltraToolbarsManager2
        '
        Me.UltraToolbarsManager2.DesignerFlags = 1
        Me.UltraToolbarsManager2.DockWithinContainer = Me.Add_PracovniSmena_Fill_Panel
        Me.UltraToolbarsManager2.ShowFullMenusDelay = 500
        '
        '_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right
        '
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(543, 0)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.Name = "_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right"
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 668)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top
        '
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.Name = "_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top"
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(543, 0)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 668)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.Name = "_Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom"
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(543, 0)
        Me._Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_Add_PracovniSmena_Toolbars_Dock_Area_Left
        '
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.Name = "_Add_PracovniSmena_Toolbars_Dock_Area_Left"
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 668)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        '
        '_Add_PracovniSmena_Toolbars_Dock_Area_Right
        '
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(547, 24)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.Name = "_Add_PracovniSmena_Toolbars_Dock_Area_Right"
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 668)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_PracovniSmena_Toolbars_Dock_Area_Top
        '
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.Name = "_Add_PracovniSmena_Toolbars_Dock_Area_Top"
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(551, 24)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_PracovniSmena_Toolbars_Dock_Area_Bottom
        '
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 692)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.Name = "_Add_PracovniSmena_Toolbars_Dock_Area_Bottom"
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(551, 4)
        Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_PracovniSmena
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(551, 696)
        Me.Controls.Add(Me.Add_PracovniSmena_Fill_Panel)
        Me.Controls.Add(Me._Add_PracovniSmena_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_PracovniSmena_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_PracovniSmena_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_PracovniSmena_Toolbars_Dock_Area_Bottom)
        Me.Name = "Add_PracovniSmena"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pracovní směna"
        CType(Me.txtZkratka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_PracovniSmena_Fill_Panel.ResumeLayout(False)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.ResumeLayout(False)
        Me.Add_PracovniSmena_Fill_Panel_Fill_Panel.PerformLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.nm_MaxPocet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_OptPocet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_MinPocet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ucpBarvaPozadi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucpBarvaTextu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUvazekTydne_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonecPracDobyM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonecPracH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_TydenUvazek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPracDobaM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPracDobaH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Delka_Do_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Delka_Do_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_M_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_H_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtZkratka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_PracovniSmena_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_PracovniSmena_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmena_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmena_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmena_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents nm_M_Od As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_H_Od As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Delka_Do_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_Delka_Do_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Add_PracovniSmena_Fill_Panel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_PracovniSmena_Fill_Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AX_PracovniSmenyPrestavky1 As Core.AX_PracovniSmenyPrestavky
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPracDobaM As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPracDobaH As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_TydenUvazek As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtKonecPracDobyM As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtKonecPracH As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtUvazekTydne_H As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ucpBarvaTextu As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ucpBarvaPozadi As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblPreview As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents nm_MaxPocet As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_OptPocet As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nm_MinPocet As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
