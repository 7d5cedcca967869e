<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlChipCard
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
        Me.TxtCardCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.TxtCardCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtCardCode
        '
        Me.TxtCardCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtCardCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCardCode.Location = New System.Drawing.Point(0, 0)
        Me.TxtCardCode.Name = "TxtCardCode"
        Me.TxtCardCode.Size = New System.Drawing.Size(321, 19)
        Me.TxtCardCode.TabIndex = 1
        '
        'ctlChipCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TxtCardCode)
        Me.Name = "ctlChipCard"
        Me.Size = New System.Drawing.Size(321, 69)
        CType(Me.TxtCardCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCardCode As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
