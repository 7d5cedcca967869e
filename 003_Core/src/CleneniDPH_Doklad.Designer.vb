<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CleneniDPH_Doklad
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblRozcleneno = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboCleneniDPHZakladni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPredkontovat = New Infragistics.Win.Misc.UltraButton()
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel = New System.Windows.Forms.Panel()
        Me.btnNastaveni = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboCleneniDPHSnizena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.CboCleneniDPHZakladni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.SuspendLayout()
        CType(Me.CboCleneniDPHSnizena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblRozcleneno
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.LblRozcleneno.Appearance = Appearance1
        Me.LblRozcleneno.Location = New System.Drawing.Point(116, 58)
        Me.LblRozcleneno.Name = "LblRozcleneno"
        Me.LblRozcleneno.Size = New System.Drawing.Size(396, 18)
        Me.LblRozcleneno.TabIndex = 4
        Me.LblRozcleneno.Text = "---"
        '
        'Label5
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance2
        Me.Label5.Location = New System.Drawing.Point(12, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = "<LS:372#>"
        Me.Label5.Text = "Provedl :"
        '
        'CboCleneniDPHZakladni
        '
        Me.CboCleneniDPHZakladni.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboCleneniDPHZakladni.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboCleneniDPHZakladni.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboCleneniDPHZakladni.Location = New System.Drawing.Point(116, 8)
        Me.CboCleneniDPHZakladni.MaxDropDownItems = 20
        Me.CboCleneniDPHZakladni.Name = "CboCleneniDPHZakladni"
        Me.CboCleneniDPHZakladni.Size = New System.Drawing.Size(396, 19)
        Me.CboCleneniDPHZakladni.TabIndex = 297
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(438, 143)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 12
        Me.BtnStorno.Tag = "<LS:376#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Save
        Me.BtnOK.Appearance = Appearance3
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(352, 143)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 10
        Me.BtnOK.Tag = "<LS:375#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnPredkontovat
        '
        Me.BtnPredkontovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPredkontovat.Location = New System.Drawing.Point(14, 143)
        Me.BtnPredkontovat.Name = "BtnPredkontovat"
        Me.BtnPredkontovat.Size = New System.Drawing.Size(92, 28)
        Me.BtnPredkontovat.TabIndex = 306
        Me.BtnPredkontovat.Tag = "<LS:373#>"
        Me.BtnPredkontovat.Text = "Navrhnout"
        '
        'CleneniDPH_PolozkaDokladu_Fill_Panel
        '
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.btnNastaveni)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.CboCleneniDPHSnizena)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.LblRozcleneno)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.CboCleneniDPHZakladni)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Label5)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnPredkontovat)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Name = "CleneniDPH_PolozkaDokladu_Fill_Panel"
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.Size = New System.Drawing.Size(526, 177)
        Me.InboxControlStyler1.SetStyleSettings(Me.CleneniDPH_PolozkaDokladu_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.TabIndex = 0
        '
        'btnNastaveni
        '
        Me.btnNastaveni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Admin_tools
        Me.btnNastaveni.Appearance = Appearance4
        Me.btnNastaveni.Location = New System.Drawing.Point(112, 143)
        Me.btnNastaveni.Name = "btnNastaveni"
        Me.btnNastaveni.Size = New System.Drawing.Size(90, 28)
        Me.btnNastaveni.TabIndex = 310
        Me.btnNastaveni.Tag = "<LS:374#>"
        Me.btnNastaveni.Text = "Nastavení"
        '
        'UltraLabel2
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance5
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 33)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(98, 18)
        Me.UltraLabel2.TabIndex = 309
        Me.UltraLabel2.Tag = "<LS:371#>"
        Me.UltraLabel2.Text = "Snížená sazba :"
        '
        'CboCleneniDPHSnizena
        '
        Me.CboCleneniDPHSnizena.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboCleneniDPHSnizena.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboCleneniDPHSnizena.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboCleneniDPHSnizena.Location = New System.Drawing.Point(116, 33)
        Me.CboCleneniDPHSnizena.MaxDropDownItems = 20
        Me.CboCleneniDPHSnizena.Name = "CboCleneniDPHSnizena"
        Me.CboCleneniDPHSnizena.Size = New System.Drawing.Size(396, 19)
        Me.CboCleneniDPHSnizena.TabIndex = 308
        '
        'UltraLabel1
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(98, 18)
        Me.UltraLabel1.TabIndex = 307
        Me.UltraLabel1.Tag = "<LS:370#>"
        Me.UltraLabel1.Text = "Základní sazba :"
        '
        'CleneniDPH_Doklad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(526, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.CleneniDPH_PolozkaDokladu_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CleneniDPH_Doklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Členění DPH dokladu"
        CType(Me.CboCleneniDPHZakladni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.ResumeLayout(False)
        Me.CleneniDPH_PolozkaDokladu_Fill_Panel.PerformLayout()
        CType(Me.CboCleneniDPHSnizena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPredkontovat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblRozcleneno As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CleneniDPH_PolozkaDokladu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboCleneniDPHSnizena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnNastaveni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboCleneniDPHZakladni As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
