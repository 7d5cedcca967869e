<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowPredkontace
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
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAkce As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAn_User As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUcet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ShowPredkontace_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSynt_User As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.LblAn_User = New Infragistics.Win.Misc.UltraLabel
        Me.LblUcet = New Infragistics.Win.Misc.UltraLabel
        Me.LblSynt_User = New Infragistics.Win.Misc.UltraLabel
        Me.LblAkce = New Infragistics.Win.Misc.UltraLabel
        Me.ShowPredkontace_Fill_Panel = New System.Windows.Forms.Panel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.ShowPredkontace_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(375, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 276
        Me.BtnStorno.Tag = "<LS:800#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'Label1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance8
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 18)
        Me.Label1.TabIndex = 277
        Me.Label1.Tag = "<LS:796#>"
        Me.Label1.Text = "Akce :"
        '
        'Label2
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance9
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 18)
        Me.Label2.TabIndex = 278
        Me.Label2.Tag = "<LS:797#>"
        Me.Label2.Text = "Upřesnění před :"
        '
        'Label3
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance10
        Me.Label3.Location = New System.Drawing.Point(10, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 18)
        Me.Label3.TabIndex = 279
        Me.Label3.Tag = "<LS:798#>"
        Me.Label3.Text = "Účet :"
        '
        'Label4
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance11
        Me.Label4.Location = New System.Drawing.Point(10, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 18)
        Me.Label4.TabIndex = 280
        Me.Label4.Tag = "<LS:799#>"
        Me.Label4.Text = "Upřesnění po :"
        '
        'LblAn_User
        '
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.FontData.SizeInPoints = 9.0!
        Appearance13.TextHAlignAsString = "Left"
        Me.LblAn_User.Appearance = Appearance13
        Me.LblAn_User.Location = New System.Drawing.Point(104, 108)
        Me.LblAn_User.Name = "LblAn_User"
        Me.LblAn_User.Size = New System.Drawing.Size(336, 18)
        Me.LblAn_User.TabIndex = 284
        Me.LblAn_User.Text = "---"
        '
        'LblUcet
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Tahoma"
        Appearance14.FontData.SizeInPoints = 9.0!
        Me.LblUcet.Appearance = Appearance14
        Me.LblUcet.Location = New System.Drawing.Point(104, 66)
        Me.LblUcet.Name = "LblUcet"
        Me.LblUcet.Size = New System.Drawing.Size(336, 40)
        Me.LblUcet.TabIndex = 283
        Me.LblUcet.Text = "---"
        '
        'LblSynt_User
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Tahoma"
        Appearance18.FontData.SizeInPoints = 9.0!
        Appearance18.TextHAlignAsString = "Left"
        Me.LblSynt_User.Appearance = Appearance18
        Me.LblSynt_User.Location = New System.Drawing.Point(104, 46)
        Me.LblSynt_User.Name = "LblSynt_User"
        Me.LblSynt_User.Size = New System.Drawing.Size(336, 18)
        Me.LblSynt_User.TabIndex = 282
        Me.LblSynt_User.Text = "---"
        '
        'LblAkce
        '
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Tahoma"
        Appearance17.FontData.SizeInPoints = 9.0!
        Appearance17.TextHAlignAsString = "Left"
        Me.LblAkce.Appearance = Appearance17
        Me.LblAkce.Location = New System.Drawing.Point(104, 26)
        Me.LblAkce.Name = "LblAkce"
        Me.LblAkce.Size = New System.Drawing.Size(336, 18)
        Me.LblAkce.TabIndex = 281
        Me.LblAkce.Text = "---"
        '
        'ShowPredkontace_Fill_Panel
        '
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.LblAn_User)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.LblUcet)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.LblSynt_User)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.LblAkce)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.Label4)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.Label3)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.Label2)
        Me.ShowPredkontace_Fill_Panel.Controls.Add(Me.Label1)
        Me.ShowPredkontace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowPredkontace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ShowPredkontace_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.ShowPredkontace_Fill_Panel.Name = "ShowPredkontace_Fill_Panel"
        Me.ShowPredkontace_Fill_Panel.Size = New System.Drawing.Size(456, 153)
        Me.InboxControlStyler1.SetStyleSettings(Me.ShowPredkontace_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.ShowPredkontace_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel6)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 153)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel2, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel2.TabIndex = 381
        '
        'UltraLabel6
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Me.UltraLabel6.Appearance = Appearance2
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(456, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ShowPredkontace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(456, 197)
        Me.Controls.Add(Me.ShowPredkontace_Fill_Panel)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowPredkontace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Detail účtu"
        Me.ShowPredkontace_Fill_Panel.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
