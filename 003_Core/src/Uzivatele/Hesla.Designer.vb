Namespace Uzivatele
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hesla
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Hesla_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHeslo2 As Infragistics.Win.UltraWinEditors.UltraTextEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHeslo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPin = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.TxtHeslo2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Hesla_Fill_Panel = New System.Windows.Forms.Panel()
        Me.IxlezaCaption1 = New IxlezaCaption()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHeslo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Hesla_Fill_Panel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance7
        Me.Label4.Location = New System.Drawing.Point(21, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 18)
        Me.Label4.TabIndex = 240
        Me.Label4.Tag = "<LS:1983#>"
        Me.Label4.Text = "Heslo :"
        Me.Label4.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'TxtHeslo
        '
        Me.TxtHeslo.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.TxtHeslo.Location = New System.Drawing.Point(135, 16)
        Me.TxtHeslo.Name = "TxtHeslo"
        Me.TxtHeslo.Size = New System.Drawing.Size(181, 19)
        Me.TxtHeslo.TabIndex = 0
        Me.TxtHeslo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance1
        Me.Label5.Location = New System.Drawing.Point(95, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 242
        Me.Label5.Text = "PIN :"
        Me.Label5.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'TxtPin
        '
        Me.TxtPin.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.TxtPin.Location = New System.Drawing.Point(135, 60)
        Me.TxtPin.MaxLength = 4
        Me.TxtPin.Name = "TxtPin"
        Me.TxtPin.Size = New System.Drawing.Size(46, 19)
        Me.TxtPin.TabIndex = 2
        Me.TxtPin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(270, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:1986#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'TxtHeslo2
        '
        Me.TxtHeslo2.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.TxtHeslo2.Location = New System.Drawing.Point(135, 38)
        Me.TxtHeslo2.Name = "TxtHeslo2"
        Me.TxtHeslo2.Size = New System.Drawing.Size(181, 19)
        Me.TxtHeslo2.TabIndex = 1
        Me.TxtHeslo2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance5
        Me.Label2.Location = New System.Drawing.Point(21, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 264
        Me.Label2.Tag = "<LS:1984#>"
        Me.Label2.Text = "Heslo pro potvrzení :"
        Me.Label2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance6
        Me.BtnOK.Location = New System.Drawing.Point(192, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:1985#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Hesla_Fill_Panel
        '
        Me.Hesla_Fill_Panel.Controls.Add(Me.TxtHeslo2)
        Me.Hesla_Fill_Panel.Controls.Add(Me.Label2)
        Me.Hesla_Fill_Panel.Controls.Add(Me.TxtHeslo)
        Me.Hesla_Fill_Panel.Controls.Add(Me.TxtPin)
        Me.Hesla_Fill_Panel.Controls.Add(Me.Label5)
        Me.Hesla_Fill_Panel.Controls.Add(Me.Label4)
        Me.Hesla_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Hesla_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Hesla_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.Hesla_Fill_Panel.Name = "Hesla_Fill_Panel"
        Me.Hesla_Fill_Panel.Size = New System.Drawing.Size(351, 97)
        Me.Hesla_Fill_Panel.TabIndex = 1
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Hesla"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.Description = "Nastavení hesel uživatele"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Secure2
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(351, 45)
        Me.IxlezaCaption1.StartDateRange = IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 0
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 142)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(351, 44)
        Me.Panel8.TabIndex = 2
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.[None]
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(351, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Hesla
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(351, 186)
        Me.Controls.Add(Me.Hesla_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Hesla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hesla uživatele"
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHeslo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Hesla_Fill_Panel.ResumeLayout(False)
        Me.Hesla_Fill_Panel.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
