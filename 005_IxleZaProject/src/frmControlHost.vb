''' <summary>
''' Plain window for the 005 user controls that no form of their own hosts (project tree, my tasks);
''' the control fills the window.
''' </summary>
Public Class frmControlHost
    Inherits System.Windows.Forms.Form

    Private iHosted As Control

    Public Sub New(ByVal Hosted As Control, ByVal Caption As String)
        iHosted = Hosted
        Me.Text = Caption
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Hosted.Dock = DockStyle.Fill
        Me.Controls.Add(Hosted)
    End Sub

    Public ReadOnly Property Hosted() As Control
        Get
            Return iHosted
        End Get
    End Property

End Class
