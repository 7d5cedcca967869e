Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_CiselnaRada
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.CboDruhDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.CBoStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.TxtPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtSufix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.DT_Od = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.DT_Do = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.nm_PocetMist = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblNahled = New Infragistics.Win.Misc.UltraLabel()
        Me.Add_CiselnaRada_Fill_Panel = New System.Windows.Forms.Panel()
        Me.nmDalsiCislo = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDruhDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSufix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_PocetMist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Add_CiselnaRada_Fill_Panel.SuspendLayout()
        CType(Me.nmDalsiCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazev.Location = New System.Drawing.Point(136, 52)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(310, 19)
        Me.TxtNazev.TabIndex = 277
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(375, 201)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 275
        Me.BtnStorno.Tag = "<LS:1083#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.Save
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(297, 201)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 274
        Me.BtnOK.Tag = "<LS:1082#>"
        Me.BtnOK.Text = "Uložit"
        '
        'CboDruhDokladu
        '
        Me.CboDruhDokladu.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDruhDokladu.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboDruhDokladu.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboDruhDokladu.Location = New System.Drawing.Point(136, 30)
        Me.CboDruhDokladu.Name = "CboDruhDokladu"
        Me.CboDruhDokladu.Size = New System.Drawing.Size(312, 19)
        Me.CboDruhDokladu.TabIndex = 278
        Me.CboDruhDokladu.TabStop = False
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 279
        Me.Label1.Tag = "<LS:1073#>"
        Me.Label1.Text = "Druh dokladu :"
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 280
        Me.Label2.Tag = "<LS:1074#>"
        Me.Label2.Text = "Název číselné řady :"
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.Location = New System.Drawing.Point(8, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.TabIndex = 281
        Me.Label3.Tag = "<LS:1075#>"
        Me.Label3.Text = "Platnost od :"
        '
        'Label4
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance5
        Me.Label4.Location = New System.Drawing.Point(234, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 16)
        Me.Label4.TabIndex = 282
        Me.Label4.Tag = "<LS:1076#>"
        Me.Label4.Text = "Platnost do :"
        '
        'Label5
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance6
        Me.Label5.Location = New System.Drawing.Point(8, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 16)
        Me.Label5.TabIndex = 283
        Me.Label5.Tag = "<LS:1077#>"
        Me.Label5.Text = "Prefix :"
        '
        'Label6
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance7
        Me.Label6.Location = New System.Drawing.Point(6, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 284
        Me.Label6.Tag = "<LS:1080#>"
        Me.Label6.Text = "Počet míst :"
        '
        'Label7
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance8
        Me.Label7.Location = New System.Drawing.Point(6, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 16)
        Me.Label7.TabIndex = 285
        Me.Label7.Tag = "<LS:1079#>"
        Me.Label7.Text = "Sufix :"
        '
        'Label8
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance9
        Me.Label8.Location = New System.Drawing.Point(70, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 286
        Me.Label8.Tag = "<LS:1072#>"
        Me.Label8.Text = "Středisko :"
        '
        'CBoStredisko
        '
        Me.CBoStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CBoStredisko.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CBoStredisko.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CBoStredisko.Location = New System.Drawing.Point(136, 8)
        Me.CBoStredisko.Name = "CBoStredisko"
        Me.CBoStredisko.Size = New System.Drawing.Size(312, 19)
        Me.CBoStredisko.TabIndex = 287
        Me.CBoStredisko.TabStop = False
        '
        'TxtPrefix
        '
        Me.TxtPrefix.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtPrefix.Location = New System.Drawing.Point(136, 104)
        Me.TxtPrefix.Name = "TxtPrefix"
        Me.TxtPrefix.Size = New System.Drawing.Size(86, 19)
        Me.TxtPrefix.TabIndex = 288
        '
        'TxtSufix
        '
        Me.TxtSufix.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtSufix.Location = New System.Drawing.Point(136, 126)
        Me.TxtSufix.Name = "TxtSufix"
        Me.TxtSufix.Size = New System.Drawing.Size(86, 19)
        Me.TxtSufix.TabIndex = 289
        '
        'DT_Od
        '
        Me.DT_Od.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Od.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.DT_Od.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_Od.DateButtons.Add(DateButton1)
        Me.DT_Od.Location = New System.Drawing.Point(136, 74)
        Me.DT_Od.Name = "DT_Od"
        Me.DT_Od.NonAutoSizeHeight = 23
        Me.DT_Od.Size = New System.Drawing.Size(86, 21)
        Me.DT_Od.TabIndex = 290
        Me.DT_Od.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'DT_Do
        '
        Me.DT_Do.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Do.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.DT_Do.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_Do.DateButtons.Add(DateButton2)
        Me.DT_Do.Location = New System.Drawing.Point(362, 74)
        Me.DT_Do.Name = "DT_Do"
        Me.DT_Do.NonAutoSizeHeight = 23
        Me.DT_Do.Size = New System.Drawing.Size(86, 21)
        Me.DT_Do.TabIndex = 291
        Me.DT_Do.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'nm_PocetMist
        '
        Me.nm_PocetMist.AutoSize = False
        Me.nm_PocetMist.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_PocetMist.FormatString = "0"
        Me.nm_PocetMist.Location = New System.Drawing.Point(136, 148)
        Me.nm_PocetMist.MaskInput = "nnn"
        Me.nm_PocetMist.MaxValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nm_PocetMist.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nm_PocetMist.Name = "nm_PocetMist"
        Me.nm_PocetMist.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_PocetMist.Size = New System.Drawing.Size(86, 18)
        Me.nm_PocetMist.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nm_PocetMist.TabIndex = 292
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblNahled)
        Me.GroupBox1.Location = New System.Drawing.Point(228, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 89)
        Me.GroupBox1.TabIndex = 293
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "<LS:1078#>"
        Me.GroupBox1.Text = "Náhled"
        '
        'LblNahled
        '
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.LblNahled.Appearance = Appearance10
        Me.LblNahled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNahled.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNahled.Location = New System.Drawing.Point(3, 16)
        Me.LblNahled.Name = "LblNahled"
        Me.LblNahled.Size = New System.Drawing.Size(214, 70)
        Me.LblNahled.TabIndex = 0
        Me.LblNahled.Text = "000"
        '
        'Add_CiselnaRada_Fill_Panel
        '
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.nmDalsiCislo)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.nm_PocetMist)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.DT_Do)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.DT_Od)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.TxtSufix)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.TxtPrefix)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.CBoStredisko)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label8)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label7)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label6)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label5)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.CboDruhDokladu)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.TxtNazev)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Add_CiselnaRada_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_CiselnaRada_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_CiselnaRada_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_CiselnaRada_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_CiselnaRada_Fill_Panel.Name = "Add_CiselnaRada_Fill_Panel"
        Me.Add_CiselnaRada_Fill_Panel.Size = New System.Drawing.Size(459, 238)
        Me.Add_CiselnaRada_Fill_Panel.TabIndex = 0
        '
        'nmDalsiCislo
        '
        Me.nmDalsiCislo.AutoSize = False
        Me.nmDalsiCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nmDalsiCislo.FormatString = "0"
        Me.nmDalsiCislo.Location = New System.Drawing.Point(136, 169)
        Me.nmDalsiCislo.MaskInput = "nnnnn"
        Me.nmDalsiCislo.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.nmDalsiCislo.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmDalsiCislo.Name = "nmDalsiCislo"
        Me.nmDalsiCislo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDalsiCislo.Size = New System.Drawing.Size(86, 18)
        Me.nmDalsiCislo.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nmDalsiCislo.TabIndex = 295
        '
        'UltraLabel1
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 171)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(128, 16)
        Me.UltraLabel1.TabIndex = 294
        Me.UltraLabel1.Tag = "<LS:1081#>"
        Me.UltraLabel1.Text = "Další číslo :"
        '
        'Add_CiselnaRada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(459, 238)
        Me.Controls.Add(Me.Add_CiselnaRada_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_CiselnaRada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Číselná řada"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDruhDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSufix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Do, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_PocetMist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Add_CiselnaRada_Fill_Panel.ResumeLayout(False)
        Me.Add_CiselnaRada_Fill_Panel.PerformLayout()
        CType(Me.nmDalsiCislo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtSufix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DT_Od As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents DT_Do As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents CboDruhDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CBoStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_PocetMist As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Add_CiselnaRada_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents nmDalsiCislo As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblNahled As Infragistics.Win.Misc.UltraLabel
End Class
End Namespace
