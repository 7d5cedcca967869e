''' <summary>
''' Shows the active manager's remote processes as ctlRemoteProcess rows. InitProcessManager only
''' asks the manager to refresh its remote list. The rows are built in the state-change handler,
''' which throws away every row and rebuilds from the manager's current list on each call.
''' Exceptions from the refresh or the rebuild are swallowed.
''' </summary>
Public Class ctlProcessManagerRemote
    Inherits System.Windows.Forms.UserControl

    Sub New()
        pmanager = NETCore.ThreadProcessing.ProcessManagerHolder.ActiveProcessManager
        InitializeComponent()
        ' Add jakékoli inicializace nacházející se po volání InitializeComponent().

    End Sub
#Region "PROCESS MANAGER"
    Private WithEvents pmanager As NETCore.ThreadProcessing.ProcessManager

    Private Sub ctlProcessManagerRemote_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Clearing the WithEvents field also unhooks the Handles clause, so the manager no longer
        ' calls into this disposed control.
        pmanager = Nothing
    End Sub
#End Region

#Region "CONTROLS"
    Sub InitProcessManager()
        Try
            pmanager.RefreshRemoteProcesses()
        Catch

        End Try
    End Sub

    Private Sub pmanager_OnRemoteProcessStateChange() Handles pmanager.OnRemoteProcessStateChange
        If Me.InvokeRequired Then
            ' The event can arrive on another thread, so the handler re-posts itself to the
            ' control's thread and returns. Only the UI thread then changes Controls.
            Me.BeginInvoke(New MethodInvoker(AddressOf pmanager_OnRemoteProcessStateChange))
            Return
        End If
        Try
            Me.SuspendLayout()
            For Each c As Control In Me.Controls.Cast(Of Control)().ToArray()
                Me.Controls.Remove(c)
                c.Dispose()
                c = Nothing
            Next
            Me.Controls.Clear()
            For i = 1 To pmanager.CountRemote
                If Not Me.Controls.ContainsKey(pmanager.RemoteProcess(i).ProcessGUID) Then
                    Dim gr As New ctlRemoteProcess(pmanager.RemoteProcess(i))
                    gr.Name = pmanager.RemoteProcess(i).ProcessGUID
                    Me.Controls.Add(gr)
                    gr.Dock = DockStyle.Top
                    gr.SendToBack()

                End If
            Next


        Catch

        Finally
            ' Sits in Finally so layout resumes even when the rebuild throws partway through.
            Me.ResumeLayout(True)
        End Try
    End Sub

#End Region
End Class
