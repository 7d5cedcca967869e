<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editProject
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
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Get")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboPartner = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.chkInterni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.dtStart = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.dtFinished = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblPercentFinished = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblTemplateName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lstUsers = New Infragistics.Win.UltraWinListView.UltraListView
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.cboPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInterni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.cboPartner)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl1.Controls.Add(Me.chkInterni)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.dtStart)
        Me.UltraTabPageControl1.Controls.Add(Me.txtNazev)
        Me.UltraTabPageControl1.Controls.Add(Me.dtFinished)
        Me.UltraTabPageControl1.Controls.Add(Me.cboSkupina)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPercentFinished)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl1.Controls.Add(Me.txtPopis)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.lblTemplateName)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(552, 336)
        '
        'cboPartner
        '
        Me.cboPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPartner.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance8.Image = My.Resources.Resources.Options_16
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        editorButton1.Appearance = Appearance8
        editorButton1.Key = "Get"
        Me.cboPartner.ButtonsRight.Add(editorButton1)
        Me.cboPartner.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.cboPartner.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPartner.Location = New System.Drawing.Point(142, 18)
        Me.cboPartner.Name = "cboPartner"
        Me.cboPartner.Size = New System.Drawing.Size(388, 21)
        Me.cboPartner.TabIndex = 155
        '
        'UltraLabel12
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance6
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel12.TabIndex = 156
        Me.UltraLabel12.Text = "Zákazník/partner"
        '
        'chkInterni
        '
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Middle"
        Me.chkInterni.Appearance = Appearance10
        Me.chkInterni.BackColor = System.Drawing.Color.Transparent
        Me.chkInterni.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInterni.Location = New System.Drawing.Point(142, 283)
        Me.chkInterni.Name = "chkInterni"
        Me.chkInterni.Size = New System.Drawing.Size(206, 20)
        Me.chkInterni.TabIndex = 49
        Me.chkInterni.Text = "Interní projekt"
        '
        'UltraLabel3
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance14
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 45)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel3.TabIndex = 38
        Me.UltraLabel3.Text = "Typ projektu"
        '
        'UltraLabel1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel1.TabIndex = 30
        Me.UltraLabel1.Text = "Název"
        '
        'dtStart
        '
        Me.dtStart.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStart.Location = New System.Drawing.Point(142, 193)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(90, 21)
        Me.dtStart.TabIndex = 48
        Me.dtStart.Value = Nothing
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(142, 72)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(388, 21)
        Me.txtNazev.TabIndex = 29
        '
        'dtFinished
        '
        Me.dtFinished.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFinished.Location = New System.Drawing.Point(142, 217)
        Me.dtFinished.Name = "dtFinished"
        Me.dtFinished.Size = New System.Drawing.Size(90, 21)
        Me.dtFinished.TabIndex = 47
        Me.dtFinished.Value = Nothing
        '
        'cboSkupina
        '
        Me.cboSkupina.Location = New System.Drawing.Point(142, 95)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(388, 21)
        Me.cboSkupina.TabIndex = 31
        '
        'lblPercentFinished
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblPercentFinished.Appearance = Appearance1
        Me.lblPercentFinished.Location = New System.Drawing.Point(142, 240)
        Me.lblPercentFinished.Name = "lblPercentFinished"
        Me.lblPercentFinished.Size = New System.Drawing.Size(298, 21)
        Me.lblPercentFinished.TabIndex = 45
        Me.lblPercentFinished.Text = "---"
        '
        'UltraLabel6
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance11
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 95)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel6.TabIndex = 32
        Me.UltraLabel6.Text = "Skupina"
        '
        'UltraLabel10
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance12
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 240)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel10.TabIndex = 44
        Me.UltraLabel10.Text = "Hotovo (%)"
        '
        'UltraLabel2
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 118)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel2.TabIndex = 34
        Me.UltraLabel2.Text = "Popis"
        '
        'UltraLabel8
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance3
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 217)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel8.TabIndex = 42
        Me.UltraLabel8.Text = "Datum ukončení"
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(142, 118)
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(388, 70)
        Me.txtPopis.TabIndex = 33
        '
        'UltraLabel5
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 194)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel5.TabIndex = 40
        Me.UltraLabel5.Text = "Datum zahájení"
        '
        'lblTemplateName
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblTemplateName.Appearance = Appearance15
        Me.lblTemplateName.Location = New System.Drawing.Point(142, 45)
        Me.lblTemplateName.Name = "lblTemplateName"
        Me.lblTemplateName.Size = New System.Drawing.Size(388, 21)
        Me.lblTemplateName.TabIndex = 39
        Me.lblTemplateName.Text = "---"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lstUsers)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(552, 336)
        '
        'lstUsers
        '
        Me.lstUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstUsers.Location = New System.Drawing.Point(0, 0)
        Me.lstUsers.MainColumn.Key = "UserName"
        Me.lstUsers.MainColumn.Text = "Uživatelé (povolit/zakázat)"
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(552, 336)
        Me.lstUsers.TabIndex = 56
        Me.lstUsers.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.lstUsers.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstUsers.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstUsers.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(482, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 372)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(566, 49)
        Me.Panel1.TabIndex = 37
        '
        'UltraLabel14
        '
        Appearance13.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel14.Appearance = Appearance13
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(566, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(404, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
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
        Me.UltraTabControl1.Size = New System.Drawing.Size(556, 362)
        Me.UltraTabControl1.TabIndex = 50
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Obecné informace"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Sdílení"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(552, 336)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraTabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(566, 372)
        Me.Panel2.TabIndex = 51
        '
        'editProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 421)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "editProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit project"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.cboPartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInterni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTemplateName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPercentFinished As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtFinished As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtStart As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lstUsers As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents chkInterni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboPartner As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
End Class
