''' <summary>
''' On load, this form asks its CtlProjectCurrentTasks1 control to fill itself through LoadForm.
''' </summary>
Public Class frmProjectTasks

    Private Sub frmProjectTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CtlProjectCurrentTasks1.LoadForm()
    End Sub
End Class
