''' <summary>
''' When the form loads, it calls LoadForm on its embedded CtlProjectResources1 control, passing -1.
''' </summary>
Public Class frmProjectUsers

    Private Sub frmProjectResources_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtlProjectResources1.LoadForm(-1)
    End Sub
End Class
