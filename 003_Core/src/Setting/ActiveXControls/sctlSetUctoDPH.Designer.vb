Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetUctoDPH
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DphSazby1 = New DPHSazby()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DphCleneni1 = New DPHCleneni()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.set_UctoDPH_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SctlDPHPrirazeni1 = New sctlDPHPrirazeni()
        Me.UltraTabPageControl1.SuspendLayout
        Me.UltraTabPageControl2.SuspendLayout
        CType(Me.UltraTabControl1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.UltraTabControl1.SuspendLayout
        Me.set_UctoDPH_Fill_Panel.SuspendLayout
        Me.UltraTabPageControl3.SuspendLayout
        Me.SuspendLayout
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.DphSazby1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(679, 385)
        '
        'DphSazby1
        '
        Me.DphSazby1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DphSazby1.Location = New System.Drawing.Point(0, 0)
        Me.DphSazby1.Name = "DphSazby1"
        Me.DphSazby1.Size = New System.Drawing.Size(679, 385)
        Me.DphSazby1.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.DphCleneni1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(679, 385)
        '
        'DphCleneni1
        '
        Me.DphCleneni1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DphCleneni1.Location = New System.Drawing.Point(0, 0)
        Me.DphCleneni1.Name = "DphCleneni1"
        Me.DphCleneni1.Size = New System.Drawing.Size(679, 385)
        Me.DphCleneni1.TabIndex = 1
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 16)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(683, 411)
        Me.UltraTabControl1.TabIndex = 2
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Sazby DPH"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Možnosti členění DPH"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Automatické členění DPH"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(679, 385)
        '
        'set_UctoDPH_Fill_Panel
        '
        Me.set_UctoDPH_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.set_UctoDPH_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_UctoDPH_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_UctoDPH_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_UctoDPH_Fill_Panel.Name = "set_UctoDPH_Fill_Panel"
        Me.set_UctoDPH_Fill_Panel.Size = New System.Drawing.Size(707, 439)
        Me.set_UctoDPH_Fill_Panel.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.SctlDPHPrirazeni1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(679, 385)
        '
        'SctlDPHPrirazeni1
        '
        Me.SctlDPHPrirazeni1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlDPHPrirazeni1.Location = New System.Drawing.Point(0, 0)
        Me.SctlDPHPrirazeni1.Name = "SctlDPHPrirazeni1"
        Me.SctlDPHPrirazeni1.Size = New System.Drawing.Size(679, 385)
        Me.SctlDPHPrirazeni1.TabIndex = 0
        '
        'sctlSetUctoDPH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.set_UctoDPH_Fill_Panel)
        Me.Name = "sctlSetUctoDPH"
        Me.Size = New System.Drawing.Size(707, 439)
        Me.UltraTabPageControl1.ResumeLayout(false)
        Me.UltraTabPageControl2.ResumeLayout(false)
        CType(Me.UltraTabControl1,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraTabControl1.ResumeLayout(false)
        Me.set_UctoDPH_Fill_Panel.ResumeLayout(false)
        Me.UltraTabPageControl3.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents DphSazby1 As DPHSazby
    Friend WithEvents DphCleneni1 As DPHCleneni
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents set_UctoDPH_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SctlDPHPrirazeni1 As sctlDPHPrirazeni

End Class
End Namespace
