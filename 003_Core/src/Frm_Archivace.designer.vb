<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Archivace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDuvodArchivace As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUzivatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnArchivace As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Frm_Archivace_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents BtnAktivace As Infragistics.Win.Misc.UltraButton


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.LblDuvodArchivace = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDatum = New Infragistics.Win.Misc.UltraLabel()
        Me.LblUzivatel = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnArchivace = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAktivace = New Infragistics.Win.Misc.UltraButton()
        Me.Frm_Archivace_Fill_Panel = New System.Windows.Forms.Panel()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Frm_Archivace_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(316, 212)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 274
        Me.BtnStorno.Tag = "<LS:1977#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'LblDuvodArchivace
        '
        Me.LblDuvodArchivace.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDuvodArchivace.Location = New System.Drawing.Point(122, 124)
        Me.LblDuvodArchivace.Name = "LblDuvodArchivace"
        Me.LblDuvodArchivace.Size = New System.Drawing.Size(276, 53)
        Me.LblDuvodArchivace.TabIndex = 285
        Me.LblDuvodArchivace.Text = "---"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 284
        Me.Label2.Tag = "<LS:1974#>"
        Me.Label2.Text = "Důvod archivace :"
        '
        'LblDatum
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.LblDatum.Appearance = Appearance2
        Me.LblDatum.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDatum.Location = New System.Drawing.Point(122, 102)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(276, 18)
        Me.LblDatum.TabIndex = 283
        Me.LblDatum.Text = "---"
        '
        'LblUzivatel
        '
        Appearance4.TextHAlignAsString = "Left"
        Me.LblUzivatel.Appearance = Appearance4
        Me.LblUzivatel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblUzivatel.Location = New System.Drawing.Point(122, 82)
        Me.LblUzivatel.Name = "LblUzivatel"
        Me.LblUzivatel.Size = New System.Drawing.Size(276, 18)
        Me.LblUzivatel.TabIndex = 282
        Me.LblUzivatel.Text = "---"
        '
        'Label4
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance5
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(9, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 18)
        Me.Label4.TabIndex = 281
        Me.Label4.Tag = "<LS:1973#>"
        Me.Label4.Text = "Datum archivace :"
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(10, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 280
        Me.Label3.Tag = "<LS:1972#>"
        Me.Label3.Text = "Archivaci provedl :"
        '
        'BtnArchivace
        '
        Me.BtnArchivace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnArchivace.Location = New System.Drawing.Point(208, 212)
        Me.BtnArchivace.Name = "BtnArchivace"
        Me.BtnArchivace.ShowOutline = False
        Me.BtnArchivace.Size = New System.Drawing.Size(82, 28)
        Me.BtnArchivace.TabIndex = 286
        Me.BtnArchivace.Tag = "<LS:1976#>"
        Me.BtnArchivace.Text = "Archivace"
        '
        'BtnAktivace
        '
        Me.BtnAktivace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAktivace.Location = New System.Drawing.Point(122, 212)
        Me.BtnAktivace.Name = "BtnAktivace"
        Me.BtnAktivace.ShowOutline = False
        Me.BtnAktivace.Size = New System.Drawing.Size(82, 28)
        Me.BtnAktivace.TabIndex = 287
        Me.BtnAktivace.Tag = "<LS:1975#>"
        Me.BtnAktivace.Text = "Aktivovat"
        '
        'Frm_Archivace_Fill_Panel
        '
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.BtnAktivace)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.BtnArchivace)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.LblDuvodArchivace)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.Label2)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.LblDatum)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.LblUzivatel)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.Label4)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.Label3)
        Me.Frm_Archivace_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Frm_Archivace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frm_Archivace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frm_Archivace_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Frm_Archivace_Fill_Panel.Name = "Frm_Archivace_Fill_Panel"
        Me.Frm_Archivace_Fill_Panel.Size = New System.Drawing.Size(406, 248)
        Me.InboxControlStyler1.SetStyleSettings(Me.Frm_Archivace_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Frm_Archivace_Fill_Panel.TabIndex = 0
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Archivace"
        Me.AxCaption1.Description = "Zde můžete archivovat aktivního uživatele nebo znovu aktivovat archivovaného uživa" & _
            "tele."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Calendar_Multiweek_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(406, 60)
        Me.AxCaption1.TabIndex = 350
        '
        'Frm_Archivace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(406, 248)
        Me.Controls.Add(Me.Frm_Archivace_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Archivace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Archivace uživatele"
        Me.Frm_Archivace_Fill_Panel.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
