Public Class UI


    ''' <summary>
    ''' False opens the form modeless; True opens it modally and blocks until it closes.
    ''' </summary>
    Public Shared Sub ShowConnectFilesManager(ByVal Dialog As Boolean)
        Dim bDialog As Boolean = True
        Dim frm As New FrmConnectFiles
        If Dialog = False Then
            frm.Show()
        ElseIf Dialog = bDialog Then
            frm.ShowDialog()
        End If
    End Sub
End Class
