Namespace NETCore.Produkty.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Polozka_Sluzba
    Inherits System.Windows.Forms.UserControl
#Region "Windows Form Designer generated code "
    Friend WithEvents mn_Add As System.Windows.Forms.MenuItem
    Friend WithEvents pn_1 As System.Windows.Forms.Panel
    Public WithEvents LblNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenAK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents TxtKodZbozi As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnZrusit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Public WithEvents LblHledat As Infragistics.Win.Misc.UltraLabel

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container()
        Dim UltraLabel5_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceBtnHistoryZadank As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnOpenAK_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim _BtnAdd_DesignTimePropertyProxy As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Label3_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnZrusit_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LblHledat_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.mn_Add = New System.Windows.Forms.MenuItem
        Me.pn_1 = New System.Windows.Forms.Panel
        Me.LblNazev = New Infragistics.Win.Misc.UltraLabel
        Me.BtnFind = New Infragistics.Win.Misc.UltraButton
        Me.BtnOpenAK = New Infragistics.Win.Misc.UltraButton
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtKodZbozi = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnZrusit = New Infragistics.Win.Misc.UltraButton
        Me.LblHledat = New Infragistics.Win.Misc.UltraLabel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.pn_1.SuspendLayout()
        CType(Me.TxtKodZbozi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mn_Add
        '
        Me.mn_Add.Index = -1
        Me.mn_Add.Text = "Přidat"
        '
        'pn_1
        '
        Me.pn_1.Controls.Add(Me.LblNazev)
        Me.pn_1.Controls.Add(Me.BtnFind)
        Me.pn_1.Controls.Add(Me.BtnOpenAK)
        Me.pn_1.Controls.Add(Me.BtnAdd)
        Me.pn_1.Controls.Add(Me.Label3)
        Me.pn_1.Controls.Add(Me.TxtKodZbozi)
        Me.pn_1.Controls.Add(Me.BtnZrusit)
        Me.pn_1.Controls.Add(Me.LblHledat)
        Me.pn_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn_1.Location = New System.Drawing.Point(0, 0)
        Me.pn_1.Name = "pn_1"
        Me.pn_1.Size = New System.Drawing.Size(608, 26)
        Me.pn_1.TabIndex = 232
        '
        'LblNazev
        '
        UltraLabel5_Appearance.TextHAlignAsString = "Left"
        Me.LblNazev.Appearance = UltraLabel5_Appearance
        Me.LblNazev.BackColorInternal = System.Drawing.Color.White
        Me.LblNazev.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LblNazev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNazev.Location = New System.Drawing.Point(240, 0)
        Me.LblNazev.Name = "LblNazev"
        Me.LblNazev.Size = New System.Drawing.Size(236, 26)
        Me.LblNazev.TabIndex = 229
        '
        'BtnFind
        '
        AppearanceBtnHistoryZadank.Image = Global.Core.My.Resources.Resources.Find_16
        AppearanceBtnHistoryZadank.ImageHAlign = Infragistics.Win.HAlign.Left
        AppearanceBtnHistoryZadank.TextHAlignAsString = "Right"
        Me.BtnFind.Appearance = AppearanceBtnHistoryZadank
        Me.BtnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnFind.Location = New System.Drawing.Point(476, 0)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.ShowOutline = False
        Me.BtnFind.Size = New System.Drawing.Size(60, 26)
        Me.BtnFind.TabIndex = 201
        Me.BtnFind.Tag = "<LS:2751#>"
        Me.BtnFind.Text = "hledat"
        '
        'BtnOpenAK
        '
        BtnOpenAK_Appearance.Image = Global.Core.My.Resources.Resources.Zastupce
        BtnOpenAK_Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
        BtnOpenAK_Appearance.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnOpenAK.Appearance = BtnOpenAK_Appearance
        Me.BtnOpenAK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOpenAK.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnOpenAK.Location = New System.Drawing.Point(536, 0)
        Me.BtnOpenAK.Name = "BtnOpenAK"
        Me.BtnOpenAK.ShowOutline = False
        Me.BtnOpenAK.Size = New System.Drawing.Size(24, 26)
        Me.BtnOpenAK.TabIndex = 224
        '
        'BtnAdd
        '
        _BtnAdd_DesignTimePropertyProxy.Image = Global.Core.My.Resources.Resources._New
        _BtnAdd_DesignTimePropertyProxy.ImageHAlign = Infragistics.Win.HAlign.Center
        _BtnAdd_DesignTimePropertyProxy.ImageVAlign = Infragistics.Win.VAlign.Middle
        _BtnAdd_DesignTimePropertyProxy.TextHAlignAsString = "Right"
        Me.BtnAdd.Appearance = _BtnAdd_DesignTimePropertyProxy
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnAdd.Location = New System.Drawing.Point(560, 0)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.ShowOutline = False
        Me.BtnAdd.Size = New System.Drawing.Size(24, 26)
        Me.BtnAdd.TabIndex = 230
        '
        'Label3
        '
        Label3_Appearance.TextHAlignAsString = "Right"
        Label3_Appearance.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Label3_Appearance
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(192, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(48, 26)
        Me.Label3.TabIndex = 228
        Me.Label3.Tag = "<LS:2750#>"
        Me.Label3.Text = "Název :"
        '
        'TxtKodZbozi
        '
        Me.TxtKodZbozi.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.TxtKodZbozi.AutoSize = False
        Me.TxtKodZbozi.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TxtKodZbozi.Dock = System.Windows.Forms.DockStyle.Left
        Me.TxtKodZbozi.Location = New System.Drawing.Point(90, 0)
        Me.TxtKodZbozi.Name = "TxtKodZbozi"
        Me.TxtKodZbozi.Size = New System.Drawing.Size(102, 26)
        Me.TxtKodZbozi.TabIndex = 223
        '
        'BtnZrusit
        '
        BtnZrusit_Appearance.Image = Global.Core.My.Resources.Resources.Delete
        BtnZrusit_Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
        BtnZrusit_Appearance.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnZrusit.Appearance = BtnZrusit_Appearance
        Me.BtnZrusit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnZrusit.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnZrusit.Location = New System.Drawing.Point(584, 0)
        Me.BtnZrusit.Name = "BtnZrusit"
        Me.BtnZrusit.ShowOutline = False
        Me.BtnZrusit.Size = New System.Drawing.Size(24, 26)
        Me.BtnZrusit.TabIndex = 202
        '
        'LblHledat
        '
        LblHledat_Appearance.TextHAlignAsString = "Right"
        LblHledat_Appearance.TextVAlignAsString = "Middle"
        Me.LblHledat.Appearance = LblHledat_Appearance
        Me.LblHledat.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHledat.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblHledat.Dock = System.Windows.Forms.DockStyle.Left
        Me.LblHledat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHledat.Location = New System.Drawing.Point(0, 0)
        Me.LblHledat.Name = "LblHledat"
        Me.LblHledat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblHledat.Size = New System.Drawing.Size(90, 26)
        Me.LblHledat.TabIndex = 82
        Me.LblHledat.Tag = "<LS:2749#>"
        Me.LblHledat.Text = "Číslo služby :"
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.Disable
        '
        'Polozka_Sluzba
        '
        Me.Controls.Add(Me.pn_1)
        Me.Name = "Polozka_Sluzba"
        Me.Size = New System.Drawing.Size(608, 26)
        Me.pn_1.ResumeLayout(False)
        CType(Me.TxtKodZbozi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
