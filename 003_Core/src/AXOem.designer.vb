Partial Class AXOem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents LblCislo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pn_Find As System.Windows.Forms.Panel
    Friend WithEvents BtnNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pn_Zrusit As System.Windows.Forms.Panel
    Friend WithEvents BtnOpen As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pn_Edit As System.Windows.Forms.Panel
    Friend WithEvents BtnZrusit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pn_Add As System.Windows.Forms.Panel
    Friend WithEvents pn_NazevFirmy As System.Windows.Forms.Panel
    Public WithEvents TxtNazev As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_Nazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pn_Hledani As System.Windows.Forms.Panel
    Public WithEvents TxtKodZbozi As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents capt_Hledat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents LblVyrobce As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AXOem))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblCislo = New Infragistics.Win.Misc.UltraLabel
        Me.BtnFind = New Infragistics.Win.Misc.UltraButton
        Me.pn_Find = New System.Windows.Forms.Panel
        Me.BtnNew = New Infragistics.Win.Misc.UltraButton
        Me.pn_Zrusit = New System.Windows.Forms.Panel
        Me.BtnOpen = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.pn_Edit = New System.Windows.Forms.Panel
        Me.BtnZrusit = New Infragistics.Win.Misc.UltraButton
        Me.pn_Add = New System.Windows.Forms.Panel
        Me.pn_NazevFirmy = New System.Windows.Forms.Panel
        Me.TxtNazev = New Infragistics.Win.Misc.UltraLabel
        Me.capt_Nazev = New Infragistics.Win.Misc.UltraLabel
        Me.pn_Hledani = New System.Windows.Forms.Panel
        Me.TxtKodZbozi = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.capt_Hledat = New Infragistics.Win.Misc.UltraLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LblVyrobce = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        Me.pn_NazevFirmy.SuspendLayout()
        Me.pn_Hledani.SuspendLayout()
        CType(Me.TxtKodZbozi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LblCislo)
        Me.Panel1.Controls.Add(Me.BtnFind)
        Me.Panel1.Controls.Add(Me.pn_Find)
        Me.Panel1.Controls.Add(Me.BtnNew)
        Me.Panel1.Controls.Add(Me.pn_Zrusit)
        Me.Panel1.Controls.Add(Me.BtnOpen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pn_Edit)
        Me.Panel1.Controls.Add(Me.BtnZrusit)
        Me.Panel1.Controls.Add(Me.pn_Add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 18)
        Me.Panel1.TabIndex = 252
        '
        'LblCislo
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.LblCislo.Appearance = Appearance2
        Me.LblCislo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCislo.Location = New System.Drawing.Point(96, 0)
        Me.LblCislo.Name = "LblCislo"
        Me.LblCislo.Size = New System.Drawing.Size(272, 18)
        Me.LblCislo.TabIndex = 203
        '
        'BtnFind
        '
        Appearance9.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance9.TextHAlignAsString = "Right"
        Me.BtnFind.Appearance = Appearance9
        Me.BtnFind.BackColorInternal = System.Drawing.Color.Transparent
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnFind.Location = New System.Drawing.Point(368, 0)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(64, 18)
        Me.BtnFind.TabIndex = 201
        Me.BtnFind.Tag = "<LS:2211#>"
        Me.BtnFind.Text = "Hledat"
        '
        'pn_Find
        '
        Me.pn_Find.BackColor = System.Drawing.Color.Transparent
        Me.pn_Find.Dock = System.Windows.Forms.DockStyle.Right
        Me.pn_Find.Location = New System.Drawing.Point(432, 0)
        Me.pn_Find.Name = "pn_Find"
        Me.pn_Find.Size = New System.Drawing.Size(4, 18)
        Me.pn_Find.TabIndex = 224
        '
        'BtnNew
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Me.BtnNew.Appearance = Appearance3
        Me.BtnNew.BackColorInternal = System.Drawing.Color.Transparent
        Me.BtnNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnNew.Location = New System.Drawing.Point(436, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(24, 18)
        Me.BtnNew.TabIndex = 226
        '
        'pn_Zrusit
        '
        Me.pn_Zrusit.Dock = System.Windows.Forms.DockStyle.Right
        Me.pn_Zrusit.Location = New System.Drawing.Point(460, 0)
        Me.pn_Zrusit.Name = "pn_Zrusit"
        Me.pn_Zrusit.Size = New System.Drawing.Size(4, 18)
        Me.pn_Zrusit.TabIndex = 225
        '
        'BtnOpen
        '
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Me.BtnOpen.Appearance = Appearance4
        Me.BtnOpen.BackColorInternal = System.Drawing.Color.Transparent
        Me.BtnOpen.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnOpen.Location = New System.Drawing.Point(464, 0)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(24, 18)
        Me.BtnOpen.TabIndex = 228
        '
        'Label2
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance5
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 18)
        Me.Label2.TabIndex = 81
        Me.Label2.Tag = "<LS:2212#>"
        Me.Label2.Text = "Číslo výrobce :"
        '
        'pn_Edit
        '
        Me.pn_Edit.Dock = System.Windows.Forms.DockStyle.Right
        Me.pn_Edit.Location = New System.Drawing.Point(488, 0)
        Me.pn_Edit.Name = "pn_Edit"
        Me.pn_Edit.Size = New System.Drawing.Size(4, 18)
        Me.pn_Edit.TabIndex = 229
        '
        'BtnZrusit
        '
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.BtnZrusit.Appearance = Appearance6
        Me.BtnZrusit.BackColorInternal = System.Drawing.Color.Transparent
        Me.BtnZrusit.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnZrusit.Location = New System.Drawing.Point(492, 0)
        Me.BtnZrusit.Name = "BtnZrusit"
        Me.BtnZrusit.Size = New System.Drawing.Size(24, 18)
        Me.BtnZrusit.TabIndex = 202
        '
        'pn_Add
        '
        Me.pn_Add.Dock = System.Windows.Forms.DockStyle.Right
        Me.pn_Add.Location = New System.Drawing.Point(516, 0)
        Me.pn_Add.Name = "pn_Add"
        Me.pn_Add.Size = New System.Drawing.Size(4, 18)
        Me.pn_Add.TabIndex = 227
        '
        'pn_NazevFirmy
        '
        Me.pn_NazevFirmy.BackColor = System.Drawing.Color.Transparent
        Me.pn_NazevFirmy.Controls.Add(Me.TxtNazev)
        Me.pn_NazevFirmy.Controls.Add(Me.capt_Nazev)
        Me.pn_NazevFirmy.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_NazevFirmy.Location = New System.Drawing.Point(0, 39)
        Me.pn_NazevFirmy.Name = "pn_NazevFirmy"
        Me.pn_NazevFirmy.Size = New System.Drawing.Size(520, 18)
        Me.pn_NazevFirmy.TabIndex = 251
        '
        'TxtNazev
        '
        Appearance11.TextHAlignAsString = "Left"
        Me.TxtNazev.Appearance = Appearance11
        Me.TxtNazev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtNazev.Location = New System.Drawing.Point(96, 0)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(424, 18)
        Me.TxtNazev.TabIndex = 203
        '
        'capt_Nazev
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.capt_Nazev.Appearance = Appearance12
        Me.capt_Nazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_Nazev.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_Nazev.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_Nazev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_Nazev.Location = New System.Drawing.Point(0, 0)
        Me.capt_Nazev.Name = "capt_Nazev"
        Me.capt_Nazev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_Nazev.Size = New System.Drawing.Size(96, 18)
        Me.capt_Nazev.TabIndex = 81
        Me.capt_Nazev.Tag = "<LS:2213#>"
        Me.capt_Nazev.Text = "Název :"
        '
        'pn_Hledani
        '
        Me.pn_Hledani.BackColor = System.Drawing.Color.Transparent
        Me.pn_Hledani.Controls.Add(Me.TxtKodZbozi)
        Me.pn_Hledani.Controls.Add(Me.Panel2)
        Me.pn_Hledani.Controls.Add(Me.capt_Hledat)
        Me.pn_Hledani.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_Hledani.Location = New System.Drawing.Point(0, 0)
        Me.pn_Hledani.Name = "pn_Hledani"
        Me.pn_Hledani.Size = New System.Drawing.Size(520, 21)
        Me.pn_Hledani.TabIndex = 250
        '
        'TxtKodZbozi
        '
        Me.TxtKodZbozi.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Optimized
        Me.TxtKodZbozi.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtKodZbozi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.TxtKodZbozi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtKodZbozi.Location = New System.Drawing.Point(96, 0)
        Me.TxtKodZbozi.Name = "TxtKodZbozi"
        Me.TxtKodZbozi.Size = New System.Drawing.Size(420, 19)
        Me.TxtKodZbozi.TabIndex = 223
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(516, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(4, 21)
        Me.Panel2.TabIndex = 228
        '
        'capt_Hledat
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.capt_Hledat.Appearance = Appearance7
        Me.capt_Hledat.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_Hledat.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_Hledat.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_Hledat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_Hledat.Location = New System.Drawing.Point(0, 0)
        Me.capt_Hledat.Name = "capt_Hledat"
        Me.capt_Hledat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_Hledat.Size = New System.Drawing.Size(96, 21)
        Me.capt_Hledat.TabIndex = 82
        Me.capt_Hledat.Tag = "<LS:2211#>"
        Me.capt_Hledat.Text = "Hledat"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.LblVyrobce)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 57)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(520, 18)
        Me.Panel3.TabIndex = 253
        '
        'LblVyrobce
        '
        Appearance10.TextHAlignAsString = "Left"
        Me.LblVyrobce.Appearance = Appearance10
        Me.LblVyrobce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVyrobce.Location = New System.Drawing.Point(96, 0)
        Me.LblVyrobce.Name = "LblVyrobce"
        Me.LblVyrobce.Size = New System.Drawing.Size(424, 18)
        Me.LblVyrobce.TabIndex = 203
        '
        'Label3
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance14
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.TabIndex = 81
        Me.Label3.Tag = "<LS:2214#>"
        Me.Label3.Text = "Výrobce :"
        '
        'AXOem
        '
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pn_NazevFirmy)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pn_Hledani)
        Me.Name = "AXOem"
        Me.Size = New System.Drawing.Size(520, 336)
        Me.Panel1.ResumeLayout(False)
        Me.pn_NazevFirmy.ResumeLayout(False)
        Me.pn_Hledani.ResumeLayout(False)
        Me.pn_Hledani.PerformLayout()
        CType(Me.TxtKodZbozi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
