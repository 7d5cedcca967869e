''' <summary>
''' Lists the active process manager's local processes as ctlLocalProcess rows, each named by its
''' process GUID so it can be found again. InitProcessManager discards all rows and rebuilds them
''' from the manager's list. Afterwards, the manager's add and remove events keep the list in step
''' one row at a time. The manager is read from ProcessManagerHolder once, when the control is
''' created.
''' </summary>
Public Class ctlProcessManagerLocal
    Inherits System.Windows.Forms.UserControl

    Sub New()
        pmanager = NETCore.ThreadProcessing.ProcessManagerHolder.ActiveProcessManager
        InitializeComponent()
        ' Add jakékoli inicializace nacházející se po volání InitializeComponent().

    End Sub

#Region "PROCESS MANAGER"
    Private WithEvents pmanager As NETCore.ThreadProcessing.ProcessManager
#End Region

#Region "Controls"
    Sub InitProcessManager()

        Me.SuspendLayout()
        ' ToArray takes a copy first, so removing controls does not alter the collection being
        ' looped over.
        For Each c As Control In Me.Controls.Cast(Of Control)().ToArray()
            Me.Controls.Remove(c)
            c.Dispose()
            c = Nothing
        Next

        ' The manager's local list is indexed here from 1 through CountLocal.
        For i = 1 To pmanager.CountLocal
            Dim p As NETCore.ThreadProcessing.LocalProcess = pmanager.LocalProcess(i)
            ' The GUID check keeps a single row per process even if the same process is listed
            ' twice.
            If Not Me.Controls.ContainsKey(p.ProcessGUID) Then
                Dim gr As New ctlLocalProcess(pmanager.LocalProcess(i))
                gr.Name = p.ProcessGUID
                Me.Controls.Add(gr)
                gr.Dock = DockStyle.Top
                gr.SendToBack()

            End If
            p = Nothing
        Next

        Me.ResumeLayout(True)

    End Sub

    Private Sub pmanager_OnLocalProcessAdd(p As NETCore.ThreadProcessing.LocalProcess) Handles pmanager.OnLocalProcessAdd
        Me.SuspendLayout()


        ' Skips processes that already have a row, so a repeated add event does not create a
        ' duplicate.
        If Not Me.Controls.ContainsKey(p.ProcessGUID) Then
            Dim gr As New ctlLocalProcess(p)
            gr.Name = p.ProcessGUID
            Me.Controls.Add(gr)
            gr.Dock = DockStyle.Top
            gr.SendToBack()

        End If
        Me.ResumeLayout(True)
    End Sub

    Private Sub pmanager_OnLocalProcessListChange() Handles pmanager.OnLocalProcessListChange

    End Sub

    Private Sub pmanager_OnLocalProcessRemove(ProcessGUID As String) Handles pmanager.OnLocalProcessRemove
        For Each c As Control In Me.Controls
            ' Rows are matched by the GUID that was stored in their Name when they were created.
            If c.Name.Equals(ProcessGUID) Then
                Me.Controls.Remove(c)
                c.Dispose()
            End If
        Next

    End Sub

#End Region

End Class
