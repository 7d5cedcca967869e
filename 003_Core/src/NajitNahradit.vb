''' <summary>
''' A dialog whose BtnOK and BtnStorno buttons set DialogResult to OK or Cancel and then close it,
''' so the caller can read that result.
''' </summary>
Public Class NajitNahradit

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
