Namespace NETCore.Produkty.ActiveXForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Upresnit_Podprodukt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InfoLabel1 As Core.InfoLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.Grd = New Core.IxleZaGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.InfoLabel1 = New Core.InfoLabel()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.Location = New System.Drawing.Point(518, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 188
        Me.BtnOK.Tag = "<LS:2734#>"
        Me.BtnOK.Text = "OK"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(596, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 187
        Me.BtnStorno.Tag = "<LS:2735#>"
        Me.BtnStorno.Text = "Storno"
        '
        'Grd
        '
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 22)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(679, 314)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 186
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.UltraLabel2)
        Me.Panel3.Controls.Add(Me.BtnOK)
        Me.Panel3.Controls.Add(Me.BtnStorno)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 336)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(679, 44)
        Me.Panel3.TabIndex = 372
        '
        'UltraLabel2
        '
        Appearance10.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance10.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(679, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(679, 22)
        Me.InfoLabel1.TabIndex = 373
        Me.InfoLabel1.UnlockButton = False
        Me.InfoLabel1.Visible = False
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.[Default]
        '
        'Frm_Upresnit_Podprodukt
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(679, 380)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.InfoLabel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Upresnit_Podprodukt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Výběr karty produktu (dle dodavatele)"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Grd As Core.IxleZaGrid
End Class
End Namespace
