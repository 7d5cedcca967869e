<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Prehled_Zmeny
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Prehled_Zmeny))
      Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
      Me.Panel1 = New System.Windows.Forms.Panel
      CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Grd
      '
      Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
      UltraGridBand5.ColHeadersVisible = False
      UltraGridBand5.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
      UltraGridBand5.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
      Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
      Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
      Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
      Me.Grd.DisplayLayout.InterBandSpacing = 10
      Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
      Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
      Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Grd.Location = New System.Drawing.Point(0, 0)
      Me.Grd.Name = "Grd"
      Me.Grd.Size = New System.Drawing.Size(504, 236)
      Me.Grd.TabIndex = 197
      Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
      '
      'Panel1
      '
      Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.Panel1.Location = New System.Drawing.Point(0, 236)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(504, 26)
      Me.Panel1.TabIndex = 198
      '
      'Synaptic_Prehled_Zmeny
      '
      Me.Controls.Add(Me.Grd)
      Me.Controls.Add(Me.Panel1)
      Me.Name = "Synaptic_Prehled_Zmeny"
      Me.Size = New System.Drawing.Size(504, 262)
      CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
