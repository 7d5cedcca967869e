Partial Class AddUctoLikvidace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AddUctoLikvidace_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVytvoril As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPocitatvLikvidaci As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTiskVZakladniLikvidaci As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPocitatJakoPocatecniStav As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InfoLabel1 As InfoLabel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtCastka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UCT_MD As Core.AX_Predkontace
    Friend WithEvents UCT_DL As Core.AX_Predkontace
    Friend WithEvents LBlMena As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboTyp As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label25 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents DT_Operace As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label25 = New Infragistics.Win.Misc.UltraLabel
        Me.DT_Operace = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.CboTyp = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtCastka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LBlMena = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.AddUctoLikvidace_Fill_Panel = New System.Windows.Forms.Panel
        Me.lblVytvoril = New Infragistics.Win.Misc.UltraLabel
        Me.chkPocitatJakoPocatecniStav = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCT_DL = New Core.AX_Predkontace
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkPocitatvLikvidaci = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.chkTiskVZakladniLikvidaci = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCT_MD = New Core.AX_Predkontace
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.InfoLabel1 = New Core.InfoLabel
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        CType(Me.DT_Operace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCastka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddUctoLikvidace_Fill_Panel.SuspendLayout()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label25
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label25.Appearance = Appearance2
        Me.Label25.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(16, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label25.Size = New System.Drawing.Size(95, 21)
        Me.Label25.TabIndex = 297
        Me.Label25.Tag = "<LS:492#>"
        Me.Label25.Text = "Datum :"
        '
        'DT_Operace
        '
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.DT_Operace.Appearance = Appearance5
        Me.DT_Operace.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Operace.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DT_Operace.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.DT_Operace.DateButtons.Add(DateButton1)
        Me.DT_Operace.Location = New System.Drawing.Point(117, 22)
        Me.DT_Operace.Name = "DT_Operace"
        Me.DT_Operace.NonAutoSizeHeight = 23
        Me.DT_Operace.Size = New System.Drawing.Size(89, 21)
        Me.DT_Operace.TabIndex = 298
        Me.DT_Operace.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'CboTyp
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.CboTyp.Appearance = Appearance4
        Me.CboTyp.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTyp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CboTyp.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboTyp.Location = New System.Drawing.Point(117, 46)
        Me.CboTyp.Name = "CboTyp"
        Me.CboTyp.Size = New System.Drawing.Size(365, 19)
        Me.CboTyp.TabIndex = 296
        '
        'Label4
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.Label4.Appearance = Appearance6
        Me.Label4.Location = New System.Drawing.Point(16, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 19)
        Me.Label4.TabIndex = 295
        Me.Label4.Tag = "<LS:493#>"
        Me.Label4.Text = "Typ záznamu :"
        '
        'Label2
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Left"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Location = New System.Drawing.Point(360, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:497#>"
        Me.Label2.Text = "Účet DL :"
        '
        'TxtCastka
        '
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Appearance18.TextHAlignAsString = "Right"
        Me.TxtCastka.Appearance = Appearance18
        Me.TxtCastka.AutoSize = False
        Me.TxtCastka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtCastka.Location = New System.Drawing.Point(84, 154)
        Me.TxtCastka.Name = "TxtCastka"
        Me.TxtCastka.Size = New System.Drawing.Size(110, 20)
        Me.TxtCastka.TabIndex = 291
        '
        'LBlMena
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.LBlMena.Appearance = Appearance15
        Me.LBlMena.Location = New System.Drawing.Point(196, 154)
        Me.LBlMena.Name = "LBlMena"
        Me.LBlMena.Size = New System.Drawing.Size(38, 22)
        Me.LBlMena.TabIndex = 294
        Me.LBlMena.Text = "---"
        '
        'Label1
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.TextHAlignAsString = "Left"
        Me.Label1.Appearance = Appearance16
        Me.Label1.Location = New System.Drawing.Point(238, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:496#>"
        Me.Label1.Text = "Účet MD :"
        '
        'Label3
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance17
        Me.Label3.Location = New System.Drawing.Point(24, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:498#>"
        Me.Label3.Text = "Částka :"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(432, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 296
        Me.BtnCancel.Tag = "<LS:503#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(354, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 295
        Me.BtnOK.Tag = "<LS:502#>"
        Me.BtnOK.Text = "Uložit"
        '
        'AddUctoLikvidace_Fill_Panel
        '
        Me.AddUctoLikvidace_Fill_Panel.BackColor = System.Drawing.Color.Gainsboro
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.TxtCastka)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.lblVytvoril)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.LBlMena)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.chkPocitatJakoPocatecniStav)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.UCT_DL)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.Label1)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.chkPocitatvLikvidaci)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.Label2)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.Label3)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.chkTiskVZakladniLikvidaci)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.UCT_MD)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.cboStredisko)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.Label25)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.DT_Operace)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.CboTyp)
        Me.AddUctoLikvidace_Fill_Panel.Controls.Add(Me.Label4)
        Me.AddUctoLikvidace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddUctoLikvidace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddUctoLikvidace_Fill_Panel.Location = New System.Drawing.Point(0, 97)
        Me.AddUctoLikvidace_Fill_Panel.Name = "AddUctoLikvidace_Fill_Panel"
        Me.AddUctoLikvidace_Fill_Panel.Size = New System.Drawing.Size(512, 281)
        Me.AddUctoLikvidace_Fill_Panel.TabIndex = 0
        '
        'lblVytvoril
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblVytvoril.Appearance = Appearance3
        Me.lblVytvoril.Location = New System.Drawing.Point(117, 93)
        Me.lblVytvoril.Name = "lblVytvoril"
        Me.lblVytvoril.Size = New System.Drawing.Size(365, 19)
        Me.lblVytvoril.TabIndex = 302
        Me.lblVytvoril.Text = "<osoba>"
        '
        'chkPocitatJakoPocatecniStav
        '
        Me.chkPocitatJakoPocatecniStav.Location = New System.Drawing.Point(84, 200)
        Me.chkPocitatJakoPocatecniStav.Name = "chkPocitatJakoPocatecniStav"
        Me.chkPocitatJakoPocatecniStav.Size = New System.Drawing.Size(299, 20)
        Me.chkPocitatJakoPocatecniStav.TabIndex = 310
        Me.chkPocitatJakoPocatecniStav.Tag = "<LS:499#>"
        Me.chkPocitatJakoPocatecniStav.Text = "Počítat jako počáteční stav účtu (nepočítá se do obratu)"
        '
        'UCT_DL
        '
        Me.UCT_DL.isReadOnly = False
        Me.UCT_DL.Location = New System.Drawing.Point(360, 154)
        Me.UCT_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_DL.Name = "UCT_DL"
        Me.UCT_DL.Size = New System.Drawing.Size(122, 22)
        Me.UCT_DL.TabIndex = 293
        '
        'UltraLabel2
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 93)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(95, 19)
        Me.UltraLabel2.TabIndex = 301
        Me.UltraLabel2.Tag = "<LS:495#>"
        Me.UltraLabel2.Text = "Záznam vytvořil :"
        '
        'chkPocitatvLikvidaci
        '
        Me.chkPocitatvLikvidaci.Location = New System.Drawing.Point(84, 239)
        Me.chkPocitatvLikvidaci.Name = "chkPocitatvLikvidaci"
        Me.chkPocitatvLikvidaci.Size = New System.Drawing.Size(299, 20)
        Me.chkPocitatvLikvidaci.TabIndex = 309
        Me.chkPocitatvLikvidaci.Tag = "<LS:501#>"
        Me.chkPocitatvLikvidaci.Text = "Počítat položku do zůstatku v likvidaci"
        '
        'UltraLabel1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 68)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(95, 19)
        Me.UltraLabel1.TabIndex = 300
        Me.UltraLabel1.Tag = "<LS:494#>"
        Me.UltraLabel1.Text = "Středisko :"
        '
        'chkTiskVZakladniLikvidaci
        '
        Me.chkTiskVZakladniLikvidaci.Location = New System.Drawing.Point(84, 219)
        Me.chkTiskVZakladniLikvidaci.Name = "chkTiskVZakladniLikvidaci"
        Me.chkTiskVZakladniLikvidaci.Size = New System.Drawing.Size(398, 20)
        Me.chkTiskVZakladniLikvidaci.TabIndex = 308
        Me.chkTiskVZakladniLikvidaci.Tag = "<LS:500#>"
        Me.chkTiskVZakladniLikvidaci.Text = "Tisknout položku v základní likvidaci"
        '
        'UCT_MD
        '
        Me.UCT_MD.isReadOnly = False
        Me.UCT_MD.Location = New System.Drawing.Point(236, 154)
        Me.UCT_MD.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.UCT_MD.Name = "UCT_MD"
        Me.UCT_MD.Size = New System.Drawing.Size(122, 22)
        Me.UCT_MD.TabIndex = 292
        '
        'cboStredisko
        '
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.cboStredisko.Appearance = Appearance9
        Me.cboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboStredisko.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboStredisko.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboStredisko.Location = New System.Drawing.Point(117, 68)
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(365, 19)
        Me.cboStredisko.TabIndex = 299
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel6)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 378)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 44)
        Me.Panel1.TabIndex = 380
        '
        'UltraLabel6
        '
        Appearance10.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance10.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance10
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(512, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(512, 22)
        Me.InfoLabel1.TabIndex = 381
        Me.InfoLabel1.UnlockButton = False
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Účetní záznam"
        Me.AxCaption1.Description = "Účetní záznam"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Book_Dictionary_Write
        Me.AxCaption1.Location = New System.Drawing.Point(0, 22)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(512, 75)
        Me.AxCaption1.TabIndex = 382
        '
        'AddUctoLikvidace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(512, 422)
        Me.Controls.Add(Me.AddUctoLikvidace_Fill_Panel)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.InfoLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddUctoLikvidace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Položka účetního deníku"
        CType(Me.DT_Operace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCastka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddUctoLikvidace_Fill_Panel.ResumeLayout(False)
        Me.AddUctoLikvidace_Fill_Panel.PerformLayout()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
