<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectTasks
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Grd = New Core.IxleZaGrid()
        Me.pnTlacitka = New System.Windows.Forms.Panel()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTlacitka.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 32)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(600, 268)
        Me.Grd.TabIndex = 1
        '
        'pnTlacitka
        '
        Me.pnTlacitka.Controls.Add(Me.btnRefresh)
        Me.pnTlacitka.Controls.Add(Me.btnEdit)
        Me.pnTlacitka.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTlacitka.Location = New System.Drawing.Point(0, 0)
        Me.pnTlacitka.Name = "pnTlacitka"
        Me.pnTlacitka.Size = New System.Drawing.Size(600, 32)
        Me.pnTlacitka.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(3, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 25)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "Upravit"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(99, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 25)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "Obnovit"
        '
        'ctlProjectTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.pnTlacitka)
        Me.Name = "ctlProjectTasks"
        Me.Size = New System.Drawing.Size(600, 300)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTlacitka.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents pnTlacitka As System.Windows.Forms.Panel
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
End Class
