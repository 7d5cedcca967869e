''' <summary>
''' StartIndicator starts UA1 and stores its flag in iAllowCancel, which picks the layout: UA1 alone
''' at 6 pixels high, or UltraLabel1 alone at 22. The Resize handler reads that field to keep the
''' height fixed.
''' </summary>
Public Class IxlezaGridProgressMini

    Public Event OnCancelClick()

    ''' <summary>
    ''' Defaults to False, so resizes before StartIndicator keep the 22-pixel height.
    ''' </summary>
    Private iAllowCancel As Boolean = False
    Public Sub StartIndicator(ByVal AllowCancel As Boolean)

        Me.UA1.Start(True)

        iAllowCancel = AllowCancel

        If AllowCancel Then
            Me.UA1.Visible = True
            Me.UltraLabel1.Visible = False
            Me.Padding = New System.Windows.Forms.Padding(0)
            Me.Height = 6

        Else
            Me.UA1.Visible = False
            Me.UltraLabel1.Visible = True
            Me.Padding = New System.Windows.Forms.Padding(0)
            Me.Height = 22
        End If


    End Sub
    Public Sub StopIndicator()

        ' Only UA1 is stopped; the layout and iAllowCancel stay as StartIndicator left them.
        Me.UA1.Stop()

    End Sub

    Private Sub IxlezaGridProgressMini_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If iAllowCancel Then
            Me.Height = 6
        Else
            Me.Height = 22
        End If
    End Sub


End Class
