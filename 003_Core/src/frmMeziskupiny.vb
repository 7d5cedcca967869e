' Form hosting CtlMeziskupiny1, whose Nacist runs at construction; the cancel button closes it.
Imports Core.Tools

Public Class frmMeziskupiny

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, which creates the control.
        CtlMeziskupiny1.Nacist()

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.None
        Me.Close()
    End Sub

    
End Class
