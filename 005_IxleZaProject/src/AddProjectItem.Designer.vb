<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddProjectItem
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddProjectItem))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPriorityFlag = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.tbPriority = New Infragistics.Win.UltraWinEditors.UltraTrackBar
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPoznamky = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.lblProjectName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPredecessor = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.nmDaysToDeadLine = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lblDependOnThird = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblDurationDays = New Infragistics.Win.Misc.UltraLabel
        Me.chkStarted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.dtStarted = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dtFinished = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.chkFinished = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cboZdroje = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.nmHours = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlFilesView1 = New IxleZa.Project.ctlFilesView
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnFrom = New Infragistics.Win.Misc.UltraButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblChangedDate = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCreatedDate = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.CtlTasksComment1 = New IxleZa.Project.ctlTasksComment
        Me.UltraTabPageControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPredecessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDaysToDeadLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStarted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 28)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(635, 383)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblPriorityFlag)
        Me.Panel2.Controls.Add(Me.UltraLabel13)
        Me.Panel2.Controls.Add(Me.tbPriority)
        Me.Panel2.Controls.Add(Me.UltraLabel7)
        Me.Panel2.Controls.Add(Me.cboSkupina)
        Me.Panel2.Controls.Add(Me.UltraLabel6)
        Me.Panel2.Controls.Add(Me.txtPoznamky)
        Me.Panel2.Controls.Add(Me.UltraLabel10)
        Me.Panel2.Controls.Add(Me.lblProjectName)
        Me.Panel2.Controls.Add(Me.UltraLabel9)
        Me.Panel2.Controls.Add(Me.cboPredecessor)
        Me.Panel2.Controls.Add(Me.UltraLabel8)
        Me.Panel2.Controls.Add(Me.nmDaysToDeadLine)
        Me.Panel2.Controls.Add(Me.lblDependOnThird)
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.lblDurationDays)
        Me.Panel2.Controls.Add(Me.chkStarted)
        Me.Panel2.Controls.Add(Me.dtStarted)
        Me.Panel2.Controls.Add(Me.dtFinished)
        Me.Panel2.Controls.Add(Me.chkFinished)
        Me.Panel2.Controls.Add(Me.UltraLabel5)
        Me.Panel2.Controls.Add(Me.cboZdroje)
        Me.Panel2.Controls.Add(Me.UltraLabel4)
        Me.Panel2.Controls.Add(Me.nmHours)
        Me.Panel2.Controls.Add(Me.UltraLabel3)
        Me.Panel2.Controls.Add(Me.txtNazev)
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(635, 383)
        Me.Panel2.TabIndex = 105
        '
        'lblPriorityFlag
        '
        Me.lblPriorityFlag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblPriorityFlag.Appearance = Appearance1
        Me.lblPriorityFlag.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.lblPriorityFlag.Location = New System.Drawing.Point(590, 341)
        Me.lblPriorityFlag.Name = "lblPriorityFlag"
        Me.lblPriorityFlag.Size = New System.Drawing.Size(31, 21)
        Me.lblPriorityFlag.TabIndex = 160
        Me.lblPriorityFlag.Text = "0"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance4
        Me.UltraLabel13.Location = New System.Drawing.Point(393, 340)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(63, 21)
        Me.UltraLabel13.TabIndex = 159
        Me.UltraLabel13.Text = "Priorita"
        '
        'tbPriority
        '
        Me.tbPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColor2 = System.Drawing.Color.Transparent
        Me.tbPriority.Appearance = Appearance5
        Me.tbPriority.AutoSize = False
        Me.tbPriority.BackColor = System.Drawing.Color.Transparent
        Me.tbPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.tbPriority.ButtonSettings.ButtonLocation = Infragistics.Win.UltraWinEditors.TrackBarButtonLocation.Right
        Me.tbPriority.ButtonSettings.ButtonSpacing = 0
        Me.tbPriority.ButtonSettings.ShowIncrementButtons = Infragistics.Win.DefaultableBoolean.True
        Me.tbPriority.ButtonSettings.ShowMinMaxButtons = Infragistics.Win.DefaultableBoolean.False
        Me.tbPriority.LargeChange = 1
        Me.tbPriority.Location = New System.Drawing.Point(462, 340)
        Me.tbPriority.MaxValue = 4
        Me.tbPriority.MidpointSettings.Extent = 10
        Me.tbPriority.MidpointSettings.Location = Infragistics.Win.UltraWinEditors.TickmarkLocation.NearOrRight
        Me.tbPriority.MidpointSettings.Visible = Infragistics.Win.DefaultableBoolean.False
        Me.tbPriority.Name = "tbPriority"
        Me.tbPriority.Size = New System.Drawing.Size(133, 21)
        Me.tbPriority.TabIndex = 158
        Me.tbPriority.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office
        '
        'UltraLabel7
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance2
        Me.UltraLabel7.Location = New System.Drawing.Point(-8, 53)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel7.TabIndex = 98
        Me.UltraLabel7.Text = "Predecessor"
        '
        'cboSkupina
        '
        Me.cboSkupina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSkupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboSkupina.Location = New System.Drawing.Point(164, 76)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(461, 21)
        Me.cboSkupina.TabIndex = 103
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.Location = New System.Drawing.Point(30, 74)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel6.TabIndex = 104
        Me.UltraLabel6.Text = "Skupina"
        '
        'txtPoznamky
        '
        Me.txtPoznamky.AlwaysInEditMode = True
        Me.txtPoznamky.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPoznamky.Location = New System.Drawing.Point(164, 122)
        Me.txtPoznamky.Multiline = True
        Me.txtPoznamky.Name = "txtPoznamky"
        Me.txtPoznamky.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.txtPoznamky.Size = New System.Drawing.Size(461, 132)
        Me.txtPoznamky.TabIndex = 101
        '
        'UltraLabel10
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance6
        Me.UltraLabel10.Location = New System.Drawing.Point(30, 120)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel10.TabIndex = 102
        Me.UltraLabel10.Text = "Poznámky"
        '
        'lblProjectName
        '
        Me.lblProjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblProjectName.Appearance = Appearance7
        Me.lblProjectName.Location = New System.Drawing.Point(164, 6)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(292, 21)
        Me.lblProjectName.TabIndex = 100
        Me.lblProjectName.Text = "---"
        '
        'UltraLabel9
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance8
        Me.UltraLabel9.Location = New System.Drawing.Point(30, 6)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel9.TabIndex = 99
        Me.UltraLabel9.Text = "Projekt"
        '
        'cboPredecessor
        '
        Me.cboPredecessor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPredecessor.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboPredecessor.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Glossy
        Me.cboPredecessor.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPredecessor.Location = New System.Drawing.Point(164, 53)
        Me.cboPredecessor.Name = "cboPredecessor"
        Me.cboPredecessor.Size = New System.Drawing.Size(461, 21)
        Me.cboPredecessor.TabIndex = 97
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance9
        Me.UltraLabel8.Location = New System.Drawing.Point(462, 7)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(89, 21)
        Me.UltraLabel8.TabIndex = 96
        Me.UltraLabel8.Text = "Max. trvání (dny)"
        '
        'nmDaysToDeadLine
        '
        Me.nmDaysToDeadLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nmDaysToDeadLine.Location = New System.Drawing.Point(557, 7)
        Me.nmDaysToDeadLine.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmDaysToDeadLine.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmDaysToDeadLine.MaxValue = 1000
        Me.nmDaysToDeadLine.MinValue = 0
        Me.nmDaysToDeadLine.Name = "nmDaysToDeadLine"
        Me.nmDaysToDeadLine.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDaysToDeadLine.Size = New System.Drawing.Size(68, 21)
        Me.nmDaysToDeadLine.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmDaysToDeadLine.TabIndex = 95
        '
        'lblDependOnThird
        '
        Me.lblDependOnThird.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblDependOnThird.Appearance = Appearance10
        Me.lblDependOnThird.Location = New System.Drawing.Point(164, 314)
        Me.lblDependOnThird.Name = "lblDependOnThird"
        Me.lblDependOnThird.Size = New System.Drawing.Size(135, 21)
        Me.lblDependOnThird.TabIndex = 71
        Me.lblDependOnThird.Text = "---"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.Location = New System.Drawing.Point(30, 314)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel2.TabIndex = 70
        Me.UltraLabel2.Text = "Závislé na třetí straně"
        '
        'lblDurationDays
        '
        Me.lblDurationDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblDurationDays.Appearance = Appearance13
        Me.lblDurationDays.Location = New System.Drawing.Point(164, 287)
        Me.lblDurationDays.Name = "lblDurationDays"
        Me.lblDurationDays.Size = New System.Drawing.Size(135, 21)
        Me.lblDurationDays.TabIndex = 69
        Me.lblDurationDays.Text = "---"
        '
        'chkStarted
        '
        Me.chkStarted.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.chkStarted.Appearance = Appearance11
        Me.chkStarted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStarted.Location = New System.Drawing.Point(58, 261)
        Me.chkStarted.Name = "chkStarted"
        Me.chkStarted.Size = New System.Drawing.Size(100, 20)
        Me.chkStarted.TabIndex = 67
        Me.chkStarted.Text = "Zahájeno"
        '
        'dtStarted
        '
        Me.dtStarted.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtStarted.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStarted.Enabled = False
        Me.dtStarted.Location = New System.Drawing.Point(164, 260)
        Me.dtStarted.Name = "dtStarted"
        Me.dtStarted.Size = New System.Drawing.Size(90, 21)
        Me.dtStarted.TabIndex = 68
        Me.dtStarted.Value = Nothing
        '
        'dtFinished
        '
        Me.dtFinished.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtFinished.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFinished.Enabled = False
        Me.dtFinished.Location = New System.Drawing.Point(364, 260)
        Me.dtFinished.Name = "dtFinished"
        Me.dtFinished.Size = New System.Drawing.Size(90, 21)
        Me.dtFinished.TabIndex = 65
        Me.dtFinished.Value = Nothing
        '
        'chkFinished
        '
        Me.chkFinished.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.chkFinished.Appearance = Appearance14
        Me.chkFinished.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFinished.Location = New System.Drawing.Point(258, 261)
        Me.chkFinished.Name = "chkFinished"
        Me.chkFinished.Size = New System.Drawing.Size(100, 20)
        Me.chkFinished.TabIndex = 63
        Me.chkFinished.Text = "Dokončeno"
        '
        'UltraLabel5
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.Location = New System.Drawing.Point(30, 99)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel5.TabIndex = 58
        Me.UltraLabel5.Text = "Přiděleno (osoba)"
        '
        'cboZdroje
        '
        Me.cboZdroje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboZdroje.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboZdroje.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Glossy
        Me.cboZdroje.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZdroje.Location = New System.Drawing.Point(164, 99)
        Me.cboZdroje.Name = "cboZdroje"
        Me.cboZdroje.Size = New System.Drawing.Size(461, 21)
        Me.cboZdroje.TabIndex = 57
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance16
        Me.UltraLabel4.Location = New System.Drawing.Point(5, 340)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(153, 21)
        Me.UltraLabel4.TabIndex = 56
        Me.UltraLabel4.Text = "Reálný pracovní čas (hodiny)"
        '
        'nmHours
        '
        Me.nmHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nmHours.Location = New System.Drawing.Point(164, 340)
        Me.nmHours.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmHours.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmHours.MaxValue = 1000
        Me.nmHours.MinValue = 0
        Me.nmHours.Name = "nmHours"
        Me.nmHours.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmHours.Size = New System.Drawing.Size(68, 21)
        Me.nmHours.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmHours.TabIndex = 55
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance17
        Me.UltraLabel3.Location = New System.Drawing.Point(30, 287)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel3.TabIndex = 54
        Me.UltraLabel3.Text = "Reálné trvání (dny)"
        '
        'txtNazev
        '
        Me.txtNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNazev.Location = New System.Drawing.Point(164, 30)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(461, 21)
        Me.txtNazev.TabIndex = 52
        '
        'UltraLabel1
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance18
        Me.UltraLabel1.Location = New System.Drawing.Point(30, 30)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel1.TabIndex = 53
        Me.UltraLabel1.Text = "Název"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CtlFilesView1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(635, 383)
        '
        'CtlFilesView1
        '
        Me.CtlFilesView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFilesView1.Location = New System.Drawing.Point(0, 0)
        Me.CtlFilesView1.Name = "CtlFilesView1"
        Me.CtlFilesView1.Size = New System.Drawing.Size(635, 383)
        Me.CtlFilesView1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(791, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(869, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnFrom)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 424)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(953, 49)
        Me.Panel1.TabIndex = 62
        '
        'btnFrom
        '
        Me.btnFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = Global.IxleZa.Project.My.Resources.Resources.basketremove_mini
        Me.btnFrom.Appearance = Appearance19
        Me.btnFrom.Location = New System.Drawing.Point(657, 12)
        Me.btnFrom.Name = "btnFrom"
        Me.btnFrom.ShowOutline = False
        Me.btnFrom.Size = New System.Drawing.Size(128, 25)
        Me.btnFrom.TabIndex = 79
        Me.btnFrom.Text = "Vyjmout z projektu"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblChangedDate)
        Me.Panel3.Controls.Add(Me.UltraLabel11)
        Me.Panel3.Controls.Add(Me.lblCreatedDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(516, 48)
        Me.Panel3.TabIndex = 76
        '
        'lblChangedDate
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.TextHAlignAsString = "Left"
        Appearance20.TextVAlignAsString = "Middle"
        Me.lblChangedDate.Appearance = Appearance20
        Me.lblChangedDate.AutoSize = True
        Me.lblChangedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblChangedDate.Location = New System.Drawing.Point(32, 10)
        Me.lblChangedDate.Name = "lblChangedDate"
        Me.lblChangedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblChangedDate.TabIndex = 71
        Me.lblChangedDate.Text = "---"
        '
        'UltraLabel11
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.ForeColor = System.Drawing.Color.DarkGray
        Appearance21.TextHAlignAsString = "Left"
        Appearance21.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance21
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel11.Location = New System.Drawing.Point(25, 10)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(7, 28)
        Me.UltraLabel11.TabIndex = 76
        Me.UltraLabel11.Text = "|"
        '
        'lblCreatedDate
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.TextHAlignAsString = "Left"
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblCreatedDate.Appearance = Appearance22
        Me.lblCreatedDate.AutoSize = True
        Me.lblCreatedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCreatedDate.Location = New System.Drawing.Point(10, 10)
        Me.lblCreatedDate.Name = "lblCreatedDate"
        Me.lblCreatedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblCreatedDate.TabIndex = 75
        Me.lblCreatedDate.Text = "---"
        '
        'UltraLabel14
        '
        Appearance23.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance23.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel14.Appearance = Appearance23
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(953, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraSplitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter1.Location = New System.Drawing.Point(649, 0)
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 296
        Me.UltraSplitter1.Size = New System.Drawing.Size(8, 424)
        Me.UltraSplitter1.TabIndex = 159
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.UltraTabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel4.Size = New System.Drawing.Size(649, 424)
        Me.Panel4.TabIndex = 160
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(639, 414)
        Me.UltraTabControl1.TabIndex = 158
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Obecné"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Přílohy"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl1.TabSize = New System.Drawing.Size(0, 25)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(635, 383)
        '
        'CtlTasksComment1
        '
        Me.CtlTasksComment1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtlTasksComment1.Location = New System.Drawing.Point(657, 0)
        Me.CtlTasksComment1.Name = "CtlTasksComment1"
        Me.CtlTasksComment1.Size = New System.Drawing.Size(296, 424)
        Me.CtlTasksComment1.TabIndex = 158
        '
        'AddProjectItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(953, 473)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.CtlTasksComment1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(785, 450)
        Me.Name = "AddProjectItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project item (task)"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoznamky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPredecessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDaysToDeadLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStarted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDependOnThird As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDurationDays As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkStarted As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dtStarted As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtFinished As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkFinished As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboZdroje As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmHours As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDaysToDeadLine As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPredecessor As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPoznamky As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents CtlTasksComment1 As IxleZa.Project.ctlTasksComment
    Friend WithEvents lblPriorityFlag As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPriority As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents lblChangedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCreatedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlFilesView1 As IxleZa.Project.ctlFilesView
    Friend WithEvents btnFrom As Infragistics.Win.Misc.UltraButton
End Class
