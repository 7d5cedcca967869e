Namespace NETCore.Produkty.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Polozka_Produkt
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblProductLabel As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Public WithEvents txt_KodZbozi As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents txt_Nazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblKodDodavatele As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents lblcaptNazev As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Find")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("New")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Open")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Clear")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txt_KodZbozi = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txt_Nazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblProductLabel = New Infragistics.Win.Misc.UltraLabel
        Me.lblcaptNazev = New Infragistics.Win.Misc.UltraLabel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.LblKodDodavatele = New Infragistics.Win.Misc.UltraLabel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.txt_KodZbozi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Nazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_KodZbozi
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txt_KodZbozi.Appearance = Appearance3
        Me.txt_KodZbozi.AutoSize = False
        Me.txt_KodZbozi.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txt_KodZbozi.Dock = System.Windows.Forms.DockStyle.Left
        Me.txt_KodZbozi.Location = New System.Drawing.Point(90, 0)
        Me.txt_KodZbozi.Name = "txt_KodZbozi"
        Me.txt_KodZbozi.Size = New System.Drawing.Size(114, 22)
        Me.txt_KodZbozi.TabIndex = 0
        '
        'txt_Nazev
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.txt_Nazev.Appearance = Appearance4
        Me.txt_Nazev.AutoSize = False
        Me.txt_Nazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance1.Image = My.Resources.Resources.Find_16
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance1
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton1.Key = "Find"
        EditorButton1.Width = 22
        Appearance2.Image = My.Resources.Resources._New
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton2.Appearance = Appearance2
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton2.Key = "New"
        EditorButton2.Width = 22
        Appearance15.Image = My.Resources.Resources.Zastupce
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton3.Appearance = Appearance15
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton3.Key = "Open"
        EditorButton3.Width = 22
        Appearance17.Image = My.Resources.Resources.Delete1
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton4.Appearance = Appearance17
        EditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton4.Key = "Clear"
        EditorButton4.Width = 22
        Me.txt_Nazev.ButtonsRight.Add(EditorButton1)
        Me.txt_Nazev.ButtonsRight.Add(EditorButton2)
        Me.txt_Nazev.ButtonsRight.Add(EditorButton3)
        Me.txt_Nazev.ButtonsRight.Add(EditorButton4)
        Me.txt_Nazev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Nazev.Location = New System.Drawing.Point(294, 0)
        Me.txt_Nazev.Name = "txt_Nazev"
        Me.txt_Nazev.Size = New System.Drawing.Size(276, 22)
        Me.txt_Nazev.TabIndex = 1
        '
        'lblProductLabel
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblProductLabel.Appearance = Appearance18
        Me.lblProductLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblProductLabel.Location = New System.Drawing.Point(0, 0)
        Me.lblProductLabel.Name = "lblProductLabel"
        Me.lblProductLabel.Size = New System.Drawing.Size(90, 22)
        Me.lblProductLabel.TabIndex = 2
        Me.lblProductLabel.Tag = "<LS:2746#>"
        Me.lblProductLabel.Text = "Skladové číslo :"
        '
        'lblcaptNazev
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.TextHAlignAsString = "Right"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblcaptNazev.Appearance = Appearance19
        Me.lblcaptNazev.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblcaptNazev.Location = New System.Drawing.Point(248, 0)
        Me.lblcaptNazev.Name = "lblcaptNazev"
        Me.lblcaptNazev.Size = New System.Drawing.Size(46, 22)
        Me.lblcaptNazev.TabIndex = 3
        Me.lblcaptNazev.Tag = "<LS:2747#>"
        Me.lblcaptNazev.Text = "Název :"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(244, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 22)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'LblKodDodavatele
        '
        Appearance20.TextHAlignAsString = "Center"
        Appearance20.TextVAlignAsString = "Middle"
        Me.LblKodDodavatele.Appearance = Appearance20
        Me.LblKodDodavatele.BackColorInternal = System.Drawing.Color.White
        Me.LblKodDodavatele.Dock = System.Windows.Forms.DockStyle.Left
        Me.LblKodDodavatele.Location = New System.Drawing.Point(204, 0)
        Me.LblKodDodavatele.Name = "LblKodDodavatele"
        Me.LblKodDodavatele.Size = New System.Drawing.Size(40, 22)
        Me.LblKodDodavatele.TabIndex = 10
        Me.LblKodDodavatele.Text = "(ABC)"
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.DoNotApply
        '
        'Polozka_Produkt
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txt_Nazev)
        Me.Controls.Add(Me.lblcaptNazev)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.LblKodDodavatele)
        Me.Controls.Add(Me.txt_KodZbozi)
        Me.Controls.Add(Me.lblProductLabel)
        Me.Name = "Polozka_Produkt"
        Me.Size = New System.Drawing.Size(570, 22)
        CType(Me.txt_KodZbozi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Nazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
