Partial Class Add_Mzdy_Nastaveni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.Label33 = New Infragistics.Win.Misc.UltraLabel
        Me.MZDA_SocPoj_Procenta_Zam = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label36 = New Infragistics.Win.Misc.UltraLabel
        Me.MZDA_SocPoj_Procenta = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label37 = New Infragistics.Win.Misc.UltraLabel
        Me.Label31 = New Infragistics.Win.Misc.UltraLabel
        Me.MZDA_ZdravPoj_Procenta_Zam = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label28 = New Infragistics.Win.Misc.UltraLabel
        Me.MZDA_ZdravPoj_Procenta = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label25 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nm_Poplatnik = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Manzelka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.nm_DetiMax = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label17 = New Infragistics.Win.Misc.UltraLabel
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Invalida_Castecny = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Student = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Deti = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label15 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_DrzitelPZTP = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label16 = New Infragistics.Win.Misc.UltraLabel
        Me.Label26 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_DrzitelPZTP_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label18 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Invalida_Uplny_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label19 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Invalida_Castecny_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label20 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Student_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label21 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Manzelka_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Deti_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label23 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Poplatnik_m = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label24 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Invalida_Uplny = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.Label29 = New Infragistics.Win.Misc.UltraLabel
        Me.LblMena_8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Mzdy_Dan1 = New Core.Mzdy_Dan
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label39 = New Infragistics.Win.Misc.UltraLabel
        Me.Label40 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_MinimalniMzda = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label41 = New Infragistics.Win.Misc.UltraLabel
        Me.Label38 = New Infragistics.Win.Misc.UltraLabel
        Me.Label34 = New Infragistics.Win.Misc.UltraLabel
        Me.Label35 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_NezdanitelnyZaklad = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label32 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Dovolena = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label30 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.DT_Od = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label27 = New Infragistics.Win.Misc.UltraLabel
        Me.DT_Do = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Add_Mzdy_Nastaveni_Fill_Panel = New System.Windows.Forms.Panel
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.MZDA_SocPoj_Procenta_Zam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MZDA_SocPoj_Procenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MZDA_ZdravPoj_Procenta_Zam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MZDA_ZdravPoj_Procenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.nm_Poplatnik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Manzelka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_DetiMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Invalida_Castecny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Student, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Deti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_DrzitelPZTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_DrzitelPZTP_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Invalida_Uplny_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Invalida_Castecny_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Student_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Manzelka_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Deti_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Poplatnik_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Invalida_Uplny, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.nm_MinimalniMzda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_NezdanitelnyZaklad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Dovolena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl4.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Mzdy_Nastaveni_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Label10)
        Me.UltraTabPageControl4.Controls.Add(Me.Label8)
        Me.UltraTabPageControl4.Controls.Add(Me.Label33)
        Me.UltraTabPageControl4.Controls.Add(Me.MZDA_SocPoj_Procenta_Zam)
        Me.UltraTabPageControl4.Controls.Add(Me.Label36)
        Me.UltraTabPageControl4.Controls.Add(Me.MZDA_SocPoj_Procenta)
        Me.UltraTabPageControl4.Controls.Add(Me.Label37)
        Me.UltraTabPageControl4.Controls.Add(Me.Label31)
        Me.UltraTabPageControl4.Controls.Add(Me.MZDA_ZdravPoj_Procenta_Zam)
        Me.UltraTabPageControl4.Controls.Add(Me.Label28)
        Me.UltraTabPageControl4.Controls.Add(Me.MZDA_ZdravPoj_Procenta)
        Me.UltraTabPageControl4.Controls.Add(Me.Label25)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(352, 101)
        '
        'Label10
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance1
        Me.Label10.Location = New System.Drawing.Point(6, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(194, 20)
        Me.Label10.TabIndex = 284
        Me.Label10.Text = "Sociální pojištění - zaměstnavatel :"
        '
        'Label8
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance2
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 20)
        Me.Label8.TabIndex = 283
        Me.Label8.Text = "Zdravotní pojištění - zaměstnavatel :"
        '
        'Label33
        '
        Appearance3.TextHAlignAsString = "Left"
        Me.Label33.Appearance = Appearance3
        Me.Label33.Location = New System.Drawing.Point(240, 74)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 18)
        Me.Label33.TabIndex = 282
        Me.Label33.Text = "% z hrubé mzdy."
        '
        'MZDA_SocPoj_Procenta_Zam
        '
        Me.MZDA_SocPoj_Procenta_Zam.Location = New System.Drawing.Point(202, 72)
        Me.MZDA_SocPoj_Procenta_Zam.Name = "MZDA_SocPoj_Procenta_Zam"
        Me.MZDA_SocPoj_Procenta_Zam.Size = New System.Drawing.Size(36, 21)
        Me.MZDA_SocPoj_Procenta_Zam.TabIndex = 281
        '
        'Label36
        '
        Appearance4.TextHAlignAsString = "Left"
        Me.Label36.Appearance = Appearance4
        Me.Label36.Location = New System.Drawing.Point(240, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 18)
        Me.Label36.TabIndex = 280
        Me.Label36.Text = "% z hrubé mzdy."
        '
        'MZDA_SocPoj_Procenta
        '
        Me.MZDA_SocPoj_Procenta.Location = New System.Drawing.Point(202, 28)
        Me.MZDA_SocPoj_Procenta.Name = "MZDA_SocPoj_Procenta"
        Me.MZDA_SocPoj_Procenta.Size = New System.Drawing.Size(36, 21)
        Me.MZDA_SocPoj_Procenta.TabIndex = 279
        '
        'Label37
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label37.Appearance = Appearance5
        Me.Label37.Location = New System.Drawing.Point(6, 28)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(194, 20)
        Me.Label37.TabIndex = 278
        Me.Label37.Text = "Sociální pojištění :"
        '
        'Label31
        '
        Appearance6.TextHAlignAsString = "Left"
        Me.Label31.Appearance = Appearance6
        Me.Label31.Location = New System.Drawing.Point(240, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(104, 18)
        Me.Label31.TabIndex = 277
        Me.Label31.Text = "% z hrubé mzdy."
        '
        'MZDA_ZdravPoj_Procenta_Zam
        '
        Me.MZDA_ZdravPoj_Procenta_Zam.Location = New System.Drawing.Point(202, 50)
        Me.MZDA_ZdravPoj_Procenta_Zam.Name = "MZDA_ZdravPoj_Procenta_Zam"
        Me.MZDA_ZdravPoj_Procenta_Zam.Size = New System.Drawing.Size(36, 21)
        Me.MZDA_ZdravPoj_Procenta_Zam.TabIndex = 276
        '
        'Label28
        '
        Appearance7.TextHAlignAsString = "Left"
        Me.Label28.Appearance = Appearance7
        Me.Label28.Location = New System.Drawing.Point(240, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 275
        Me.Label28.Text = "% z hrubé mzdy."
        '
        'MZDA_ZdravPoj_Procenta
        '
        Me.MZDA_ZdravPoj_Procenta.Location = New System.Drawing.Point(202, 6)
        Me.MZDA_ZdravPoj_Procenta.Name = "MZDA_ZdravPoj_Procenta"
        Me.MZDA_ZdravPoj_Procenta.Size = New System.Drawing.Size(36, 21)
        Me.MZDA_ZdravPoj_Procenta.TabIndex = 274
        '
        'Label25
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label25.Appearance = Appearance8
        Me.Label25.Location = New System.Drawing.Point(6, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(194, 20)
        Me.Label25.TabIndex = 273
        Me.Label25.Text = "Zdravotní pojištění :"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Poplatnik)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Manzelka)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_DetiMax)
        Me.UltraTabPageControl1.Controls.Add(Me.Label17)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Invalida_Castecny)
        Me.UltraTabPageControl1.Controls.Add(Me.Label12)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Student)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Deti)
        Me.UltraTabPageControl1.Controls.Add(Me.Label15)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_DrzitelPZTP)
        Me.UltraTabPageControl1.Controls.Add(Me.Label16)
        Me.UltraTabPageControl1.Controls.Add(Me.Label26)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_DrzitelPZTP_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label18)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Invalida_Uplny_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label19)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Invalida_Castecny_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label20)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Student_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label21)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Manzelka_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label22)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Deti_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label23)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Poplatnik_m)
        Me.UltraTabPageControl1.Controls.Add(Me.Label24)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Invalida_Uplny)
        Me.UltraTabPageControl1.Controls.Add(Me.Label14)
        Me.UltraTabPageControl1.Controls.Add(Me.Label13)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.Label29)
        Me.UltraTabPageControl1.Controls.Add(Me.LblMena_8)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(382, 209)
        '
        'nm_Poplatnik
        '
        Me.nm_Poplatnik.Location = New System.Drawing.Point(154, 26)
        Me.nm_Poplatnik.Name = "nm_Poplatnik"
        Me.nm_Poplatnik.Size = New System.Drawing.Size(74, 21)
        Me.nm_Poplatnik.TabIndex = 293
        '
        'Label3
        '
        Appearance9.TextHAlignAsString = "Left"
        Me.Label3.Appearance = Appearance9
        Me.Label3.Location = New System.Drawing.Point(230, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 18)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "---"
        '
        'Label5
        '
        Appearance10.TextHAlignAsString = "Left"
        Me.Label5.Appearance = Appearance10
        Me.Label5.Location = New System.Drawing.Point(230, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 18)
        Me.Label5.TabIndex = 300
        Me.Label5.Text = "---"
        '
        'nm_Manzelka
        '
        Me.nm_Manzelka.Location = New System.Drawing.Point(154, 92)
        Me.nm_Manzelka.Name = "nm_Manzelka"
        Me.nm_Manzelka.Size = New System.Drawing.Size(74, 21)
        Me.nm_Manzelka.TabIndex = 299
        '
        'nm_DetiMax
        '
        Me.nm_DetiMax.Location = New System.Drawing.Point(154, 70)
        Me.nm_DetiMax.Name = "nm_DetiMax"
        Me.nm_DetiMax.Size = New System.Drawing.Size(42, 21)
        Me.nm_DetiMax.TabIndex = 313
        '
        'Label17
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label17.Appearance = Appearance11
        Me.Label17.Location = New System.Drawing.Point(8, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 18)
        Me.Label17.TabIndex = 314
        Me.Label17.Text = "Max. (počet) :"
        '
        'Label11
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.Label11.Appearance = Appearance12
        Me.Label11.Location = New System.Drawing.Point(8, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 20)
        Me.Label11.TabIndex = 304
        Me.Label11.Text = "Částečný invalida :"
        '
        'nm_Invalida_Castecny
        '
        Me.nm_Invalida_Castecny.Location = New System.Drawing.Point(154, 136)
        Me.nm_Invalida_Castecny.Name = "nm_Invalida_Castecny"
        Me.nm_Invalida_Castecny.Size = New System.Drawing.Size(74, 21)
        Me.nm_Invalida_Castecny.TabIndex = 305
        '
        'Label12
        '
        Appearance13.TextHAlignAsString = "Left"
        Me.Label12.Appearance = Appearance13
        Me.Label12.Location = New System.Drawing.Point(230, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 18)
        Me.Label12.TabIndex = 306
        Me.Label12.Text = "---"
        '
        'Label6
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance14
        Me.Label6.Location = New System.Drawing.Point(8, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 20)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "Student :"
        '
        'Label4
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance15
        Me.Label4.Location = New System.Drawing.Point(8, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 20)
        Me.Label4.TabIndex = 298
        Me.Label4.Text = "Na manželku :"
        '
        'nm_Student
        '
        Me.nm_Student.Location = New System.Drawing.Point(154, 114)
        Me.nm_Student.Name = "nm_Student"
        Me.nm_Student.Size = New System.Drawing.Size(74, 21)
        Me.nm_Student.TabIndex = 302
        '
        'Label9
        '
        Appearance16.TextHAlignAsString = "Left"
        Me.Label9.Appearance = Appearance16
        Me.Label9.Location = New System.Drawing.Point(230, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 18)
        Me.Label9.TabIndex = 303
        Me.Label9.Text = "---"
        '
        'Label2
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance17
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 20)
        Me.Label2.TabIndex = 295
        Me.Label2.Text = "Na dítě :"
        '
        'nm_Deti
        '
        Me.nm_Deti.Location = New System.Drawing.Point(154, 48)
        Me.nm_Deti.Name = "nm_Deti"
        Me.nm_Deti.Size = New System.Drawing.Size(74, 21)
        Me.nm_Deti.TabIndex = 296
        '
        'Label15
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.Label15.Appearance = Appearance18
        Me.Label15.Location = New System.Drawing.Point(8, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 20)
        Me.Label15.TabIndex = 310
        Me.Label15.Text = "Držitel průkazu ZTP :"
        '
        'nm_DrzitelPZTP
        '
        Me.nm_DrzitelPZTP.Location = New System.Drawing.Point(154, 180)
        Me.nm_DrzitelPZTP.Name = "nm_DrzitelPZTP"
        Me.nm_DrzitelPZTP.Size = New System.Drawing.Size(74, 21)
        Me.nm_DrzitelPZTP.TabIndex = 311
        '
        'Label16
        '
        Appearance19.TextHAlignAsString = "Left"
        Me.Label16.Appearance = Appearance19
        Me.Label16.Location = New System.Drawing.Point(230, 182)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 18)
        Me.Label16.TabIndex = 312
        Me.Label16.Text = "---"
        '
        'Label26
        '
        Appearance20.TextHAlignAsString = "Left"
        Me.Label26.Appearance = Appearance20
        Me.Label26.Location = New System.Drawing.Point(156, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 18)
        Me.Label26.TabIndex = 333
        Me.Label26.Text = "Ročně :"
        '
        'nm_DrzitelPZTP_m
        '
        Me.nm_DrzitelPZTP_m.Location = New System.Drawing.Point(266, 180)
        Me.nm_DrzitelPZTP_m.Name = "nm_DrzitelPZTP_m"
        Me.nm_DrzitelPZTP_m.ReadOnly = True
        Me.nm_DrzitelPZTP_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_DrzitelPZTP_m.TabIndex = 331
        '
        'Label18
        '
        Appearance21.TextHAlignAsString = "Left"
        Me.Label18.Appearance = Appearance21
        Me.Label18.Location = New System.Drawing.Point(342, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 18)
        Me.Label18.TabIndex = 332
        Me.Label18.Text = "---"
        '
        'nm_Invalida_Uplny_m
        '
        Me.nm_Invalida_Uplny_m.Location = New System.Drawing.Point(266, 158)
        Me.nm_Invalida_Uplny_m.Name = "nm_Invalida_Uplny_m"
        Me.nm_Invalida_Uplny_m.ReadOnly = True
        Me.nm_Invalida_Uplny_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Invalida_Uplny_m.TabIndex = 329
        '
        'Label19
        '
        Appearance22.TextHAlignAsString = "Left"
        Me.Label19.Appearance = Appearance22
        Me.Label19.Location = New System.Drawing.Point(342, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 18)
        Me.Label19.TabIndex = 330
        Me.Label19.Text = "---"
        '
        'nm_Invalida_Castecny_m
        '
        Me.nm_Invalida_Castecny_m.Location = New System.Drawing.Point(266, 136)
        Me.nm_Invalida_Castecny_m.Name = "nm_Invalida_Castecny_m"
        Me.nm_Invalida_Castecny_m.ReadOnly = True
        Me.nm_Invalida_Castecny_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Invalida_Castecny_m.TabIndex = 327
        '
        'Label20
        '
        Appearance23.TextHAlignAsString = "Left"
        Me.Label20.Appearance = Appearance23
        Me.Label20.Location = New System.Drawing.Point(342, 138)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 18)
        Me.Label20.TabIndex = 328
        Me.Label20.Text = "---"
        '
        'nm_Student_m
        '
        Me.nm_Student_m.Location = New System.Drawing.Point(266, 114)
        Me.nm_Student_m.Name = "nm_Student_m"
        Me.nm_Student_m.ReadOnly = True
        Me.nm_Student_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Student_m.TabIndex = 325
        '
        'Label21
        '
        Appearance24.TextHAlignAsString = "Left"
        Me.Label21.Appearance = Appearance24
        Me.Label21.Location = New System.Drawing.Point(342, 116)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 18)
        Me.Label21.TabIndex = 326
        Me.Label21.Text = "---"
        '
        'nm_Manzelka_m
        '
        Me.nm_Manzelka_m.Location = New System.Drawing.Point(266, 92)
        Me.nm_Manzelka_m.Name = "nm_Manzelka_m"
        Me.nm_Manzelka_m.ReadOnly = True
        Me.nm_Manzelka_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Manzelka_m.TabIndex = 323
        '
        'Label22
        '
        Appearance25.TextHAlignAsString = "Left"
        Me.Label22.Appearance = Appearance25
        Me.Label22.Location = New System.Drawing.Point(342, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 18)
        Me.Label22.TabIndex = 324
        Me.Label22.Text = "---"
        '
        'nm_Deti_m
        '
        Me.nm_Deti_m.Location = New System.Drawing.Point(266, 48)
        Me.nm_Deti_m.Name = "nm_Deti_m"
        Me.nm_Deti_m.ReadOnly = True
        Me.nm_Deti_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Deti_m.TabIndex = 321
        '
        'Label23
        '
        Appearance26.TextHAlignAsString = "Left"
        Me.Label23.Appearance = Appearance26
        Me.Label23.Location = New System.Drawing.Point(342, 50)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 18)
        Me.Label23.TabIndex = 322
        Me.Label23.Text = "---"
        '
        'nm_Poplatnik_m
        '
        Me.nm_Poplatnik_m.Location = New System.Drawing.Point(266, 26)
        Me.nm_Poplatnik_m.Name = "nm_Poplatnik_m"
        Me.nm_Poplatnik_m.ReadOnly = True
        Me.nm_Poplatnik_m.Size = New System.Drawing.Size(74, 21)
        Me.nm_Poplatnik_m.TabIndex = 319
        '
        'Label24
        '
        Appearance27.TextHAlignAsString = "Left"
        Me.Label24.Appearance = Appearance27
        Me.Label24.Location = New System.Drawing.Point(342, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 18)
        Me.Label24.TabIndex = 320
        Me.Label24.Text = "---"
        '
        'nm_Invalida_Uplny
        '
        Me.nm_Invalida_Uplny.Location = New System.Drawing.Point(154, 158)
        Me.nm_Invalida_Uplny.Name = "nm_Invalida_Uplny"
        Me.nm_Invalida_Uplny.Size = New System.Drawing.Size(74, 21)
        Me.nm_Invalida_Uplny.TabIndex = 308
        '
        'Label14
        '
        Appearance28.TextHAlignAsString = "Left"
        Me.Label14.Appearance = Appearance28
        Me.Label14.Location = New System.Drawing.Point(230, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 18)
        Me.Label14.TabIndex = 309
        Me.Label14.Text = "---"
        '
        'Label13
        '
        Appearance29.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance29
        Me.Label13.Location = New System.Drawing.Point(8, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 20)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Plný invalida :"
        '
        'Label7
        '
        Appearance30.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance30
        Me.Label7.Location = New System.Drawing.Point(8, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 20)
        Me.Label7.TabIndex = 292
        Me.Label7.Text = "Na poplatníka :"
        '
        'Label29
        '
        Appearance31.TextHAlignAsString = "Left"
        Me.Label29.Appearance = Appearance31
        Me.Label29.Location = New System.Drawing.Point(268, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 18)
        Me.Label29.TabIndex = 334
        Me.Label29.Text = "Měsíčně :"
        '
        'LblMena_8
        '
        Appearance32.TextHAlignAsString = "Left"
        Me.LblMena_8.Appearance = Appearance32
        Me.LblMena_8.Location = New System.Drawing.Point(230, 28)
        Me.LblMena_8.Name = "LblMena_8"
        Me.LblMena_8.Size = New System.Drawing.Size(34, 18)
        Me.LblMena_8.TabIndex = 294
        Me.LblMena_8.Text = "---"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Mzdy_Dan1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(742, 181)
        '
        'Mzdy_Dan1
        '
        Me.Mzdy_Dan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mzdy_Dan1.Location = New System.Drawing.Point(0, 0)
        Me.Mzdy_Dan1.Name = "Mzdy_Dan1"
        Me.Mzdy_Dan1.ReadOnlyList = False
        Me.Mzdy_Dan1.Size = New System.Drawing.Size(742, 181)
        Me.Mzdy_Dan1.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Label39)
        Me.UltraTabPageControl3.Controls.Add(Me.Label40)
        Me.UltraTabPageControl3.Controls.Add(Me.nm_MinimalniMzda)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.Label41)
        Me.UltraTabPageControl3.Controls.Add(Me.Label38)
        Me.UltraTabPageControl3.Controls.Add(Me.Label34)
        Me.UltraTabPageControl3.Controls.Add(Me.Label35)
        Me.UltraTabPageControl3.Controls.Add(Me.nm_NezdanitelnyZaklad)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor3)
        Me.UltraTabPageControl3.Controls.Add(Me.Label32)
        Me.UltraTabPageControl3.Controls.Add(Me.nm_Dovolena)
        Me.UltraTabPageControl3.Controls.Add(Me.Label30)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(352, 83)
        '
        'Label39
        '
        Appearance33.TextHAlignAsString = "Right"
        Me.Label39.Appearance = Appearance33
        Me.Label39.Location = New System.Drawing.Point(8, 28)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(114, 20)
        Me.Label39.TabIndex = 346
        Me.Label39.Text = "Minimální mzda :"
        '
        'Label40
        '
        Appearance34.TextHAlignAsString = "Left"
        Me.Label40.Appearance = Appearance34
        Me.Label40.Location = New System.Drawing.Point(200, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 18)
        Me.Label40.TabIndex = 348
        Me.Label40.Text = "---"
        '
        'nm_MinimalniMzda
        '
        Me.nm_MinimalniMzda.Location = New System.Drawing.Point(124, 28)
        Me.nm_MinimalniMzda.Name = "nm_MinimalniMzda"
        Me.nm_MinimalniMzda.Size = New System.Drawing.Size(74, 21)
        Me.nm_MinimalniMzda.TabIndex = 347
        '
        'UltraTextEditor2
        '
        Me.UltraTextEditor2.Location = New System.Drawing.Point(236, 28)
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.ReadOnly = True
        Me.UltraTextEditor2.Size = New System.Drawing.Size(74, 21)
        Me.UltraTextEditor2.TabIndex = 349
        '
        'Label41
        '
        Appearance35.TextHAlignAsString = "Left"
        Me.Label41.Appearance = Appearance35
        Me.Label41.Location = New System.Drawing.Point(312, 30)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 18)
        Me.Label41.TabIndex = 350
        Me.Label41.Text = "---"
        '
        'Label38
        '
        Appearance36.TextHAlignAsString = "Left"
        Me.Label38.Appearance = Appearance36
        Me.Label38.Location = New System.Drawing.Point(162, 60)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 18)
        Me.Label38.TabIndex = 345
        Me.Label38.Text = "Dny"
        '
        'Label34
        '
        Appearance37.TextHAlignAsString = "Right"
        Me.Label34.Appearance = Appearance37
        Me.Label34.Location = New System.Drawing.Point(8, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(114, 20)
        Me.Label34.TabIndex = 340
        Me.Label34.Text = "Nezdanitelný základ :"
        '
        'Label35
        '
        Appearance38.TextHAlignAsString = "Left"
        Me.Label35.Appearance = Appearance38
        Me.Label35.Location = New System.Drawing.Point(200, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 18)
        Me.Label35.TabIndex = 342
        Me.Label35.Text = "---"
        '
        'nm_NezdanitelnyZaklad
        '
        Me.nm_NezdanitelnyZaklad.Location = New System.Drawing.Point(124, 6)
        Me.nm_NezdanitelnyZaklad.Name = "nm_NezdanitelnyZaklad"
        Me.nm_NezdanitelnyZaklad.Size = New System.Drawing.Size(74, 21)
        Me.nm_NezdanitelnyZaklad.TabIndex = 341
        '
        'UltraTextEditor3
        '
        Me.UltraTextEditor3.Location = New System.Drawing.Point(236, 6)
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.ReadOnly = True
        Me.UltraTextEditor3.Size = New System.Drawing.Size(74, 21)
        Me.UltraTextEditor3.TabIndex = 343
        '
        'Label32
        '
        Appearance39.TextHAlignAsString = "Left"
        Me.Label32.Appearance = Appearance39
        Me.Label32.Location = New System.Drawing.Point(312, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 18)
        Me.Label32.TabIndex = 344
        Me.Label32.Text = "---"
        '
        'nm_Dovolena
        '
        Me.nm_Dovolena.Location = New System.Drawing.Point(124, 58)
        Me.nm_Dovolena.Name = "nm_Dovolena"
        Me.nm_Dovolena.Size = New System.Drawing.Size(36, 21)
        Me.nm_Dovolena.TabIndex = 338
        '
        'Label30
        '
        Appearance40.TextHAlignAsString = "Right"
        Me.Label30.Appearance = Appearance40
        Me.Label30.Location = New System.Drawing.Point(8, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(114, 20)
        Me.Label30.TabIndex = 339
        Me.Label30.Text = "Dovolená za rok :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(675, 486)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(593, 486)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Text = "Uložit"
        '
        'DT_Od
        '
        Me.DT_Od.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Od.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.DT_Od.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_Od.DateButtons.Add(DateButton1)
        Me.DT_Od.Location = New System.Drawing.Point(132, 12)
        Me.DT_Od.Name = "DT_Od"
        Me.DT_Od.NonAutoSizeHeight = 23
        Me.DT_Od.Size = New System.Drawing.Size(92, 21)
        Me.DT_Od.TabIndex = 289
        Me.DT_Od.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'Label27
        '
        Appearance41.TextHAlignAsString = "Right"
        Me.Label27.Appearance = Appearance41
        Me.Label27.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(12, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(118, 22)
        Me.Label27.TabIndex = 288
        Me.Label27.Text = "Nastavení platné od :"
        '
        'DT_Do
        '
        Me.DT_Do.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Do.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.DT_Do.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_Do.DateButtons.Add(DateButton2)
        Me.DT_Do.Location = New System.Drawing.Point(260, 12)
        Me.DT_Do.Name = "DT_Do"
        Me.DT_Do.NonAutoSizeHeight = 23
        Me.DT_Do.Size = New System.Drawing.Size(92, 21)
        Me.DT_Do.TabIndex = 291
        Me.DT_Do.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'Label1
        '
        Appearance42.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance42
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(226, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(32, 22)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "do :"
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Location = New System.Drawing.Point(12, 40)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl2.Size = New System.Drawing.Size(354, 122)
        Me.UltraTabControl2.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007
        Me.UltraTabControl2.TabIndex = 335
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Text = "Pojištění"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(352, 101)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(370, 40)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(384, 230)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007
        Me.UltraTabControl1.TabIndex = 336
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Odpočitatelné položky"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(382, 209)
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl3.Location = New System.Drawing.Point(12, 276)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl3.Size = New System.Drawing.Size(744, 202)
        Me.UltraTabControl3.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007
        Me.UltraTabControl3.TabIndex = 337
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Výpočet daně ze mzdy"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        Me.UltraTabControl3.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(742, 181)
        '
        'UltraTabControl4
        '
        Me.UltraTabControl4.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl4.Location = New System.Drawing.Point(12, 166)
        Me.UltraTabControl4.Name = "UltraTabControl4"
        Me.UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl4.Size = New System.Drawing.Size(354, 104)
        Me.UltraTabControl4.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007
        Me.UltraTabControl4.TabIndex = 345
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Ostatní nastavení mezd"
        Me.UltraTabControl4.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4})
        Me.UltraTabControl4.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(352, 83)
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'Add_Mzdy_Nastaveni_Fill_Panel
        '
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl4)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl3)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl2)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.DT_Do)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.DT_Od)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.Label27)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Name = "Add_Mzdy_Nastaveni_Fill_Panel"
        Me.Add_Mzdy_Nastaveni_Fill_Panel.Size = New System.Drawing.Size(763, 520)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.TabIndex = 0
        '
        '_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left
        '
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Name = "_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left"
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 520)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right
        '
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(767, 24)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Name = "_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right"
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 520)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top
        '
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Name = "_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top"
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(771, 24)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom
        '
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 544)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Name = "_Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom"
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(771, 4)
        Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_Mzdy_Nastaveni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(771, 548)
        Me.Controls.Add(Me.Add_Mzdy_Nastaveni_Fill_Panel)
        Me.Controls.Add(Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Mzdy_Nastaveni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zdravotní a sociální pojištění"
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.MZDA_SocPoj_Procenta_Zam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MZDA_SocPoj_Procenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MZDA_ZdravPoj_Procenta_Zam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MZDA_ZdravPoj_Procenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.nm_Poplatnik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Manzelka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_DetiMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Invalida_Castecny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Student, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Deti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_DrzitelPZTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_DrzitelPZTP_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Invalida_Uplny_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Invalida_Castecny_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Student_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Manzelka_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Deti_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Poplatnik_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Invalida_Uplny, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.nm_MinimalniMzda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_NezdanitelnyZaklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Dovolena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Do, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl3.ResumeLayout(False)
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl4.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Mzdy_Nastaveni_Fill_Panel.ResumeLayout(False)
        Me.Add_Mzdy_Nastaveni_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_Mzdy_Nastaveni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label33 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents MZDA_SocPoj_Procenta_Zam As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label36 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents MZDA_SocPoj_Procenta As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label37 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents MZDA_ZdravPoj_Procenta_Zam As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents MZDA_ZdravPoj_Procenta As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label25 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label27 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents DT_Od As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents DT_Do As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMena_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Poplatnik As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Deti As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Manzelka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Student As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Invalida_Castecny As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Invalida_Uplny As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_DrzitelPZTP As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_DetiMax As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label29 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_DrzitelPZTP_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Invalida_Uplny_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Invalida_Castecny_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Student_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Manzelka_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Deti_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_Poplatnik_m As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Mzdy_Dan1 As Core.Mzdy_Dan
    Friend WithEvents Label30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label32 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label34 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label35 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl4 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label38 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Dovolena As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nm_NezdanitelnyZaklad As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label39 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label40 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label41 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_MinimalniMzda As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
