<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmEmailInfo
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
        Dim UltraLabel14_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("email")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pgSend = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.pnFilterBrands = New System.Windows.Forms.Panel
        Me.lstUsers = New Infragistics.Win.UltraWinListView.UltraListView
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnOrigRecipients = New Infragistics.Win.Misc.UltraButton
        Me.chkSaveSetting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnFilterBrands_UnCheckAll = New Infragistics.Win.Misc.UltraButton
        Me.btnFilterBrands_CheckAll = New Infragistics.Win.Misc.UltraButton
        Me.Panel1.SuspendLayout()
        Me.pnFilterBrands.SuspendLayout()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.chkSaveSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pgSend)
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 409)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(571, 49)
        Me.Panel1.TabIndex = 83
        '
        'pgSend
        '
        Me.pgSend.Location = New System.Drawing.Point(12, 12)
        Me.pgSend.Name = "pgSend"
        Me.pgSend.Size = New System.Drawing.Size(298, 25)
        Me.pgSend.TabIndex = 10
        Me.pgSend.Text = "[Formatted]"
        Me.pgSend.Visible = False
        '
        'UltraLabel14
        '
        UltraLabel14_Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraLabel14_Appearance.BackColor2 = System.Drawing.Color.SteelBlue
        UltraLabel14_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel14.Appearance = UltraLabel14_Appearance
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(571, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(487, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Neodesílat"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(409, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Odeslat"
        '
        'pnFilterBrands
        '
        Me.pnFilterBrands.BackColor = System.Drawing.Color.White
        Me.pnFilterBrands.Controls.Add(Me.lstUsers)
        Me.pnFilterBrands.Controls.Add(Me.IxlezaCaption1)
        Me.pnFilterBrands.Controls.Add(Me.Panel4)
        Me.pnFilterBrands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnFilterBrands.Location = New System.Drawing.Point(0, 0)
        Me.pnFilterBrands.Name = "pnFilterBrands"
        Me.pnFilterBrands.Padding = New System.Windows.Forms.Padding(1)
        Me.pnFilterBrands.Size = New System.Drawing.Size(571, 409)
        Me.pnFilterBrands.TabIndex = 84
        '
        'lstUsers
        '
        Me.lstUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstUsers.ItemSettings.DefaultImage = My.Resources.Resources.Business_Man_Blue1
        Me.lstUsers.Location = New System.Drawing.Point(1, 49)
        Me.lstUsers.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Me.lstUsers.MainColumn.Text = "Uživatel"
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(569, 333)
        UltraListViewSubItemColumn1.Key = "email"
        Appearance2.ForeColor = System.Drawing.Color.Gray
        Appearance2.TextHAlignAsString = "Left"
        UltraListViewSubItemColumn1.SubItemAppearance = Appearance2
        UltraListViewSubItemColumn1.Text = "Emailová adresa"
        UltraListViewSubItemColumn1.Width = 250
        Me.lstUsers.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1})
        Me.lstUsers.TabIndex = 17
        Me.lstUsers.Text = "UltraListView1"
        Me.lstUsers.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstUsers.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.None
        Me.lstUsers.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstUsers.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Me.lstUsers.ViewSettingsDetails.FullRowSelect = True
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Informovat emailem"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 9, 14, 21, 41, 32, 987)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 9, 14, 21, 41, 32, 987)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Seznam uživatelů, kteří budou emailem informováni o změně stavu položky"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Email_Send_to_Many_Blue
        Me.IxlezaCaption1.Location = New System.Drawing.Point(1, 1)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(569, 48)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 18
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = True
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.btnOrigRecipients)
        Me.Panel4.Controls.Add(Me.chkSaveSetting)
        Me.Panel4.Controls.Add(Me.btnFilterBrands_UnCheckAll)
        Me.Panel4.Controls.Add(Me.btnFilterBrands_CheckAll)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(1, 382)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel4.Size = New System.Drawing.Size(569, 26)
        Me.Panel4.TabIndex = 0
        '
        'btnOrigRecipients
        '
        Me.btnOrigRecipients.AutoSize = True
        Me.btnOrigRecipients.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnOrigRecipients.Enabled = False
        Me.btnOrigRecipients.Location = New System.Drawing.Point(52, 2)
        Me.btnOrigRecipients.Name = "btnOrigRecipients"
        Me.btnOrigRecipients.Size = New System.Drawing.Size(97, 22)
        Me.btnOrigRecipients.TabIndex = 5
        Me.btnOrigRecipients.Text = "Původní příjemci"
        '
        'chkSaveSetting
        '
        Me.chkSaveSetting.AutoSize = True
        Me.chkSaveSetting.Checked = True
        Me.chkSaveSetting.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveSetting.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkSaveSetting.Location = New System.Drawing.Point(336, 2)
        Me.chkSaveSetting.Name = "chkSaveSetting"
        Me.chkSaveSetting.Size = New System.Drawing.Size(231, 22)
        Me.chkSaveSetting.TabIndex = 4
        Me.chkSaveSetting.Text = "Uložit nastavení příjemců pro tuto položku"
        '
        'btnFilterBrands_UnCheckAll
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.FontData.SizeInPoints = 10.0!
        Me.btnFilterBrands_UnCheckAll.Appearance = Appearance3
        Me.btnFilterBrands_UnCheckAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFilterBrands_UnCheckAll.Location = New System.Drawing.Point(27, 2)
        Me.btnFilterBrands_UnCheckAll.Name = "btnFilterBrands_UnCheckAll"
        Me.btnFilterBrands_UnCheckAll.Size = New System.Drawing.Size(25, 22)
        Me.btnFilterBrands_UnCheckAll.TabIndex = 3
        Me.btnFilterBrands_UnCheckAll.Text = "-"
        '
        'btnFilterBrands_CheckAll
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Tahoma"
        Appearance1.FontData.SizeInPoints = 10.0!
        Me.btnFilterBrands_CheckAll.Appearance = Appearance1
        Me.btnFilterBrands_CheckAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFilterBrands_CheckAll.Location = New System.Drawing.Point(2, 2)
        Me.btnFilterBrands_CheckAll.Name = "btnFilterBrands_CheckAll"
        Me.btnFilterBrands_CheckAll.Size = New System.Drawing.Size(25, 22)
        Me.btnFilterBrands_CheckAll.TabIndex = 2
        Me.btnFilterBrands_CheckAll.Text = "+"
        '
        'frmConfirmEmailInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(571, 458)
        Me.Controls.Add(Me.pnFilterBrands)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConfirmEmailInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Příjemci emailu"
        Me.Panel1.ResumeLayout(False)
        Me.pnFilterBrands.ResumeLayout(False)
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.chkSaveSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnFilterBrands As System.Windows.Forms.Panel
    Friend WithEvents lstUsers As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnFilterBrands_UnCheckAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilterBrands_CheckAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents pgSend As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents chkSaveSetting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnOrigRecipients As Infragistics.Win.Misc.UltraButton
End Class
