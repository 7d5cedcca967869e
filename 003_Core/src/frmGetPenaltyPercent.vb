''' <summary>
''' Dialog whose OK and Storno buttons set DialogResult to OK or Cancel and close it, so the caller
''' can branch on the ShowDialog result.
''' </summary>
Public Class frmGetPenaltyPercent

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
