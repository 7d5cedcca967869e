<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addFreeItem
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Get")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(addFreeItem))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboTyp = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPlaceno = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pnCenoveNastaveni = New System.Windows.Forms.Panel()
        Me.nmHodinovaSazba = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmCena = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtOdsouhlaseno = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.nmPlanedHours = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkOdsouhlaseno = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFakturovano = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtFakturace = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.chkViewInEvents = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtEventsShow = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.cboPartner = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblRecurrenceInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnRecur = New Infragistics.Win.Misc.UltraButton()
        Me.cboZdroje = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkDependOnThird = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmDaysToDeadLine = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.chkFinished = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtFinished = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStarted = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.chkStarted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtBeginTask = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblDurationDays = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtPoznamky = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlFilesView1 = New IxleZa.Project.ctlFilesView()
        Me.lblPriorityFlag = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.tbPriority = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnToProject = New Infragistics.Win.Misc.UltraButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblChangedDate = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCreatedDate = New Infragistics.Win.Misc.UltraLabel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CtlTasksComment1 = New IxleZa.Project.ctlTasksComment()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.cboTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPlaceno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCenoveNastaveni.SuspendLayout()
        CType(Me.nmHodinovaSazba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtOdsouhlaseno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPlanedHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOdsouhlaseno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFakturovano, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFakturace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewInEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEventsShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDependOnThird, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDaysToDeadLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStarted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBeginTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 28)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(712, 441)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cboTyp)
        Me.Panel2.Controls.Add(Me.UltraLabel9)
        Me.Panel2.Controls.Add(Me.chkPlaceno)
        Me.Panel2.Controls.Add(Me.UltraLabel10)
        Me.Panel2.Controls.Add(Me.pnCenoveNastaveni)
        Me.Panel2.Controls.Add(Me.nmPlanedHours)
        Me.Panel2.Controls.Add(Me.chkViewInEvents)
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.dtEventsShow)
        Me.Panel2.Controls.Add(Me.cboPartner)
        Me.Panel2.Controls.Add(Me.UltraLabel7)
        Me.Panel2.Controls.Add(Me.UltraLabel12)
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.cboSkupina)
        Me.Panel2.Controls.Add(Me.txtNazev)
        Me.Panel2.Controls.Add(Me.lblRecurrenceInfo)
        Me.Panel2.Controls.Add(Me.UltraLabel3)
        Me.Panel2.Controls.Add(Me.btnRecur)
        Me.Panel2.Controls.Add(Me.cboZdroje)
        Me.Panel2.Controls.Add(Me.chkDependOnThird)
        Me.Panel2.Controls.Add(Me.UltraLabel5)
        Me.Panel2.Controls.Add(Me.UltraLabel6)
        Me.Panel2.Controls.Add(Me.nmDaysToDeadLine)
        Me.Panel2.Controls.Add(Me.chkFinished)
        Me.Panel2.Controls.Add(Me.dtFinished)
        Me.Panel2.Controls.Add(Me.UltraLabel8)
        Me.Panel2.Controls.Add(Me.dtStarted)
        Me.Panel2.Controls.Add(Me.chkStarted)
        Me.Panel2.Controls.Add(Me.dtBeginTask)
        Me.Panel2.Controls.Add(Me.lblDurationDays)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(712, 441)
        Me.Panel2.TabIndex = 155
        '
        'cboTyp
        '
        Me.cboTyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTyp.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboTyp.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboTyp.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboTyp.Location = New System.Drawing.Point(173, 12)
        Me.cboTyp.Name = "cboTyp"
        Me.cboTyp.Size = New System.Drawing.Size(513, 21)
        Me.cboTyp.TabIndex = 0
        '
        'UltraLabel9
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance1
        Me.UltraLabel9.Location = New System.Drawing.Point(39, 12)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel9.TabIndex = 161
        Me.UltraLabel9.Text = "Typ záznamu"
        '
        'chkPlaceno
        '
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.chkPlaceno.Appearance = Appearance2
        Me.chkPlaceno.Location = New System.Drawing.Point(177, 313)
        Me.chkPlaceno.Name = "chkPlaceno"
        Me.chkPlaceno.Size = New System.Drawing.Size(484, 20)
        Me.chkPlaceno.TabIndex = 21
        Me.chkPlaceno.Text = "Placený požadavek"
        '
        'pnCenoveNastaveni
        '
        Me.pnCenoveNastaveni.Controls.Add(Me.nmHodinovaSazba)
        Me.pnCenoveNastaveni.Controls.Add(Me.nmCena)
        Me.pnCenoveNastaveni.Controls.Add(Me.UltraLabel16)
        Me.pnCenoveNastaveni.Controls.Add(Me.dtOdsouhlaseno)
        Me.pnCenoveNastaveni.Controls.Add(Me.UltraLabel17)
        Me.pnCenoveNastaveni.Controls.Add(Me.chkOdsouhlaseno)
        Me.pnCenoveNastaveni.Controls.Add(Me.chkFakturovano)
        Me.pnCenoveNastaveni.Controls.Add(Me.dtFakturace)
        Me.pnCenoveNastaveni.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnCenoveNastaveni.Location = New System.Drawing.Point(0, 335)
        Me.pnCenoveNastaveni.Name = "pnCenoveNastaveni"
        Me.pnCenoveNastaveni.Size = New System.Drawing.Size(712, 106)
        Me.pnCenoveNastaveni.TabIndex = 87
        '
        'nmHodinovaSazba
        '
        Me.nmHodinovaSazba.FormatString = "# ### ##0.00"
        Me.nmHodinovaSazba.Location = New System.Drawing.Point(176, 4)
        Me.nmHodinovaSazba.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmHodinovaSazba.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmHodinovaSazba.MaskInput = "nnnnnnn.nn"
        Me.nmHodinovaSazba.MaxValue = 100000000.0R
        Me.nmHodinovaSazba.MinValue = 0
        Me.nmHodinovaSazba.Name = "nmHodinovaSazba"
        Me.nmHodinovaSazba.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.nmHodinovaSazba.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmHodinovaSazba.Size = New System.Drawing.Size(103, 21)
        Me.nmHodinovaSazba.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmHodinovaSazba.TabIndex = 4
        Me.nmHodinovaSazba.Value = 1150.0R
        '
        'nmCena
        '
        Me.nmCena.FormatString = "# ### ##0.00"
        Me.nmCena.Location = New System.Drawing.Point(176, 27)
        Me.nmCena.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmCena.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmCena.MaskInput = "nnnnnnn.nn"
        Me.nmCena.MaxValue = 100000000.0R
        Me.nmCena.MinValue = 0
        Me.nmCena.Name = "nmCena"
        Me.nmCena.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.nmCena.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCena.Size = New System.Drawing.Size(103, 21)
        Me.nmCena.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmCena.TabIndex = 6
        '
        'UltraLabel16
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance3
        Me.UltraLabel16.Location = New System.Drawing.Point(3, 4)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(167, 21)
        Me.UltraLabel16.TabIndex = 3
        Me.UltraLabel16.Text = "Hodinová sazba"
        '
        'UltraLabel10
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance4
        Me.UltraLabel10.Location = New System.Drawing.Point(2, 288)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(167, 21)
        Me.UltraLabel10.TabIndex = 0
        Me.UltraLabel10.Text = "Plánovaný pracovní čas"
        '
        'dtOdsouhlaseno
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.dtOdsouhlaseno.Appearance = Appearance5
        Me.dtOdsouhlaseno.BackColor = System.Drawing.Color.White
        Me.dtOdsouhlaseno.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtOdsouhlaseno.Enabled = False
        Me.dtOdsouhlaseno.Location = New System.Drawing.Point(176, 50)
        Me.dtOdsouhlaseno.Name = "dtOdsouhlaseno"
        Me.dtOdsouhlaseno.Size = New System.Drawing.Size(103, 21)
        Me.dtOdsouhlaseno.TabIndex = 8
        Me.dtOdsouhlaseno.Value = Nothing
        '
        'nmPlanedHours
        '
        Me.nmPlanedHours.Location = New System.Drawing.Point(175, 288)
        Me.nmPlanedHours.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmPlanedHours.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmPlanedHours.MaxValue = 1000
        Me.nmPlanedHours.MinValue = 0
        Me.nmPlanedHours.Name = "nmPlanedHours"
        Me.nmPlanedHours.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPlanedHours.Size = New System.Drawing.Size(56, 21)
        Me.nmPlanedHours.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPlanedHours.TabIndex = 1
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.Location = New System.Drawing.Point(237, 288)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(41, 21)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "(hod)"
        '
        'UltraLabel17
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance7
        Me.UltraLabel17.Location = New System.Drawing.Point(3, 27)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(167, 21)
        Me.UltraLabel17.TabIndex = 5
        Me.UltraLabel17.Text = "Finální cena"
        '
        'chkOdsouhlaseno
        '
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.chkOdsouhlaseno.Appearance = Appearance8
        Me.chkOdsouhlaseno.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOdsouhlaseno.Location = New System.Drawing.Point(3, 51)
        Me.chkOdsouhlaseno.Name = "chkOdsouhlaseno"
        Me.chkOdsouhlaseno.Size = New System.Drawing.Size(167, 20)
        Me.chkOdsouhlaseno.TabIndex = 7
        Me.chkOdsouhlaseno.Text = "Odsouhlašeno zákazníkem"
        '
        'chkFakturovano
        '
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.chkFakturovano.Appearance = Appearance9
        Me.chkFakturovano.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFakturovano.Location = New System.Drawing.Point(3, 74)
        Me.chkFakturovano.Name = "chkFakturovano"
        Me.chkFakturovano.Size = New System.Drawing.Size(167, 20)
        Me.chkFakturovano.TabIndex = 9
        Me.chkFakturovano.Text = "Fakturováno zákazníkovi"
        '
        'dtFakturace
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.dtFakturace.Appearance = Appearance10
        Me.dtFakturace.BackColor = System.Drawing.Color.White
        Me.dtFakturace.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFakturace.Enabled = False
        Me.dtFakturace.Location = New System.Drawing.Point(176, 73)
        Me.dtFakturace.Name = "dtFakturace"
        Me.dtFakturace.Size = New System.Drawing.Size(103, 21)
        Me.dtFakturace.TabIndex = 10
        Me.dtFakturace.Value = Nothing
        '
        'chkViewInEvents
        '
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.chkViewInEvents.Appearance = Appearance11
        Me.chkViewInEvents.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkViewInEvents.Location = New System.Drawing.Point(312, 35)
        Me.chkViewInEvents.Name = "chkViewInEvents"
        Me.chkViewInEvents.Size = New System.Drawing.Size(95, 32)
        Me.chkViewInEvents.TabIndex = 2
        Me.chkViewInEvents.Text = "Jako událost"
        '
        'dtEventsShow
        '
        Appearance12.FontData.SizeInPoints = 14.0!
        Me.dtEventsShow.Appearance = Appearance12
        Me.dtEventsShow.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtEventsShow.Enabled = False
        Me.dtEventsShow.Location = New System.Drawing.Point(413, 35)
        Me.dtEventsShow.Name = "dtEventsShow"
        Me.dtEventsShow.Size = New System.Drawing.Size(133, 31)
        Me.dtEventsShow.TabIndex = 3
        Me.dtEventsShow.Value = Nothing
        '
        'cboPartner
        '
        Me.cboPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPartner.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance13.Image = My.Resources.Resources.Options_16
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        EditorButton1.Appearance = Appearance13
        EditorButton1.Key = "Get"
        Me.cboPartner.ButtonsRight.Add(EditorButton1)
        Me.cboPartner.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboPartner.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPartner.Location = New System.Drawing.Point(173, 115)
        Me.cboPartner.Name = "cboPartner"
        Me.cboPartner.Size = New System.Drawing.Size(513, 21)
        Me.cboPartner.TabIndex = 6
        '
        'UltraLabel7
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance14
        Me.UltraLabel7.Location = New System.Drawing.Point(39, 36)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(128, 31)
        Me.UltraLabel7.TabIndex = 93
        Me.UltraLabel7.Text = "Zahájit kdy"
        '
        'UltraLabel12
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance15
        Me.UltraLabel12.Location = New System.Drawing.Point(39, 113)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel12.TabIndex = 154
        Me.UltraLabel12.Text = "Zákazník/partner"
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.Location = New System.Drawing.Point(39, 69)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel1.TabIndex = 73
        Me.UltraLabel1.Text = "Název"
        '
        'cboSkupina
        '
        Me.cboSkupina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSkupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboSkupina.Location = New System.Drawing.Point(173, 92)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(513, 21)
        Me.cboSkupina.TabIndex = 5
        '
        'txtNazev
        '
        Me.txtNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNazev.Location = New System.Drawing.Point(173, 69)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(513, 21)
        Me.txtNazev.TabIndex = 4
        '
        'lblRecurrenceInfo
        '
        Appearance17.Image = My.Resources.Resources.Warning_16
        Appearance17.TextHAlignAsString = "Left"
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblRecurrenceInfo.Appearance = Appearance17
        Me.lblRecurrenceInfo.Location = New System.Drawing.Point(269, 188)
        Me.lblRecurrenceInfo.Name = "lblRecurrenceInfo"
        Me.lblRecurrenceInfo.Size = New System.Drawing.Size(228, 21)
        Me.lblRecurrenceInfo.TabIndex = 14
        Me.lblRecurrenceInfo.Text = "UltraLabel12"
        '
        'UltraLabel3
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance18
        Me.UltraLabel3.Location = New System.Drawing.Point(39, 235)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel3.TabIndex = 19
        Me.UltraLabel3.Text = "Reálné trvání (dny)"
        '
        'btnRecur
        '
        Me.btnRecur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = My.Resources.Resources.CalendarVista_24
        Me.btnRecur.Appearance = Appearance19
        Me.btnRecur.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnRecur.Location = New System.Drawing.Point(594, 35)
        Me.btnRecur.Name = "btnRecur"
        Me.btnRecur.Size = New System.Drawing.Size(92, 32)
        Me.btnRecur.TabIndex = 13
        Me.btnRecur.Text = "Opakování"
        '
        'cboZdroje
        '
        Me.cboZdroje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboZdroje.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboZdroje.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboZdroje.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZdroje.Location = New System.Drawing.Point(173, 161)
        Me.cboZdroje.Name = "cboZdroje"
        Me.cboZdroje.Size = New System.Drawing.Size(513, 21)
        Me.cboZdroje.TabIndex = 9
        '
        'chkDependOnThird
        '
        Appearance20.TextHAlignAsString = "Left"
        Appearance20.TextVAlignAsString = "Middle"
        Me.chkDependOnThird.Appearance = Appearance20
        Me.chkDependOnThird.Location = New System.Drawing.Point(236, 138)
        Me.chkDependOnThird.Name = "chkDependOnThird"
        Me.chkDependOnThird.Size = New System.Drawing.Size(139, 20)
        Me.chkDependOnThird.TabIndex = 8
        Me.chkDependOnThird.Text = "Závislé na třetí straně"
        '
        'UltraLabel5
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.TextHAlignAsString = "Right"
        Appearance21.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance21
        Me.UltraLabel5.Location = New System.Drawing.Point(39, 161)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel5.TabIndex = 78
        Me.UltraLabel5.Text = "Přiděleno (osoba)"
        '
        'UltraLabel6
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance22
        Me.UltraLabel6.Location = New System.Drawing.Point(39, 90)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel6.TabIndex = 79
        Me.UltraLabel6.Text = "Skupina"
        '
        'nmDaysToDeadLine
        '
        Me.nmDaysToDeadLine.Location = New System.Drawing.Point(173, 138)
        Me.nmDaysToDeadLine.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmDaysToDeadLine.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmDaysToDeadLine.MaxValue = 1000
        Me.nmDaysToDeadLine.MinValue = 0
        Me.nmDaysToDeadLine.Name = "nmDaysToDeadLine"
        Me.nmDaysToDeadLine.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDaysToDeadLine.Size = New System.Drawing.Size(57, 21)
        Me.nmDaysToDeadLine.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmDaysToDeadLine.TabIndex = 7
        '
        'chkFinished
        '
        Appearance23.TextHAlignAsString = "Right"
        Appearance23.TextVAlignAsString = "Middle"
        Me.chkFinished.Appearance = Appearance23
        Me.chkFinished.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFinished.Location = New System.Drawing.Point(80, 210)
        Me.chkFinished.Name = "chkFinished"
        Me.chkFinished.Size = New System.Drawing.Size(87, 21)
        Me.chkFinished.TabIndex = 12
        Me.chkFinished.Text = "Dokončeno"
        '
        'dtFinished
        '
        Me.dtFinished.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFinished.Enabled = False
        Me.dtFinished.Location = New System.Drawing.Point(173, 211)
        Me.dtFinished.Name = "dtFinished"
        Me.dtFinished.Size = New System.Drawing.Size(90, 21)
        Me.dtFinished.TabIndex = 13
        Me.dtFinished.Value = Nothing
        '
        'UltraLabel8
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Appearance24.TextHAlignAsString = "Right"
        Appearance24.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance24
        Me.UltraLabel8.Location = New System.Drawing.Point(78, 138)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(89, 21)
        Me.UltraLabel8.TabIndex = 94
        Me.UltraLabel8.Text = "Max. trvání (dny)"
        '
        'dtStarted
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Me.dtStarted.Appearance = Appearance25
        Me.dtStarted.BackColor = System.Drawing.Color.White
        Me.dtStarted.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStarted.Enabled = False
        Me.dtStarted.Location = New System.Drawing.Point(173, 188)
        Me.dtStarted.Name = "dtStarted"
        Me.dtStarted.Size = New System.Drawing.Size(90, 21)
        Me.dtStarted.TabIndex = 11
        Me.dtStarted.Value = Nothing
        '
        'chkStarted
        '
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.chkStarted.Appearance = Appearance26
        Me.chkStarted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStarted.Location = New System.Drawing.Point(67, 189)
        Me.chkStarted.Name = "chkStarted"
        Me.chkStarted.Size = New System.Drawing.Size(100, 20)
        Me.chkStarted.TabIndex = 10
        Me.chkStarted.Text = "Zahájeno"
        '
        'dtBeginTask
        '
        Appearance27.FontData.SizeInPoints = 14.0!
        Me.dtBeginTask.Appearance = Appearance27
        Me.dtBeginTask.AutoSize = False
        Me.dtBeginTask.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtBeginTask.Location = New System.Drawing.Point(173, 35)
        Me.dtBeginTask.Name = "dtBeginTask"
        Me.dtBeginTask.Size = New System.Drawing.Size(133, 32)
        Me.dtBeginTask.TabIndex = 1
        Me.dtBeginTask.Value = Nothing
        '
        'lblDurationDays
        '
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Appearance28.TextHAlignAsString = "Left"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblDurationDays.Appearance = Appearance28
        Me.lblDurationDays.Location = New System.Drawing.Point(173, 235)
        Me.lblDurationDays.Name = "lblDurationDays"
        Me.lblDurationDays.Size = New System.Drawing.Size(90, 21)
        Me.lblDurationDays.TabIndex = 20
        Me.lblDurationDays.Text = "---"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.txtPoznamky)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Padding = New System.Windows.Forms.Padding(5)
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(712, 441)
        '
        'txtPoznamky
        '
        Me.txtPoznamky.AlwaysInEditMode = True
        Me.txtPoznamky.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPoznamky.Location = New System.Drawing.Point(5, 5)
        Me.txtPoznamky.Multiline = True
        Me.txtPoznamky.Name = "txtPoznamky"
        Me.txtPoznamky.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.txtPoznamky.Size = New System.Drawing.Size(702, 431)
        Me.txtPoznamky.TabIndex = 7
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CtlFilesView1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(712, 441)
        '
        'CtlFilesView1
        '
        Me.CtlFilesView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFilesView1.Location = New System.Drawing.Point(0, 0)
        Me.CtlFilesView1.Name = "CtlFilesView1"
        Me.CtlFilesView1.Size = New System.Drawing.Size(712, 441)
        Me.CtlFilesView1.TabIndex = 0
        '
        'lblPriorityFlag
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.White
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance29.TextHAlignAsString = "Center"
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblPriorityFlag.Appearance = Appearance29
        Me.lblPriorityFlag.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblPriorityFlag.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblPriorityFlag.Location = New System.Drawing.Point(133, 12)
        Me.lblPriorityFlag.Name = "lblPriorityFlag"
        Me.lblPriorityFlag.Size = New System.Drawing.Size(31, 24)
        Me.lblPriorityFlag.TabIndex = 157
        Me.lblPriorityFlag.Text = "0"
        '
        'UltraLabel13
        '
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance30
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel13.Location = New System.Drawing.Point(5, 12)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(40, 24)
        Me.UltraLabel13.TabIndex = 156
        Me.UltraLabel13.Text = "Priorita"
        '
        'tbPriority
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Appearance31.BackColor2 = System.Drawing.Color.Transparent
        Me.tbPriority.Appearance = Appearance31
        Me.tbPriority.AutoSize = False
        Me.tbPriority.BackColor = System.Drawing.Color.Transparent
        Me.tbPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.tbPriority.ButtonSettings.ButtonLocation = Infragistics.Win.UltraWinEditors.TrackBarButtonLocation.Right
        Me.tbPriority.ButtonSettings.ButtonSpacing = 0
        Me.tbPriority.ButtonSettings.ShowIncrementButtons = Infragistics.Win.DefaultableBoolean.[True]
        Me.tbPriority.ButtonSettings.ShowMinMaxButtons = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPriority.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPriority.LargeChange = 1
        Me.tbPriority.Location = New System.Drawing.Point(45, 12)
        Me.tbPriority.MaxValue = 4
        Me.tbPriority.MidpointSettings.Extent = 10
        Me.tbPriority.MidpointSettings.Location = Infragistics.Win.UltraWinEditors.TickmarkLocation.Near
        Me.tbPriority.MidpointSettings.Visible = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPriority.Name = "tbPriority"
        Me.tbPriority.Size = New System.Drawing.Size(88, 24)
        Me.tbPriority.TabIndex = 155
        Me.tbPriority.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2007
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnToProject)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 482)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1030, 49)
        Me.Panel1.TabIndex = 82
        '
        'btnToProject
        '
        Me.btnToProject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.Image = My.Resources.Resources.Document_Move_Up
        Me.btnToProject.Appearance = Appearance32
        Me.btnToProject.Location = New System.Drawing.Point(734, 12)
        Me.btnToProject.Name = "btnToProject"
        Me.btnToProject.ShowOutline = False
        Me.btnToProject.Size = New System.Drawing.Size(128, 25)
        Me.btnToProject.TabIndex = 78
        Me.btnToProject.Text = "Zařadit do projektu"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblChangedDate)
        Me.Panel3.Controls.Add(Me.UltraLabel15)
        Me.Panel3.Controls.Add(Me.lblCreatedDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(169, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(503, 48)
        Me.Panel3.TabIndex = 77
        '
        'lblChangedDate
        '
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Appearance33.TextHAlignAsString = "Left"
        Appearance33.TextVAlignAsString = "Middle"
        Me.lblChangedDate.Appearance = Appearance33
        Me.lblChangedDate.AutoSize = True
        Me.lblChangedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblChangedDate.Location = New System.Drawing.Point(32, 10)
        Me.lblChangedDate.Name = "lblChangedDate"
        Me.lblChangedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblChangedDate.TabIndex = 71
        Me.lblChangedDate.Text = "---"
        '
        'UltraLabel15
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Appearance34.ForeColor = System.Drawing.Color.DarkGray
        Appearance34.TextHAlignAsString = "Left"
        Appearance34.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance34
        Me.UltraLabel15.AutoSize = True
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel15.Location = New System.Drawing.Point(25, 10)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(7, 28)
        Me.UltraLabel15.TabIndex = 76
        Me.UltraLabel15.Text = "|"
        '
        'lblCreatedDate
        '
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Appearance35.TextHAlignAsString = "Left"
        Appearance35.TextVAlignAsString = "Middle"
        Me.lblCreatedDate.Appearance = Appearance35
        Me.lblCreatedDate.AutoSize = True
        Me.lblCreatedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCreatedDate.Location = New System.Drawing.Point(10, 10)
        Me.lblCreatedDate.Name = "lblCreatedDate"
        Me.lblCreatedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblCreatedDate.TabIndex = 75
        Me.lblCreatedDate.Text = "---"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(946, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(868, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.tbPriority)
        Me.Panel6.Controls.Add(Me.UltraLabel13)
        Me.Panel6.Controls.Add(Me.lblPriorityFlag)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(5, 12, 5, 12)
        Me.Panel6.Size = New System.Drawing.Size(169, 48)
        Me.Panel6.TabIndex = 79
        '
        'UltraLabel14
        '
        Appearance36.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance36.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel14.Appearance = Appearance36
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(1030, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = CType(1, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraSplitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter1.Location = New System.Drawing.Point(726, 0)
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 296
        Me.UltraSplitter1.Size = New System.Drawing.Size(8, 482)
        Me.UltraSplitter1.TabIndex = 157
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(716, 472)
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(5, 1)
        UltraTab5.TabPage = Me.UltraTabPageControl1
        UltraTab5.Text = "Obecné"
        UltraTab7.TabPage = Me.UltraTabPageControl4
        UltraTab7.Text = "Popis (podrobně)"
        Appearance37.Image = My.Resources.Resources.attachment_16
        UltraTab4.Appearance = Appearance37
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Přílohy"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab7, UltraTab4})
        Me.UltraTabControl1.TabSize = New System.Drawing.Size(0, 25)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(712, 441)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.UltraTabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel4.Size = New System.Drawing.Size(726, 482)
        Me.Panel4.TabIndex = 159
        '
        'CtlTasksComment1
        '
        Me.CtlTasksComment1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtlTasksComment1.Location = New System.Drawing.Point(734, 0)
        Me.CtlTasksComment1.Name = "CtlTasksComment1"
        Me.CtlTasksComment1.Size = New System.Drawing.Size(296, 482)
        Me.CtlTasksComment1.TabIndex = 156
        '
        'addFreeItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1030, 531)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.CtlTasksComment1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 500)
        Me.Name = "addFreeItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neprojektová položka"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.cboTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPlaceno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCenoveNastaveni.ResumeLayout(False)
        Me.pnCenoveNastaveni.PerformLayout()
        CType(Me.nmHodinovaSazba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtOdsouhlaseno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPlanedHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOdsouhlaseno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFakturovano, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFakturace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewInEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEventsShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDependOnThird, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDaysToDeadLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStarted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBeginTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDurationDays As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkStarted As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtStarted As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtFinished As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkFinished As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nmDaysToDeadLine As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboZdroje As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtBeginTask As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPoznamky As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPlanedHours As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkDependOnThird As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnRecur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRecurrenceInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboPartner As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CtlTasksComment1 As IxleZa.Project.ctlTasksComment
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents tbPriority As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPriorityFlag As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblChangedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCreatedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CtlFilesView1 As IxleZa.Project.ctlFilesView
    Friend WithEvents chkViewInEvents As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtEventsShow As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkPlaceno As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnToProject As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmHodinovaSazba As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents dtFakturace As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkFakturovano As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtOdsouhlaseno As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkOdsouhlaseno As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmCena As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents pnCenoveNastaveni As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboTyp As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
End Class
