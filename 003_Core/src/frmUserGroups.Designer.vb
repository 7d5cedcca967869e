<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserGroups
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
        Me.SctlSkupinyUzivatelu1 = New Core.Uzivatele.Setting.ActiveXControls.sctlSkupinyUzivatelu
        Me.SuspendLayout()
        '
        'SctlSkupinyUzivatelu1
        '
        Me.SctlSkupinyUzivatelu1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlSkupinyUzivatelu1.Location = New System.Drawing.Point(0, 0)
        Me.SctlSkupinyUzivatelu1.Name = "SctlSkupinyUzivatelu1"
        Me.SctlSkupinyUzivatelu1.Size = New System.Drawing.Size(498, 441)
        Me.SctlSkupinyUzivatelu1.TabIndex = 0
        '
        'frmUserGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 441)
        Me.Controls.Add(Me.SctlSkupinyUzivatelu1)
        Me.Name = "frmUserGroups"
        Me.Text = "Skupiny uživatelů"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SctlSkupinyUzivatelu1 As Core.Uzivatele.Setting.ActiveXControls.sctlSkupinyUzivatelu

End Class
