<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddUctoDPH
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.AX_Doklad1 = New Core.AX_Doklad
        Me.Label25 = New Infragistics.Win.Misc.UltraLabel
        Me.DT_Operace = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.CboSazba = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.nmZaklad = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LBlMena = New Infragistics.Win.Misc.UltraLabel
        Me.cboCleneni = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.nmDan = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.Add_PolozkaDPH_Fill_Panel = New System.Windows.Forms.Panel
        Me.cboRadek = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.InfoLabel1 = New Core.InfoLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.DT_Operace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSazba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZaklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCleneni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_PolozkaDPH_Fill_Panel.SuspendLayout()
        CType(Me.cboRadek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AX_Doklad1
        '
        Me.AX_Doklad1.BackColor_Label = System.Drawing.Color.White
        Me.AX_Doklad1.ForeColor_Label = System.Drawing.SystemColors.ControlText
        Me.AX_Doklad1.Format = Core.AX_Doklad.AXFormat.Typ_DruhZ_Cislo
        Me.AX_Doklad1.IDDoklad = -1
        Me.AX_Doklad1.IDKontakt = -1
        Me.AX_Doklad1.IsReadOnly = False
        Me.AX_Doklad1.Location = New System.Drawing.Point(232, 138)
        Me.AX_Doklad1.Name = "AX_Doklad1"
        Me.AX_Doklad1.Size = New System.Drawing.Size(455, 22)
        Me.AX_Doklad1.TabIndex = 299
        Me.AX_Doklad1.VeiwPrijateDoklady = True
        Me.AX_Doklad1.View_ClearButton = True
        Me.AX_Doklad1.View_EditButton = True
        Me.AX_Doklad1.View_GetButton = True
        Me.AX_Doklad1.ViewFactoring = True
        Me.AX_Doklad1.ViewInterniDoklady = True
        Me.AX_Doklad1.ViewStavUhrady = Core.Doklady.Enums.StavUhrady._NA
        Me.AX_Doklad1.ViewVydaneDoklady = True
        Me.AX_Doklad1.ViewZapocty = True
        '
        'Label25
        '
        Appearance30.TextHAlignAsString = "Right"
        Me.Label25.Appearance = Appearance30
        Me.Label25.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(10, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(221, 18)
        Me.Label25.TabIndex = 359
        Me.Label25.Tag = "<LS:475#>"
        Me.Label25.Text = "Datum účetní operace :"
        '
        'DT_Operace
        '
        Me.DT_Operace.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Operace.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DT_Operace.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.DT_Operace.DateButtons.Add(DateButton1)
        Me.DT_Operace.Location = New System.Drawing.Point(232, 16)
        Me.DT_Operace.Name = "DT_Operace"
        Me.DT_Operace.NonAutoSizeHeight = 23
        Me.DT_Operace.Size = New System.Drawing.Size(90, 21)
        Me.DT_Operace.TabIndex = 360
        Me.DT_Operace.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DT_Operace.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(624, 10)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 357
        Me.BtnCancel.Tag = "<LS:483#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'CboSazba
        '
        Me.CboSazba.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboSazba.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.CboSazba.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboSazba.Location = New System.Drawing.Point(232, 38)
        Me.CboSazba.Name = "CboSazba"
        Me.CboSazba.Size = New System.Drawing.Size(219, 19)
        Me.CboSazba.TabIndex = 358
        Me.CboSazba.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(546, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 355
        Me.BtnOK.Tag = "<LS:482#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label4
        '
        Appearance28.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance28
        Me.Label4.Location = New System.Drawing.Point(11, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(219, 20)
        Me.Label4.TabIndex = 356
        Me.Label4.Tag = "<LS:476#>"
        Me.Label4.Text = "Sazba DPH :"
        '
        'Label3
        '
        Appearance29.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance29
        Me.Label3.Location = New System.Drawing.Point(85, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 20)
        Me.Label3.TabIndex = 352
        Me.Label3.Tag = "<LS:479#>"
        Me.Label3.Text = "Základ DPH :"
        '
        'nmZaklad
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.nmZaklad.Appearance = Appearance9
        Me.nmZaklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmZaklad.Location = New System.Drawing.Point(232, 98)
        Me.nmZaklad.Name = "nmZaklad"
        Me.nmZaklad.Size = New System.Drawing.Size(90, 19)
        Me.nmZaklad.TabIndex = 353
        Me.nmZaklad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LBlMena
        '
        Appearance1.TextHAlignAsString = "Center"
        Me.LBlMena.Appearance = Appearance1
        Me.LBlMena.Location = New System.Drawing.Point(325, 98)
        Me.LBlMena.Name = "LBlMena"
        Me.LBlMena.Size = New System.Drawing.Size(38, 20)
        Me.LBlMena.TabIndex = 354
        Me.LBlMena.Text = "---"
        '
        'cboCleneni
        '
        Me.cboCleneni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboCleneni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.cboCleneni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCleneni.Location = New System.Drawing.Point(232, 58)
        Me.cboCleneni.Name = "cboCleneni"
        Me.cboCleneni.Size = New System.Drawing.Size(455, 19)
        Me.cboCleneni.TabIndex = 368
        Me.cboCleneni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.Location = New System.Drawing.Point(11, 57)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(219, 20)
        Me.UltraLabel1.TabIndex = 367
        Me.UltraLabel1.Tag = "<LS:477#>"
        Me.UltraLabel1.Text = "Členění DPH :"
        '
        'UltraLabel2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.Location = New System.Drawing.Point(85, 118)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(145, 20)
        Me.UltraLabel2.TabIndex = 369
        Me.UltraLabel2.Tag = "<LS:480#>"
        Me.UltraLabel2.Text = "DPH :"
        '
        'nmDan
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.nmDan.Appearance = Appearance10
        Me.nmDan.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDan.Location = New System.Drawing.Point(232, 118)
        Me.nmDan.Name = "nmDan"
        Me.nmDan.Size = New System.Drawing.Size(90, 19)
        Me.nmDan.TabIndex = 370
        Me.nmDan.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance4.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance4
        Me.UltraLabel3.Location = New System.Drawing.Point(325, 118)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(38, 20)
        Me.UltraLabel3.TabIndex = 371
        Me.UltraLabel3.Text = "---"
        '
        'UltraLabel4
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance7
        Me.UltraLabel4.Location = New System.Drawing.Point(85, 140)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(145, 20)
        Me.UltraLabel4.TabIndex = 372
        Me.UltraLabel4.Tag = "<LS:481#>"
        Me.UltraLabel4.Text = "Vazba na doklad :"
        '
        'Add_PolozkaDPH_Fill_Panel
        '
        Me.Add_PolozkaDPH_Fill_Panel.BackColor = System.Drawing.Color.Gainsboro
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.cboRadek)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.AX_Doklad1)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.nmDan)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.cboCleneni)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.Label25)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.DT_Operace)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.CboSazba)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.nmZaklad)
        Me.Add_PolozkaDPH_Fill_Panel.Controls.Add(Me.LBlMena)
        Me.Add_PolozkaDPH_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_PolozkaDPH_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_PolozkaDPH_Fill_Panel.Location = New System.Drawing.Point(0, 97)
        Me.Add_PolozkaDPH_Fill_Panel.Name = "Add_PolozkaDPH_Fill_Panel"
        Me.Add_PolozkaDPH_Fill_Panel.Size = New System.Drawing.Size(706, 179)
        Me.Add_PolozkaDPH_Fill_Panel.TabIndex = 0
        '
        'cboRadek
        '
        Me.cboRadek.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboRadek.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.cboRadek.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboRadek.Location = New System.Drawing.Point(232, 78)
        Me.cboRadek.Name = "cboRadek"
        Me.cboRadek.Size = New System.Drawing.Size(90, 19)
        Me.cboRadek.TabIndex = 375
        Me.cboRadek.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance8
        Me.UltraLabel5.Location = New System.Drawing.Point(11, 77)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(219, 20)
        Me.UltraLabel5.TabIndex = 374
        Me.UltraLabel5.Tag = "<LS:478#>"
        Me.UltraLabel5.Text = "Řádek přiznání :"
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Záznam DPH"
        Me.AxCaption1.Description = "Záznam DPH"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Book_Dictionary_Write
        Me.AxCaption1.Location = New System.Drawing.Point(0, 22)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(706, 75)
        Me.AxCaption1.TabIndex = 377
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(706, 22)
        Me.InfoLabel1.TabIndex = 378
        Me.InfoLabel1.UnlockButton = False
        Me.InfoLabel1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel6)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 276)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(706, 44)
        Me.Panel1.TabIndex = 379
        '
        'UltraLabel6
        '
        Appearance5.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance5
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(706, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AddUctoDPH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(706, 320)
        Me.Controls.Add(Me.Add_PolozkaDPH_Fill_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.InfoLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddUctoDPH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Záznam DPH"
        CType(Me.DT_Operace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSazba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZaklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCleneni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_PolozkaDPH_Fill_Panel.ResumeLayout(False)
        Me.Add_PolozkaDPH_Fill_Panel.PerformLayout()
        CType(Me.cboRadek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AX_Doklad1 As Core.AX_Doklad
    Public WithEvents Label25 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents DT_Operace As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboSazba As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmZaklad As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LBlMena As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboCleneni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDan As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Add_PolozkaDPH_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cboRadek As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents InfoLabel1 As Core.InfoLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
End Class
