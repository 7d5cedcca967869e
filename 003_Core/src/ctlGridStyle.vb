''' <summary>
''' When loaded, the control docks to its container's top edge, with its height capped at 18 pixels
''' and its width at 2000.
''' </summary>
Public Class ctlGridStyle

    Private Sub ctlGridStyle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Dock = DockStyle.Top
            Me.MaximumSize = New Size(2000, 18)
        Catch ex As Exception

        End Try
    End Sub
End Class
