Namespace Uzivatele
Partial Class Add_Ucet
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Lbl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChkIndivRights As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Cbo_Skupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnPrava As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCisSkupiny As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnHesla As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Add_Ucet_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents btnChipKarty As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnModulAccess As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

    ' Required by the Infragistics Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Infragistics Windows Form Designer
    ' It can be modified using the Infragistics Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Lbl = New Infragistics.Win.Misc.UltraLabel
        Me.TxtLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChkIndivRights = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Cbo_Skupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnCisSkupiny = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnPrava = New Infragistics.Win.Misc.UltraButton
        Me.BtnHesla = New Infragistics.Win.Misc.UltraButton
        Me.Add_Ucet_Fill_Panel = New System.Windows.Forms.Panel
        Me.btnModulAccess = New Infragistics.Win.Misc.UltraButton
        Me.btnChipKarty = New Infragistics.Win.Misc.UltraButton
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.TxtLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkIndivRights, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cbo_Skupina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Ucet_Fill_Panel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Lbl.Appearance = Appearance4
        Me.Lbl.Location = New System.Drawing.Point(34, 21)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(112, 18)
        Me.Lbl.TabIndex = 258
        Me.Lbl.Tag = "<LS:2028#>"
        Me.Lbl.Text = "Uživatelské jméno :"
        Me.Lbl.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'TxtLogin
        '
        Me.TxtLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtLogin.Location = New System.Drawing.Point(148, 19)
        Me.TxtLogin.Name = "TxtLogin"
        Me.TxtLogin.Size = New System.Drawing.Size(262, 19)
        Me.TxtLogin.TabIndex = 0
        Me.TxtLogin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChkIndivRights
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.ChkIndivRights.Appearance = Appearance2
        Me.ChkIndivRights.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkIndivRights.Location = New System.Drawing.Point(12, 74)
        Me.ChkIndivRights.Name = "ChkIndivRights"
        Me.ChkIndivRights.Size = New System.Drawing.Size(132, 20)
        Me.ChkIndivRights.TabIndex = 2
        Me.ChkIndivRights.Tag = "<LS:2029#>"
        Me.ChkIndivRights.Text = "Rozšířená oprávnění"
        Me.ChkIndivRights.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'Cbo_Skupina
        '
        Me.Cbo_Skupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Cbo_Skupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.Cbo_Skupina.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_Skupina.Location = New System.Drawing.Point(148, 40)
        Me.Cbo_Skupina.Name = "Cbo_Skupina"
        Me.Cbo_Skupina.Size = New System.Drawing.Size(238, 19)
        Me.Cbo_Skupina.TabIndex = 1
        Me.Cbo_Skupina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance1
        Me.Label1.Location = New System.Drawing.Point(34, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 18)
        Me.Label1.TabIndex = 232
        Me.Label1.Tag = "<LS:2027#>"
        Me.Label1.Text = "Skupina uživatelů :"
        Me.Label1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(347, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:2034#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnCisSkupiny
        '
        Appearance3.Image = Global.Core.My.Resources.Resources.Ciselnik_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnCisSkupiny.Appearance = Appearance3
        Me.BtnCisSkupiny.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnCisSkupiny.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnCisSkupiny.ForeColor = System.Drawing.Color.Black
        Me.BtnCisSkupiny.Location = New System.Drawing.Point(388, 40)
        Me.BtnCisSkupiny.Name = "BtnCisSkupiny"
        Me.BtnCisSkupiny.ShowFocusRect = False
        Me.BtnCisSkupiny.ShowOutline = False
        Me.BtnCisSkupiny.Size = New System.Drawing.Size(22, 19)
        Me.BtnCisSkupiny.TabIndex = 7
        Me.BtnCisSkupiny.TabStop = False
        Me.BtnCisSkupiny.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(269, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:2033#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnPrava
        '
        Me.BtnPrava.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnPrava.ForeColor = System.Drawing.Color.Black
        Me.BtnPrava.Location = New System.Drawing.Point(148, 69)
        Me.BtnPrava.Name = "BtnPrava"
        Me.BtnPrava.ShowFocusRect = False
        Me.BtnPrava.ShowOutline = False
        Me.BtnPrava.Size = New System.Drawing.Size(262, 28)
        Me.BtnPrava.TabIndex = 3
        Me.BtnPrava.TabStop = False
        Me.BtnPrava.Tag = "<LS:2030#>"
        Me.BtnPrava.Text = "Nastavit rozšířená oprávnění"
        '
        'BtnHesla
        '
        Me.BtnHesla.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnHesla.ForeColor = System.Drawing.Color.Black
        Me.BtnHesla.Location = New System.Drawing.Point(148, 99)
        Me.BtnHesla.Name = "BtnHesla"
        Me.BtnHesla.ShowFocusRect = False
        Me.BtnHesla.ShowOutline = False
        Me.BtnHesla.Size = New System.Drawing.Size(262, 28)
        Me.BtnHesla.TabIndex = 4
        Me.BtnHesla.TabStop = False
        Me.BtnHesla.Tag = "<LS:2031#>"
        Me.BtnHesla.Text = "Nastavení hesel k tomuto účtu"
        '
        'Add_Ucet_Fill_Panel
        '
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.btnModulAccess)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.btnChipKarty)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.BtnHesla)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.BtnCisSkupiny)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.TxtLogin)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.Cbo_Skupina)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.Lbl)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.BtnPrava)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Ucet_Fill_Panel.Controls.Add(Me.ChkIndivRights)
        Me.Add_Ucet_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Ucet_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Ucet_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.Add_Ucet_Fill_Panel.Name = "Add_Ucet_Fill_Panel"
        Me.Add_Ucet_Fill_Panel.Size = New System.Drawing.Size(427, 210)
        Me.Add_Ucet_Fill_Panel.TabIndex = 0
        '
        'btnModulAccess
        '
        Me.btnModulAccess.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.btnModulAccess.ForeColor = System.Drawing.Color.Black
        Me.btnModulAccess.Location = New System.Drawing.Point(148, 130)
        Me.btnModulAccess.Name = "btnModulAccess"
        Me.btnModulAccess.ShowFocusRect = False
        Me.btnModulAccess.ShowOutline = False
        Me.btnModulAccess.Size = New System.Drawing.Size(262, 28)
        Me.btnModulAccess.TabIndex = 5
        Me.btnModulAccess.TabStop = False
        Me.btnModulAccess.Tag = ""
        Me.btnModulAccess.Text = "Nastavení přístupu k modulům IS"
        '
        'btnChipKarty
        '
        Me.btnChipKarty.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.btnChipKarty.ForeColor = System.Drawing.Color.Black
        Me.btnChipKarty.Location = New System.Drawing.Point(148, 161)
        Me.btnChipKarty.Name = "btnChipKarty"
        Me.btnChipKarty.ShowFocusRect = False
        Me.btnChipKarty.ShowOutline = False
        Me.btnChipKarty.Size = New System.Drawing.Size(262, 28)
        Me.btnChipKarty.TabIndex = 6
        Me.btnChipKarty.TabStop = False
        Me.btnChipKarty.Tag = "<LS:2032#>"
        Me.btnChipKarty.Text = "Nastavení přístupových karet"
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Přihlašovací účet uživatele"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.Description = ""
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = Global.Core.My.Resources.Resources.Casual_Blue_Male_Secure
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(427, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 1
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
        Me.Panel8.Location = New System.Drawing.Point(0, 255)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(427, 44)
        Me.Panel8.TabIndex = 0
        '
        'UltraLabel6
        '
        Appearance7.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance7.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel6.Appearance = Appearance7
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.[Single]
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(427, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Ucet
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(427, 299)
        Me.Controls.Add(Me.Add_Ucet_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Ucet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uživatelský účet"
        CType(Me.TxtLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkIndivRights, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cbo_Skupina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Ucet_Fill_Panel.ResumeLayout(False)
        Me.Add_Ucet_Fill_Panel.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
