<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DMSFilesView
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
        Me.FilesDokumenty = New Core.FilesView()
        Me.SuspendLayout()
        '
        'FilesDokumenty
        '
        Me.FilesDokumenty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilesDokumenty.IDDokument = -1
        Me.FilesDokumenty.IDTypDokumentu = Global.Core.IO.Files.Enums.AttachDocType.vsechny_
        Me.FilesDokumenty.Location = New System.Drawing.Point(0, 0)
        Me.FilesDokumenty.Name = "FilesDokumenty"
        Me.FilesDokumenty.Size = New System.Drawing.Size(654, 436)
        Me.FilesDokumenty.TabIndex = 6
        '
        'DMSFilesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 436)
        Me.Controls.Add(Me.FilesDokumenty)
        Me.Name = "DMSFilesView"
        Me.Text = "DMSFilesView"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FilesDokumenty As FilesView
End Class
