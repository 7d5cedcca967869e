<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemHistoryInfo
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
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Doklad")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Datum")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("CenaMJ")
        Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Mnozstvi")
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID")
        Dim UltraListViewSubItemColumn6 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Info")
        Dim UltraListViewSubItemColumn7 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Prijemka")
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.lstItems = New Infragistics.Win.UltraWinListView.UltraListView
        Me.Panel6.SuspendLayout()
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 325)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(815, 44)
        Me.Panel6.TabIndex = 435
        '
        'UltraLabel7
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance1
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(815, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(733, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 280
        Me.BtnStorno.Tag = ""
        Me.BtnStorno.Text = "Zavřít"
        '
        'lstItems
        '
        Me.lstItems.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstItems.ItemSettings.DefaultImage = My.Resources.Resources.Document
        Me.lstItems.ItemSettings.HideSelection = False
        Me.lstItems.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.Single
        Me.lstItems.Location = New System.Drawing.Point(0, 0)
        Me.lstItems.MainColumn.Key = "Pohyb"
        Me.lstItems.MainColumn.Text = "Pohyb"
        Me.lstItems.MainColumn.VisiblePositionInDetailsView = 0
        Me.lstItems.MainColumn.Width = 80
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(815, 325)
        UltraListViewSubItemColumn1.Key = "Doklad"
        UltraListViewSubItemColumn1.Text = "Doklad"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn1.Width = 120
        UltraListViewSubItemColumn2.Key = "Datum"
        UltraListViewSubItemColumn2.Text = "Datum"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn2.Width = 80
        UltraListViewSubItemColumn3.Key = "CenaMJ"
        UltraListViewSubItemColumn3.Text = "Cena za MJ"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 5
        UltraListViewSubItemColumn3.Width = 80
        UltraListViewSubItemColumn4.Key = "Mnozstvi"
        UltraListViewSubItemColumn4.Text = "Množství"
        UltraListViewSubItemColumn4.VisiblePositionInDetailsView = 4
        UltraListViewSubItemColumn4.Width = 60
        UltraListViewSubItemColumn5.Key = "ID"
        UltraListViewSubItemColumn5.Text = "ID"
        UltraListViewSubItemColumn5.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn5.VisiblePositionInDetailsView = 6
        UltraListViewSubItemColumn6.Key = "Info"
        UltraListViewSubItemColumn6.Text = "Info"
        UltraListViewSubItemColumn6.VisiblePositionInDetailsView = 7
        UltraListViewSubItemColumn6.Width = 200
        UltraListViewSubItemColumn7.Key = "Prijemka"
        UltraListViewSubItemColumn7.Text = "Příjemka/výdejka"
        UltraListViewSubItemColumn7.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn7.Width = 120
        Me.lstItems.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5, UltraListViewSubItemColumn6, UltraListViewSubItemColumn7})
        Me.lstItems.TabIndex = 436
        Me.lstItems.Text = "UltraListView1"
        Me.lstItems.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstItems.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstItems.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Me.lstItems.ViewSettingsDetails.FullRowSelect = True
        '
        'frmItemHistoryInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(815, 369)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.Panel6)
        Me.Name = "frmItemHistoryInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmItemInfo"
        Me.Panel6.ResumeLayout(False)
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstItems As Infragistics.Win.UltraWinListView.UltraListView
End Class
