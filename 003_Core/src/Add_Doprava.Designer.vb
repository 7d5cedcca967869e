Partial Class Add_Doprava
    Inherits System.Windows.Forms.Form

    Friend WithEvents Add_Doprava_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkHideOnEshop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents SctlSetDopravyVyjimky1 As Core.sctlSetDopravyVyjimky
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkZakazat As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Nastaveni_Dopravy_Polozky1 As Core.Nastaveni_Dopravy_Polozky
    Friend WithEvents ChkPrevodem As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHotove As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.Nastaveni_Dopravy_Polozky1 = New Core.Nastaveni_Dopravy_Polozky
        Me.ChkPrevodem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHotove = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.chkZakazat = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.SctlSetDopravyVyjimky1 = New Core.sctlSetDopravyVyjimky
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkHideOnEshop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Add_Doprava_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        CType(Me.ChkPrevodem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHotove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZakazat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHideOnEshop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Doprava_Fill_Panel.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.UltraTabPageControl13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Nastaveni_Dopravy_Polozky1
        '
        Me.Nastaveni_Dopravy_Polozky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Dopravy_Polozky1.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Dopravy_Polozky1.Name = "Nastaveni_Dopravy_Polozky1"
        Me.Nastaveni_Dopravy_Polozky1.Size = New System.Drawing.Size(618, 260)
        Me.Nastaveni_Dopravy_Polozky1.TabIndex = 280
        '
        'ChkPrevodem
        '
        Me.ChkPrevodem.BackColor = System.Drawing.Color.Transparent
        Me.ChkPrevodem.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkPrevodem.Location = New System.Drawing.Point(189, 84)
        Me.ChkPrevodem.Name = "ChkPrevodem"
        Me.ChkPrevodem.Size = New System.Drawing.Size(286, 18)
        Me.ChkPrevodem.TabIndex = 283
        Me.ChkPrevodem.Tag = "<LS:1434#>"
        Me.ChkPrevodem.Text = "Použitelné, pokud má zákazník  ""PŘEVODEM"""
        '
        'chkHotove
        '
        Me.chkHotove.BackColor = System.Drawing.Color.Transparent
        Me.chkHotove.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHotove.Location = New System.Drawing.Point(189, 60)
        Me.chkHotove.Name = "chkHotove"
        Me.chkHotove.Size = New System.Drawing.Size(286, 18)
        Me.chkHotove.TabIndex = 282
        Me.chkHotove.Tag = "<LS:1433#>"
        Me.chkHotove.Text = "Použitelné, pokud má zákazník  ""HOTOVĚ"""
        '
        'Label7
        '
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(51, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:1431#>"
        Me.Label7.Text = "Název dopravní služby :"
        '
        'chkZakazat
        '
        Me.chkZakazat.BackColor = System.Drawing.Color.Transparent
        Me.chkZakazat.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkZakazat.Location = New System.Drawing.Point(189, 34)
        Me.chkZakazat.Name = "chkZakazat"
        Me.chkZakazat.Size = New System.Drawing.Size(286, 20)
        Me.chkZakazat.TabIndex = 279
        Me.chkZakazat.Tag = "<LS:1432#>"
        Me.chkZakazat.Text = "Zakázat používání této dopravní služby"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazev.Location = New System.Drawing.Point(189, 12)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(413, 19)
        Me.TxtNazev.TabIndex = 275
        '
        'SctlSetDopravyVyjimky1
        '
        Me.SctlSetDopravyVyjimky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlSetDopravyVyjimky1.Location = New System.Drawing.Point(0, 24)
        Me.SctlSetDopravyVyjimky1.Name = "SctlSetDopravyVyjimky1"
        Me.SctlSetDopravyVyjimky1.Size = New System.Drawing.Size(618, 236)
        Me.SctlSetDopravyVyjimky1.TabIndex = 0
        '
        'UltraLabel2
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.Image = My.Resources.Resources.Info_161
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Padding = New System.Drawing.Size(4, 4)
        Me.UltraLabel2.Size = New System.Drawing.Size(618, 24)
        Me.UltraLabel2.TabIndex = 286
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Výjímky ( tato dopravní skupina se vybraným partnerům zobrazí ) :"
        '
        'chkHideOnEshop
        '
        Me.chkHideOnEshop.BackColor = System.Drawing.Color.Transparent
        Me.chkHideOnEshop.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHideOnEshop.Location = New System.Drawing.Point(189, 108)
        Me.chkHideOnEshop.Name = "chkHideOnEshop"
        Me.chkHideOnEshop.Size = New System.Drawing.Size(286, 20)
        Me.chkHideOnEshop.TabIndex = 280
        Me.chkHideOnEshop.Tag = ""
        Me.chkHideOnEshop.Text = "Nezobrazovat tuto dopravní skupinu na eshopu"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(547, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:1436#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(471, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:1435#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Add_Doprava_Fill_Panel
        '
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.ChkPrevodem)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.chkHideOnEshop)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.chkHotove)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.Label7)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.TxtNazev)
        Me.Add_Doprava_Fill_Panel.Controls.Add(Me.chkZakazat)
        Me.Add_Doprava_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Doprava_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Doprava_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_Doprava_Fill_Panel.Name = "Add_Doprava_Fill_Panel"
        Me.Add_Doprava_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.Add_Doprava_Fill_Panel.Size = New System.Drawing.Size(630, 446)
        Me.Add_Doprava_Fill_Panel.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel15)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 446)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(630, 44)
        Me.Panel6.TabIndex = 431
        '
        'UltraLabel15
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel15.Appearance = Appearance11
        Me.UltraLabel15.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel15.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(630, 1)
        Me.UltraLabel15.TabIndex = 8
        Me.UltraLabel15.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel15.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel15.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBottomTop
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance2
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance8
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl10)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl13)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 146)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.tbPhones_Customer.Size = New System.Drawing.Size(620, 295)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance14
        Me.tbPhones_Customer.TabIndex = 343
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab1.TabPage = Me.UltraTabPageControl10
        UltraTab1.Text = "Seznam doprav ve skupině"
        UltraTab2.TabPage = Me.UltraTabPageControl13
        UltraTab2.Text = "Vyjímky pro eshop"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(618, 260)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Nastaveni_Dopravy_Polozky1)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(618, 260)
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.SctlSetDopravyVyjimky1)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(618, 260)
        '
        'Add_Doprava
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(630, 490)
        Me.Controls.Add(Me.Add_Doprava_Fill_Panel)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Doprava"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dopravní služby"
        CType(Me.ChkPrevodem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHotove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZakazat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideOnEshop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Doprava_Fill_Panel.ResumeLayout(False)
        Me.Add_Doprava_Fill_Panel.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
