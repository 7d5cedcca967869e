<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Archivace_Sklad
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
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.LblDatum = New Infragistics.Win.Misc.UltraLabel()
        Me.LblUzivatel = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblText = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnArchivace = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAktivace = New Infragistics.Win.Misc.UltraButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(332, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 274
        Me.BtnStorno.Tag = "<LS:1718#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'LblDatum
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Left"
        Me.LblDatum.Appearance = Appearance1
        Me.LblDatum.BackColorInternal = System.Drawing.Color.White
        Me.LblDatum.Location = New System.Drawing.Point(156, 92)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(232, 18)
        Me.LblDatum.TabIndex = 283
        Me.LblDatum.Text = "---"
        '
        'LblUzivatel
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Me.LblUzivatel.Appearance = Appearance2
        Me.LblUzivatel.BackColorInternal = System.Drawing.Color.White
        Me.LblUzivatel.Location = New System.Drawing.Point(156, 72)
        Me.LblUzivatel.Name = "LblUzivatel"
        Me.LblUzivatel.Size = New System.Drawing.Size(232, 18)
        Me.LblUzivatel.TabIndex = 282
        Me.LblUzivatel.Text = "---"
        '
        'Label4
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance3
        Me.Label4.BackColorInternal = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(34, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 18)
        Me.Label4.TabIndex = 281
        Me.Label4.Tag = "<LS:1715#>"
        Me.Label4.Text = "Datum archivace :"
        '
        'Label3
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.BackColorInternal = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(34, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 18)
        Me.Label3.TabIndex = 280
        Me.Label3.Tag = "<LS:1714#>"
        Me.Label3.Text = "Archivaci provedl :"
        '
        'LblText
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Left"
        Me.LblText.Appearance = Appearance5
        Me.LblText.BackColorInternal = System.Drawing.Color.White
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblText.Location = New System.Drawing.Point(34, 20)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(354, 32)
        Me.LblText.TabIndex = 276
        Me.LblText.Text = "Sklad je archivován"
        '
        'BtnArchivace
        '
        Me.BtnArchivace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnArchivace.Location = New System.Drawing.Point(85, 9)
        Me.BtnArchivace.Name = "BtnArchivace"
        Me.BtnArchivace.Size = New System.Drawing.Size(72, 25)
        Me.BtnArchivace.TabIndex = 286
        Me.BtnArchivace.Tag = "<LS:1717#>"
        Me.BtnArchivace.Text = "Archivace"
        '
        'BtnAktivace
        '
        Me.BtnAktivace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAktivace.Location = New System.Drawing.Point(9, 9)
        Me.BtnAktivace.Name = "BtnAktivace"
        Me.BtnAktivace.Size = New System.Drawing.Size(72, 25)
        Me.BtnAktivace.TabIndex = 287
        Me.BtnAktivace.Tag = "<LS:1716#>"
        Me.BtnAktivace.Text = "Aktivovat"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnAktivace)
        Me.Panel8.Controls.Add(Me.BtnArchivace)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 132)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(413, 44)
        Me.Panel8.TabIndex = 370
        '
        'UltraLabel6
        '
        Appearance6.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance6.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance6
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(413, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Frm_Archivace_Sklad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(413, 176)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.LblDatum)
        Me.Controls.Add(Me.LblUzivatel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Archivace_Sklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archivace skladu"
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDatum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUzivatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnArchivace As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAktivace As Infragistics.Win.Misc.UltraButton

End Class
