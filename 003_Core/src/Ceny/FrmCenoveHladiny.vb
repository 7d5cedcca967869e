Namespace Ceny
Public Class FrmCenoveHladiny


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Seznam_CenoveHladiny1.Nacist()

    End Sub


    Private Sub BtnStorno_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Replaces the button's Cancel result, so closing or Escape both return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
