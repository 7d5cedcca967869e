''' <summary>
''' On load, this form asks its CtlProjectsView1 control to fill itself through LoadForm.
''' </summary>
Public Class frmProjectGrid

    Private Sub frmProjectGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtlProjectsView1.LoadForm()

    End Sub
End Class
