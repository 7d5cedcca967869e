<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSlectPhoneLine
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
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("800", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Linka 800", Nothing)}, Nothing)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("name")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lstLines = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkShowAllLine = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel6.SuspendLayout()
        CType(Me.lstLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkShowAllLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 371)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(333, 44)
        Me.Panel6.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(173, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "<LS:858#>"
        Me.btnOK.Text = "Uložit"
        '
        'UltraLabel7
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel7.Appearance = Appearance1
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(333, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(251, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Tag = "<LS:859#>"
        Me.btnClose.Text = "Zavřít"
        '
        'lstLines
        '
        Me.lstLines.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstLines.Dock = System.Windows.Forms.DockStyle.Fill
        UltraListViewItem1.Key = "1"
        Me.lstLines.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Appearance2.FontData.SizeInPoints = 16.0!
        Appearance2.Image = Global.Core.My.Resources.Resources.Phone
        Me.lstLines.ItemSettings.Appearance = Appearance2
        Me.lstLines.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
        Me.lstLines.Location = New System.Drawing.Point(0, 30)
        Appearance4.TextHAlignAsString = "Center"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lstLines.MainColumn.ItemAppearance = Appearance4
        Me.lstLines.MainColumn.Key = "Linka"
        Me.lstLines.MainColumn.Text = "Linka"
        Me.lstLines.MainColumn.Width = 100
        Me.lstLines.Name = "lstLines"
        Me.lstLines.Size = New System.Drawing.Size(333, 303)
        UltraListViewSubItemColumn1.Key = "name"
        UltraListViewSubItemColumn1.Text = "Název"
        UltraListViewSubItemColumn1.Width = 250
        Me.lstLines.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1})
        Me.lstLines.TabIndex = 0
        Me.lstLines.Text = "lstLines"
        Me.lstLines.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstLines.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstLines.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Me.lstLines.ViewSettingsDetails.FullRowSelect = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkShowAllLine)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(333, 30)
        Me.Panel1.TabIndex = 2
        '
        'chkShowAllLine
        '
        Me.chkShowAllLine.Location = New System.Drawing.Point(10, 5)
        Me.chkShowAllLine.Name = "chkShowAllLine"
        Me.chkShowAllLine.Size = New System.Drawing.Size(224, 20)
        Me.chkShowAllLine.TabIndex = 0
        Me.chkShowAllLine.Text = "Zobrazit všechny telefonní linky"
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Appearance6.Image = Global.Core.My.Resources.Resources.Info_161
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Top"
        Me.lblInfo.Appearance = Appearance6
        Me.lblInfo.Location = New System.Drawing.Point(7, 11)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(298, 20)
        Me.lblInfo.TabIndex = 372
        Me.lblInfo.Tag = ""
        Me.lblInfo.Text = "Aktuálně jsou zobrazené pouze nepřihlášené tel. linky"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.lblInfo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 333)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 38)
        Me.Panel2.TabIndex = 3
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(333, 1)
        Me.UltraLabel1.TabIndex = 373
        Me.UltraLabel1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmSlectPhoneLine
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(333, 415)
        Me.Controls.Add(Me.lstLines)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSlectPhoneLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výběr linky"
        Me.Panel6.ResumeLayout(False)
        CType(Me.lstLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkShowAllLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstLines As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkShowAllLine As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
End Class
