Namespace Uzivatele.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNemaPristup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblKod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents FrmNemaPristup_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLevel As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblNazev = New Infragistics.Win.Misc.UltraLabel()
        Me.LblKod = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblLevel = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton()
        Me.FrmNemaPristup_Fill_Panel = New System.Windows.Forms.Panel()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.FrmNemaPristup_Fill_Panel.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Appearance1.FontData.Name = "Tahoma"
        Appearance1.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance1
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(32, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "<LS:870#>"
        Me.Label3.Text = "Potřebné oprávnění :"
        '
        'LblNazev
        '
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.TextHAlignAsString = "Left"
        Me.LblNazev.Appearance = Appearance3
        Me.LblNazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNazev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNazev.ForeColor = System.Drawing.Color.Crimson
        Me.LblNazev.Location = New System.Drawing.Point(162, 83)
        Me.LblNazev.Name = "LblNazev"
        Me.LblNazev.Size = New System.Drawing.Size(250, 18)
        Me.LblNazev.TabIndex = 5
        Me.LblNazev.Text = "---"
        '
        'LblKod
        '
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.TextHAlignAsString = "Left"
        Me.LblKod.Appearance = Appearance4
        Me.LblKod.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblKod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblKod.ForeColor = System.Drawing.Color.Crimson
        Me.LblKod.Location = New System.Drawing.Point(162, 103)
        Me.LblKod.Name = "LblKod"
        Me.LblKod.Size = New System.Drawing.Size(71, 18)
        Me.LblKod.TabIndex = 7
        Me.LblKod.Text = "---"
        '
        'Label6
        '
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance6
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(32, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Tag = "<LS:871#>"
        Me.Label6.Text = "Kód oprávnění :"
        '
        'LblLevel
        '
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.TextHAlignAsString = "Left"
        Me.LblLevel.Appearance = Appearance5
        Me.LblLevel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLevel.ForeColor = System.Drawing.Color.Crimson
        Me.LblLevel.Location = New System.Drawing.Point(360, 102)
        Me.LblLevel.Name = "LblLevel"
        Me.LblLevel.Size = New System.Drawing.Size(52, 18)
        Me.LblLevel.TabIndex = 9
        Me.LblLevel.Text = "---"
        '
        'Label8
        '
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance2
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(262, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Tag = "<LS:872#>"
        Me.Label8.Text = "Úroveň :"
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(387, 10)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.ShowOutline = False
        Me.BtnClose.Size = New System.Drawing.Size(72, 25)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Tag = "<LS:873#>"
        Me.BtnClose.Text = "Zavřít"
        '
        'FrmNemaPristup_Fill_Panel
        '
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.LblLevel)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.Label8)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.LblKod)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.Label6)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.LblNazev)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.Panel6)
        Me.FrmNemaPristup_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmNemaPristup_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmNemaPristup_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmNemaPristup_Fill_Panel.Name = "FrmNemaPristup_Fill_Panel"
        Me.FrmNemaPristup_Fill_Panel.Size = New System.Drawing.Size(469, 241)
        Me.FrmNemaPristup_Fill_Panel.TabIndex = 0
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Neoprávněný přístup"
        Me.AxCaption1.Description = "Pro dokončení této akce nemáto potřebné oprávnění. O přidělení potřebného oprávně" & _
            "ní požádejte svého nadřízeného."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Secure48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(469, 75)
        Me.AxCaption1.TabIndex = 349
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 197)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(469, 44)
        Me.Panel6.TabIndex = 430
        '
        'UltraLabel7
        '
        Appearance7.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance7.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel7.Appearance = Appearance7
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(469, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FrmNemaPristup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(469, 241)
        Me.Controls.Add(Me.FrmNemaPristup_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNemaPristup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neoprávněný přístup"
        Me.FrmNemaPristup_Fill_Panel.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
