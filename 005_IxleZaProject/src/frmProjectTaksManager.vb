''' <summary>
''' Form whose load handler hands setup to CtlProjectTaskManager1's LoadForm.
''' </summary>
Public Class frmProjectTaksManager

    
    Private Sub frmProjectTaksManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.CtlProjectTaskManager1.LoadForm()

    End Sub
End Class
