''' <summary>
''' A user control that shows counts of active and finished projects, either for the current user or
''' for that user's delegate users. init_info picks the query by view type, remembers the type, and
''' writes the returned counts into labels. The refresh button and the timer both re-run init_info
''' with the remembered type, so init_info must be called once first. A checkbox switches between
''' manual refresh and timed refresh.
''' </summary>
Public Class ctlHPProjectInfo

    Public Enum ProjectInfoViewType
        ForCurrentUser = 1
        ForDelegateUsers = 2
    End Enum

    Private iType As ProjectInfoViewType
    Public Sub init_info(ByVal Type As ProjectInfoViewType)
        Dim uInfo As ProjectInformations.UserProjectInfo
        ' Saved so later refreshes repeat the same query without the caller passing it again.
        iType = Type
        Select Case Type
            Case ProjectInfoViewType.ForCurrentUser
                uInfo = ProjectInformations.GetUserProjectInfo(ProjectUsers.IDUser)
            Case ProjectInfoViewType.ForDelegateUsers
                uInfo = ProjectInformations.GetDelegateUsersProjectInfo(ProjectUsers.IDUser)
        End Select

        lblCountActive_Waiting.Text = uInfo.CountActive_Waiting
        lblCountActive_Current.Text = uInfo.CountActive_Current
        lblCountActive_AfterDeadLine.Text = uInfo.CountActive_AfterDeadLine
        lblCountActive_Total.Text = uInfo.CountActiveTotal

        lblFinished_Today.Text = uInfo.CountFinished_Today
        lblFinished_LastWeek.Text = uInfo.CountFinished_LastWeek
        lblFinished_LastMonth.Text = uInfo.CountFinished_LastMonth
        lblFinished_Total.Text = uInfo.CountFinishedTotal

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        init_info(iType)
    End Sub

    Private Sub UltraCheckEditor1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        ' While auto refresh is on, the manual button is disabled and the minute box is enabled;
        ' turning it off reverses both.
        If chkAuto.Checked = True Then
            btnRefresh.Enabled = False
            nmAutoRefresh.Enabled = True
            ' The box holds minutes, converted to milliseconds, e.g. 5 gives 5 * 1000 * 60 =
            ' 300000.
            Timer1.Interval = nmAutoRefresh.Value * 1000 * 60
            Timer1.Enabled = True
        Else
            btnRefresh.Enabled = True
            nmAutoRefresh.Enabled = False
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        init_info(iType)
    End Sub

    Private Sub nmAutoRefresh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmAutoRefresh.ValueChanged
        ' A new minute count takes effect on a running timer straight away.
        Timer1.Interval = nmAutoRefresh.Value * 1000 * 60
    End Sub
End Class
