''' <summary>
''' A progress panel that shows a caption and turns a background process's events into status text.
''' The process is attached through WithEvents, so its begin, end, progress and cancellation events
''' update the status label. A cancel button appears only when the process allows cancelling, and
''' clicking it asks the process to cancel.
''' </summary>
Public Class ctlContainerProgress
    Private WithEvents m_bgLoader As NETCore.ThreadProcessing.ILocalProcess = Nothing
    Public Sub New(ByVal Text As String, ByVal BGLoader As NETCore.ThreadProcessing.ILocalProcess)
        MyBase.New()
        Me.InitializeComponent()
        Me.lblInfo.Text = Text
        Me.m_bgLoader = BGLoader
        ' With a Nothing loader, no events are hooked and the button keeps the visibility
        ' InitializeComponent gave it.
        If Me.m_bgLoader IsNot Nothing Then
            If Me.m_bgLoader.AllowCancel Then
                Me.btnCancel.Visible = True
            Else
                Me.btnCancel.Visible = False
            End If
        End If
    End Sub
    Public Sub New(ByVal Text As String)
        MyBase.New()
        Me.InitializeComponent()
        Me.lblInfo.Text = Text
        ' With no process to cancel, the button is hidden.
        Me.btnCancel.Visible = False
    End Sub
    Private Sub bgLoader_AsyncOperationBegin() Handles m_bgLoader.AsyncOperationBegin
        Me.lblOpDescription.Text = "Probíhá zpracování požadavku..."
    End Sub
    Private Sub bgLoader_AsyncOperationEnd() Handles m_bgLoader.AsyncOperationEnd
        Me.lblOpDescription.Text = "Zpracování požadavku dokončeno..."
    End Sub
    Private Sub bgLoader_CancelationFinished() Handles m_bgLoader.CancelationFinished
        Me.lblOpDescription.Text = "Stornování požadavku dokončeno..."
    End Sub
    Private Sub bgLoader_CancelationPendig() Handles m_bgLoader.CancelationPendig
        Me.lblOpDescription.Text = "Stornování požadavku..."
        ' Disabled so the button cannot be clicked again while cancellation is pending.
        Me.btnCancel.Enabled = False
    End Sub
    Private Sub bgLoader_ReportProgress(ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles m_bgLoader.ReportProgress
        ' Only values strictly between 0 and 100 are shown, so 0 and 100 leave the previous text,
        ' while 45 gives "(45%)".
        If e.ProgressPercentage > 0 And e.ProgressPercentage < 100 Then
            Me.lblOpDescription.Text = "Zpracování požadavku...(" & e.ProgressPercentage & "%)"
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.m_bgLoader.Cancel()
    End Sub
End Class
