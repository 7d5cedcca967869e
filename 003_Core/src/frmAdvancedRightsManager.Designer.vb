<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedRightsManager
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewGroup1 As Infragistics.Win.UltraWinListView.UltraListViewGroup = New Infragistics.Win.UltraWinListView.UltraListViewGroup()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewGroup2 As Infragistics.Win.UltraWinListView.UltraListViewGroup = New Infragistics.Win.UltraWinListView.UltraListViewGroup()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Karel", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(True, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(True, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), Nothing, Nothing}, Nothing)
        Dim UltraListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Milan", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), Nothing, Nothing}, Nothing)
        Dim UltraListViewItem3 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Petr", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), Nothing, Nothing}, Nothing)
        Dim UltraListViewItem4 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("ddd", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), Nothing, Nothing}, Nothing)
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Open")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Edit")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Export")
        Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Delegate")
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Date")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lstUsers = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.nmMinutes = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.dtRestriction = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.nmHour = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.chkRestriction = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDelegate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkExport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOpen = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.IxlezaCaption1 = New Core.IxlezaCaption()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.nmMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDelegate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstUsers
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Me.lstUsers.Appearance = Appearance7
        Me.lstUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstUsers.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstUsers.GroupHeaderMargins.Bottom = 15
        Me.lstUsers.GroupHeaderMargins.Left = 15
        Me.lstUsers.GroupHeaderMargins.Right = 15
        Me.lstUsers.GroupHeaderMargins.Top = 15
        Appearance5.Image = Global.Core.My.Resources.Resources.Business_User_Blue_Male
        UltraListViewGroup1.Appearance = Appearance5
        UltraListViewGroup1.Key = "USERS"
        UltraListViewGroup1.Text = "Uživatelé"
        Appearance1.Image = Global.Core.My.Resources.Resources.Business_Meeting_Black_Male_Blue_Female
        UltraListViewGroup2.Appearance = Appearance1
        UltraListViewGroup2.Key = "GROUPS"
        UltraListViewGroup2.Text = "Skupiny"
        Me.lstUsers.Groups.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewGroup() {UltraListViewGroup1, UltraListViewGroup2})
        UltraListViewItem1.Key = "1"
        UltraListViewItem2.Key = "2"
        UltraListViewItem3.Key = "3"
        UltraListViewItem4.Key = "4"
        Me.lstUsers.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1, UltraListViewItem2, UltraListViewItem3, UltraListViewItem4})
        Me.lstUsers.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstUsers.ItemSettings.DefaultImage = Global.Core.My.Resources.Resources.Business_Man_Blue
        Me.lstUsers.ItemSettings.HideSelection = False
        Me.lstUsers.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.Extended
        Me.lstUsers.Location = New System.Drawing.Point(0, 46)
        Me.lstUsers.MainColumn.DataType = GetType(String)
        Me.lstUsers.Margin = New System.Windows.Forms.Padding(15)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(675, 447)
        UltraListViewSubItemColumn1.Key = "Open"
        UltraListViewSubItemColumn1.Text = "Otevřít (spustit)"
        UltraListViewSubItemColumn2.Key = "Edit"
        UltraListViewSubItemColumn2.Text = "Editovat (upravit)"
        UltraListViewSubItemColumn3.Key = "Export"
        UltraListViewSubItemColumn3.Text = "Exportovat/tisknout"
        UltraListViewSubItemColumn4.Key = "Delegate"
        UltraListViewSubItemColumn4.Text = "Přidělit"
        UltraListViewSubItemColumn5.Key = "Date"
        UltraListViewSubItemColumn5.Text = "Omezení do"
        Me.lstUsers.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5})
        Me.lstUsers.TabIndex = 0
        Me.lstUsers.Text = "LstUsers"
        Me.lstUsers.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstUsers.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstUsers.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.lstUsers.ViewSettingsDetails.FullRowSelect = True
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.ContentPadding.Bottom = 10
        Me.UltraGroupBox1.ContentPadding.Left = 10
        Me.UltraGroupBox1.ContentPadding.Right = 10
        Me.UltraGroupBox1.ContentPadding.Top = 10
        Me.UltraGroupBox1.Controls.Add(Me.nmMinutes)
        Me.UltraGroupBox1.Controls.Add(Me.dtRestriction)
        Me.UltraGroupBox1.Controls.Add(Me.nmHour)
        Me.UltraGroupBox1.Controls.Add(Me.chkRestriction)
        Me.UltraGroupBox1.Controls.Add(Me.chkDelegate)
        Me.UltraGroupBox1.Controls.Add(Me.chkExport)
        Me.UltraGroupBox1.Controls.Add(Me.chkEdit)
        Me.UltraGroupBox1.Controls.Add(Me.chkOpen)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(693, 52)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(305, 242)
        Me.UltraGroupBox1.TabIndex = 369
        Me.UltraGroupBox1.Tag = "<LS:2995#>"
        Me.UltraGroupBox1.Text = "Nastavení oprávnění"
        '
        'nmMinutes
        '
        Me.nmMinutes.FormatString = "#00"
        Me.nmMinutes.Location = New System.Drawing.Point(239, 176)
        Me.nmMinutes.MaskInput = "nn"
        Me.nmMinutes.MaxValue = 59
        Me.nmMinutes.MinValue = 0
        Me.nmMinutes.Name = "nmMinutes"
        Me.nmMinutes.Size = New System.Drawing.Size(47, 21)
        Me.nmMinutes.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmMinutes.TabIndex = 374
        '
        'dtRestriction
        '
        Me.dtRestriction.Enabled = False
        Me.dtRestriction.FormatString = "dd.MM.yyyy"
        Me.dtRestriction.Location = New System.Drawing.Point(99, 176)
        Me.dtRestriction.Name = "dtRestriction"
        Me.dtRestriction.Size = New System.Drawing.Size(91, 21)
        Me.dtRestriction.TabIndex = 4
        '
        'nmHour
        '
        Me.nmHour.FormatString = "#00"
        Me.nmHour.Location = New System.Drawing.Point(191, 176)
        Me.nmHour.MaskInput = "nn"
        Me.nmHour.MaxValue = 23
        Me.nmHour.MinValue = 0
        Me.nmHour.Name = "nmHour"
        Me.nmHour.Size = New System.Drawing.Size(47, 21)
        Me.nmHour.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmHour.TabIndex = 373
        '
        'chkRestriction
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.chkRestriction.Appearance = Appearance19
        Me.chkRestriction.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRestriction.Location = New System.Drawing.Point(8, 176)
        Me.chkRestriction.Name = "chkRestriction"
        Me.chkRestriction.Size = New System.Drawing.Size(85, 21)
        Me.chkRestriction.TabIndex = 5
        Me.chkRestriction.Tag = "<LS:3000#>"
        Me.chkRestriction.Text = "Omezit do"
        '
        'chkDelegate
        '
        Me.chkDelegate.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkDelegate.Location = New System.Drawing.Point(13, 116)
        Me.chkDelegate.Name = "chkDelegate"
        Me.chkDelegate.Size = New System.Drawing.Size(279, 30)
        Me.chkDelegate.TabIndex = 3
        Me.chkDelegate.Tag = "<LS:2999#>"
        Me.chkDelegate.Text = "Přidělit oprávnění jiné osobě"
        '
        'chkExport
        '
        Me.chkExport.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkExport.Location = New System.Drawing.Point(13, 86)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(279, 30)
        Me.chkExport.TabIndex = 2
        Me.chkExport.Tag = "<LS:2998#>"
        Me.chkExport.Text = "Exportovat/vytisknout"
        '
        'chkEdit
        '
        Me.chkEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkEdit.Location = New System.Drawing.Point(13, 56)
        Me.chkEdit.Name = "chkEdit"
        Me.chkEdit.Size = New System.Drawing.Size(279, 30)
        Me.chkEdit.TabIndex = 1
        Me.chkEdit.Tag = "<LS:2997#>"
        Me.chkEdit.Text = "Editovat (upravit)"
        '
        'chkOpen
        '
        Me.chkOpen.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkOpen.Location = New System.Drawing.Point(13, 26)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(279, 30)
        Me.chkOpen.TabIndex = 0
        Me.chkOpen.Tag = "<LS:2996#>"
        Me.chkOpen.Text = "Otevřít (spustit)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 493)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1014, 44)
        Me.Panel1.TabIndex = 371
        '
        'UltraLabel3
        '
        Appearance15.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance15.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel3.Appearance = Appearance15
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(1014, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(932, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:3002#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance16
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(854, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Tag = "<LS:3001#>"
        Me.BtnOK.Text = "Uložit"
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.Always
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(675, 46)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 447)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel2, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel2.TabIndex = 372
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Oprávnění"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 5, 15, 17, 49, 55, 982)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 5, 15, 17, 49, 55, 982)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Popis aktualniho panelu"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.GridLayout.Grid = Nothing
        Me.IxlezaCaption1.GridLayout.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.IxlezaCaption1.GridLayout.HiddenColumns = ""
        Me.IxlezaCaption1.Image = Global.Core.My.Resources.Resources.Secure2
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(1014, 46)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 373
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'frmAdvancedRightsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 537)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lstUsers)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedRightsManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Nastavení oprávnění (rozšířený režim)"
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.nmMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDelegate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstUsers As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkDelegate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEdit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOpen As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkRestriction As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtRestriction As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents nmHour As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmMinutes As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
End Class
