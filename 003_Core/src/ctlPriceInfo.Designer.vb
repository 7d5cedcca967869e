<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPriceInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("info")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("nastaveno")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("pouzito")
        Me.lstPriceInfo = New Infragistics.Win.UltraWinListView.UltraListView()
        CType(Me.lstPriceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstPriceInfo
        '
        Me.lstPriceInfo.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstPriceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPriceInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstPriceInfo.MainColumn.Key = "polozka"
        Me.lstPriceInfo.MainColumn.Text = "Položka"
        Me.lstPriceInfo.Name = "lstPriceInfo"
        Me.lstPriceInfo.Size = New System.Drawing.Size(535, 567)
        UltraListViewSubItemColumn1.Key = "info"
        UltraListViewSubItemColumn1.Text = "Stav"
        UltraListViewSubItemColumn2.Key = "nastaveno"
        UltraListViewSubItemColumn2.Text = "Nastaveno"
        UltraListViewSubItemColumn2.Width = 60
        UltraListViewSubItemColumn3.Key = "pouzito"
        UltraListViewSubItemColumn3.Text = "Použito"
        UltraListViewSubItemColumn3.Width = 60
        Me.lstPriceInfo.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.lstPriceInfo.TabIndex = 30
        Me.lstPriceInfo.Text = "UltraListView1"
        Me.lstPriceInfo.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstPriceInfo.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstPriceInfo.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        '
        'ctlPriceInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstPriceInfo)
        Me.Name = "ctlPriceInfo"
        Me.Size = New System.Drawing.Size(535, 567)
        CType(Me.lstPriceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPriceInfo As Infragistics.Win.UltraWinListView.UltraListView

End Class
