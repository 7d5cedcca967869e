Public Class frmCenoveOblasti


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        CtlCenoveOblasti1.Nacist()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' The close button reports OK to callers, not the Cancel set in the designer.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
