' Modal prompt for a computer name: Copy stores the text box value in ComputerName and closes with
' OK, while Storno closes with Cancel and leaves ComputerName as it was, so callers should read it
' only after OK.
Namespace Setting.Forms.FiskalniModul
Public Class InputCompName


    Private iCompName As String
    Public Property ComputerName() As String
        Get
            Return iCompName
        End Get
        Set(ByVal value As String)
            iCompName = value
        End Set
    End Property

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Me.ComputerName = Me.txtComputerName.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
