' Shows one process manager window, and makes a new form when there is none yet or the old one was
' closed and disposed.
Namespace NETCore.ThreadProcessing
    Public Class UI


        Public Shared Sub ShowProcessManager()
            If ProcessManagerForm Is Nothing Then ProcessManagerForm = New frmProcessManager
            If ProcessManagerForm.IsDisposed Then ProcessManagerForm = New frmProcessManager

            ProcessManagerForm.Show()
            ProcessManagerForm.BringToFront()
        End Sub

    End Class

End Namespace
