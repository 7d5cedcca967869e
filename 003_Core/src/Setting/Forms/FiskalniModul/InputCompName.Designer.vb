Namespace Setting.Forms.FiskalniModul
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputCompName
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
        Me.txtComputerName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnCopy = New Infragistics.Win.Misc.UltraButton()
        Me.btnStorno = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtComputerName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtComputerName
        '
        Me.txtComputerName.Location = New System.Drawing.Point(12, 34)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(284, 21)
        Me.txtComputerName.TabIndex = 0
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(140, 118)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Text = "Kopírovat"
        '
        'btnStorno
        '
        Me.btnStorno.Location = New System.Drawing.Point(221, 118)
        Me.btnStorno.Name = "btnStorno"
        Me.btnStorno.Size = New System.Drawing.Size(75, 23)
        Me.btnStorno.TabIndex = 2
        Me.btnStorno.Text = "Storno"
        '
        'InputCompName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(310, 150)
        Me.Controls.Add(Me.btnStorno)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.txtComputerName)
        Me.Name = "InputCompName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zadejte název počítače "
        CType(Me.txtComputerName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtComputerName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnCopy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStorno As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
