' Used by its callers (Setting.frmNastaveni, section OS_Tasks): the shared scheduled tasks (GLOBAL_Tasks rows, the same rows Add_SharedTask edits).
Namespace Setting.ActiveXControls
    Public Class sctlSharedTasks
        Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

        Public Sub New()
            MyBase.New()
            Nastav("GLOBAL_Tasks")
        End Sub
    End Class
End Namespace
