<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_Sidlo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pn_Ico_Dic As System.Windows.Forms.Panel
    Public WithEvents TxtDic As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_ICO As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_DIC As Infragistics.Win.Misc.UltraLabel
    Public WithEvents TxtICO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pn_Mesto As System.Windows.Forms.Panel
    Public WithEvents TxtMesto As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_PSC As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_Mesto As Infragistics.Win.Misc.UltraLabel
    Public WithEvents TxtPSC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pn_Adresa As System.Windows.Forms.Panel
    Public WithEvents TxtAdresa As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_Adresa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pn_NazevFirmy As System.Windows.Forms.Panel
    Public WithEvents TxtNazev As Infragistics.Win.Misc.UltraLabel
    Public WithEvents capt_Nazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pn_Ico_Dic = New System.Windows.Forms.Panel
        Me.TxtDic = New Infragistics.Win.Misc.UltraLabel
        Me.capt_ICO = New Infragistics.Win.Misc.UltraLabel
        Me.capt_DIC = New Infragistics.Win.Misc.UltraLabel
        Me.TxtICO = New Infragistics.Win.Misc.UltraLabel
        Me.pn_Mesto = New System.Windows.Forms.Panel
        Me.TxtMesto = New Infragistics.Win.Misc.UltraLabel
        Me.capt_PSC = New Infragistics.Win.Misc.UltraLabel
        Me.capt_Mesto = New Infragistics.Win.Misc.UltraLabel
        Me.TxtPSC = New Infragistics.Win.Misc.UltraLabel
        Me.pn_Adresa = New System.Windows.Forms.Panel
        Me.TxtAdresa = New Infragistics.Win.Misc.UltraLabel
        Me.capt_Adresa = New Infragistics.Win.Misc.UltraLabel
        Me.pn_NazevFirmy = New System.Windows.Forms.Panel
        Me.TxtNazev = New Infragistics.Win.Misc.UltraLabel
        Me.capt_Nazev = New Infragistics.Win.Misc.UltraLabel
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.pn_Ico_Dic.SuspendLayout()
        Me.pn_Mesto.SuspendLayout()
        Me.pn_Adresa.SuspendLayout()
        Me.pn_NazevFirmy.SuspendLayout()
        Me.SuspendLayout()
        '
        'pn_Ico_Dic
        '
        Me.pn_Ico_Dic.Controls.Add(Me.TxtDic)
        Me.pn_Ico_Dic.Controls.Add(Me.capt_ICO)
        Me.pn_Ico_Dic.Controls.Add(Me.capt_DIC)
        Me.pn_Ico_Dic.Controls.Add(Me.TxtICO)
        Me.pn_Ico_Dic.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_Ico_Dic.Location = New System.Drawing.Point(0, 54)
        Me.pn_Ico_Dic.Name = "pn_Ico_Dic"
        Me.pn_Ico_Dic.Size = New System.Drawing.Size(518, 18)
        Me.pn_Ico_Dic.TabIndex = 253
        '
        'TxtDic
        '
        Appearance127.TextHAlignAsString = "Left"
        Me.TxtDic.Appearance = Appearance127
        Me.TxtDic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDic.Location = New System.Drawing.Point(96, 0)
        Me.TxtDic.Name = "TxtDic"
        Me.TxtDic.Size = New System.Drawing.Size(310, 18)
        Me.TxtDic.TabIndex = 207
        '
        'capt_ICO
        '
        Appearance117.TextHAlignAsString = "Right"
        Me.capt_ICO.Appearance = Appearance117
        Me.capt_ICO.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_ICO.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_ICO.Dock = System.Windows.Forms.DockStyle.Right
        Me.capt_ICO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_ICO.Location = New System.Drawing.Point(406, 0)
        Me.capt_ICO.Name = "capt_ICO"
        Me.capt_ICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_ICO.Size = New System.Drawing.Size(36, 18)
        Me.capt_ICO.TabIndex = 83
        Me.capt_ICO.Tag = "<LS:1548#>"
        Me.capt_ICO.Text = "IČO :"
        '
        'capt_DIC
        '
        Appearance110.TextHAlignAsString = "Right"
        Me.capt_DIC.Appearance = Appearance110
        Me.capt_DIC.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_DIC.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_DIC.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_DIC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_DIC.Location = New System.Drawing.Point(0, 0)
        Me.capt_DIC.Name = "capt_DIC"
        Me.capt_DIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_DIC.Size = New System.Drawing.Size(96, 18)
        Me.capt_DIC.TabIndex = 77
        Me.capt_DIC.Tag = "<LS:1546#>"
        Me.capt_DIC.Text = "DIČ :"
        '
        'TxtICO
        '
        Appearance126.TextHAlignAsString = "Left"
        Me.TxtICO.Appearance = Appearance126
        Me.TxtICO.Dock = System.Windows.Forms.DockStyle.Right
        Me.TxtICO.Location = New System.Drawing.Point(442, 0)
        Me.TxtICO.Name = "TxtICO"
        Me.TxtICO.Size = New System.Drawing.Size(76, 18)
        Me.TxtICO.TabIndex = 208
        '
        'pn_Mesto
        '
        Me.pn_Mesto.Controls.Add(Me.TxtMesto)
        Me.pn_Mesto.Controls.Add(Me.capt_PSC)
        Me.pn_Mesto.Controls.Add(Me.capt_Mesto)
        Me.pn_Mesto.Controls.Add(Me.TxtPSC)
        Me.pn_Mesto.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_Mesto.Location = New System.Drawing.Point(0, 36)
        Me.pn_Mesto.Name = "pn_Mesto"
        Me.pn_Mesto.Size = New System.Drawing.Size(518, 18)
        Me.pn_Mesto.TabIndex = 252
        '
        'TxtMesto
        '
        Appearance111.TextHAlignAsString = "Left"
        Me.TxtMesto.Appearance = Appearance111
        Me.TxtMesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMesto.Location = New System.Drawing.Point(96, 0)
        Me.TxtMesto.Name = "TxtMesto"
        Me.TxtMesto.Size = New System.Drawing.Size(304, 18)
        Me.TxtMesto.TabIndex = 204
        '
        'capt_PSC
        '
        Appearance112.TextHAlignAsString = "Right"
        Me.capt_PSC.Appearance = Appearance112
        Me.capt_PSC.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_PSC.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_PSC.Dock = System.Windows.Forms.DockStyle.Right
        Me.capt_PSC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_PSC.Location = New System.Drawing.Point(400, 0)
        Me.capt_PSC.Name = "capt_PSC"
        Me.capt_PSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_PSC.Size = New System.Drawing.Size(42, 18)
        Me.capt_PSC.TabIndex = 79
        Me.capt_PSC.Tag = "<LS:1547#>"
        Me.capt_PSC.Text = "PSČ :"
        '
        'capt_Mesto
        '
        Appearance115.TextHAlignAsString = "Right"
        Me.capt_Mesto.Appearance = Appearance115
        Me.capt_Mesto.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_Mesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_Mesto.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_Mesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_Mesto.Location = New System.Drawing.Point(0, 0)
        Me.capt_Mesto.Name = "capt_Mesto"
        Me.capt_Mesto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_Mesto.Size = New System.Drawing.Size(96, 18)
        Me.capt_Mesto.TabIndex = 78
        Me.capt_Mesto.Tag = "<LS:1545#>"
        Me.capt_Mesto.Text = "Město :"
        '
        'TxtPSC
        '
        Appearance107.TextHAlignAsString = "Left"
        Me.TxtPSC.Appearance = Appearance107
        Me.TxtPSC.Dock = System.Windows.Forms.DockStyle.Right
        Me.TxtPSC.Location = New System.Drawing.Point(442, 0)
        Me.TxtPSC.Name = "TxtPSC"
        Me.TxtPSC.Size = New System.Drawing.Size(76, 18)
        Me.TxtPSC.TabIndex = 206
        '
        'pn_Adresa
        '
        Me.pn_Adresa.Controls.Add(Me.TxtAdresa)
        Me.pn_Adresa.Controls.Add(Me.capt_Adresa)
        Me.pn_Adresa.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_Adresa.Location = New System.Drawing.Point(0, 18)
        Me.pn_Adresa.Name = "pn_Adresa"
        Me.pn_Adresa.Size = New System.Drawing.Size(518, 18)
        Me.pn_Adresa.TabIndex = 251
        '
        'TxtAdresa
        '
        Appearance114.TextHAlignAsString = "Left"
        Me.TxtAdresa.Appearance = Appearance114
        Me.TxtAdresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAdresa.Location = New System.Drawing.Point(96, 0)
        Me.TxtAdresa.Name = "TxtAdresa"
        Me.TxtAdresa.Size = New System.Drawing.Size(422, 18)
        Me.TxtAdresa.TabIndex = 205
        '
        'capt_Adresa
        '
        Appearance113.TextHAlignAsString = "Right"
        Me.capt_Adresa.Appearance = Appearance113
        Me.capt_Adresa.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_Adresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_Adresa.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_Adresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_Adresa.Location = New System.Drawing.Point(0, 0)
        Me.capt_Adresa.Name = "capt_Adresa"
        Me.capt_Adresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_Adresa.Size = New System.Drawing.Size(96, 18)
        Me.capt_Adresa.TabIndex = 80
        Me.capt_Adresa.Tag = "<LS:1544#>"
        Me.capt_Adresa.Text = "Adresa :"
        '
        'pn_NazevFirmy
        '
        Me.pn_NazevFirmy.Controls.Add(Me.TxtNazev)
        Me.pn_NazevFirmy.Controls.Add(Me.capt_Nazev)
        Me.pn_NazevFirmy.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_NazevFirmy.Location = New System.Drawing.Point(0, 0)
        Me.pn_NazevFirmy.Name = "pn_NazevFirmy"
        Me.pn_NazevFirmy.Size = New System.Drawing.Size(518, 18)
        Me.pn_NazevFirmy.TabIndex = 250
        '
        'TxtNazev
        '
        Appearance103.TextHAlignAsString = "Left"
        Me.TxtNazev.Appearance = Appearance103
        Me.TxtNazev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtNazev.Location = New System.Drawing.Point(96, 0)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(422, 18)
        Me.TxtNazev.TabIndex = 203
        '
        'capt_Nazev
        '
        Appearance108.TextHAlignAsString = "Right"
        Me.capt_Nazev.Appearance = Appearance108
        Me.capt_Nazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.capt_Nazev.Cursor = System.Windows.Forms.Cursors.Default
        Me.capt_Nazev.Dock = System.Windows.Forms.DockStyle.Left
        Me.capt_Nazev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.capt_Nazev.Location = New System.Drawing.Point(0, 0)
        Me.capt_Nazev.Name = "capt_Nazev"
        Me.capt_Nazev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.capt_Nazev.Size = New System.Drawing.Size(96, 18)
        Me.capt_Nazev.TabIndex = 81
        Me.capt_Nazev.Tag = "<LS:1543#>"
        Me.capt_Nazev.Text = "Název :"
        '
        'Panel19
        '
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel19.Location = New System.Drawing.Point(518, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(6, 372)
        Me.Panel19.TabIndex = 254
        '
        'AX_Sidlo
        '
        Me.Controls.Add(Me.pn_Ico_Dic)
        Me.Controls.Add(Me.pn_Mesto)
        Me.Controls.Add(Me.pn_Adresa)
        Me.Controls.Add(Me.pn_NazevFirmy)
        Me.Controls.Add(Me.Panel19)
        Me.Name = "AX_Sidlo"
        Me.Size = New System.Drawing.Size(524, 372)
        Me.pn_Ico_Dic.ResumeLayout(False)
        Me.pn_Mesto.ResumeLayout(False)
        Me.pn_Adresa.ResumeLayout(False)
        Me.pn_NazevFirmy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
