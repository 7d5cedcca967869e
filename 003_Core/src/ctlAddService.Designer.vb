<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAddService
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Popis")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Cena")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lstSluzby = New Infragistics.Win.UltraWinListView.UltraListView
        CType(Me.lstSluzby, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstSluzby
        '
        Me.lstSluzby.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstSluzby.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSluzby.Location = New System.Drawing.Point(0, 0)
        Appearance1.FontData.BoldAsString = "True"
        Me.lstSluzby.MainColumn.ItemAppearance = Appearance1
        Me.lstSluzby.MainColumn.Text = "Kód"
        Me.lstSluzby.MainColumn.Width = 110
        Me.lstSluzby.Name = "lstSluzby"
        Me.lstSluzby.Size = New System.Drawing.Size(448, 284)
        UltraListViewSubItemColumn1.Key = "Popis"
        UltraListViewSubItemColumn1.Text = "Název"
        UltraListViewSubItemColumn1.Width = 250
        UltraListViewSubItemColumn2.Key = "Cena"
        Appearance2.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn2.SubItemAppearance = Appearance2
        UltraListViewSubItemColumn2.Text = "Cena (bez DPH)"
        UltraListViewSubItemColumn2.Width = 110
        Me.lstSluzby.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2})
        Me.lstSluzby.TabIndex = 0
        Me.lstSluzby.Text = "UltraListView1"
        Me.lstSluzby.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstSluzby.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstSluzby.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstSluzby.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.lstSluzby.ViewSettingsDetails.FullRowSelect = True
        '
        'ctlAddService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstSluzby)
        Me.Name = "ctlAddService"
        Me.Size = New System.Drawing.Size(448, 284)
        CType(Me.lstSluzby, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstSluzby As Infragistics.Win.UltraWinListView.UltraListView

End Class
