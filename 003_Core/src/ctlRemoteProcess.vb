Imports Core.NETCore.ThreadProcessing
''' <summary>
''' Used by its caller (ctlProcessManagerRemote): one running process of another station,
''' with its name, level, start, user and station, and a cancel request when the process allows it.
''' </summary>
Public Class ctlRemoteProcess
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The process shown here. It is kept only so the cancel button can call TryCancel on it.
    ''' </summary>
    Private ReadOnly iProc As RemoteProcess
    Private ReadOnly lblName As New System.Windows.Forms.Label
    Private ReadOnly lblInfo As New System.Windows.Forms.Label
    Private ReadOnly lblLevel As New System.Windows.Forms.Label
    Private WithEvents btnCancel As New System.Windows.Forms.Button

    Public Sub New(ByVal p As RemoteProcess)
        iProc = p
        ' 44 pixels fit the 20-pixel bold name row above a 24-pixel row holding the level, info
        ' and button.
        Me.Height = 44
        lblName.Dock = DockStyle.Top
        lblName.Height = 20
        lblName.Font = New Font(lblName.Font, FontStyle.Bold)
        lblName.Text = p.Name
        lblInfo.Dock = DockStyle.Fill
        lblInfo.Text = p.StartDate.ToString("dd.MM.yyyy HH:mm:ss") & "  " & p.UserName & " (" & p.StationName & ")  " & p.Description
        lblLevel.Dock = DockStyle.Left
        lblLevel.Width = 70
        ' Shows the numeric value of ExpLevel, not its name.
        lblLevel.Text = "LEVEL " & CInt(p.ExpLevel)
        ' A level not listed in these cases keeps the label's default colour.
        Select Case p.ExpLevel
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.low
                lblLevel.ForeColor = Color.DarkSeaGreen
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.mid
                lblLevel.ForeColor = Color.SteelBlue
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.high
                lblLevel.ForeColor = Color.Orange
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.veryhigh
                lblLevel.ForeColor = Color.DarkOrange
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.critical
                lblLevel.ForeColor = Color.Crimson
        End Select
        btnCancel.Dock = DockStyle.Right
        btnCancel.Width = 80
        btnCancel.Text = "Zrušit"
        btnCancel.Visible = p.AllowCancel
        ' A cancel that is already pending disables the button and adds the requesting user's name
        ' to the info line.
        If p.CancelPending Then
            btnCancel.Enabled = False
            lblInfo.Text &= "  (rušení požadováno: " & p.CancelPendingByUser & ")"
        End If
        ' Docked controls are laid out from the last added to the first. So lblName takes the
        ' full-width top row, the button the right and the level the left of what remains, and
        ' lblInfo fills the rest. Changing this order changes the layout.
        Controls.Add(lblInfo)
        Controls.Add(lblLevel)
        Controls.Add(btnCancel)
        Controls.Add(lblName)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Disabled before the request so a second click cannot send it again. Nothing in this
        ' control enables it again.
        btnCancel.Enabled = False
        iProc.TryCancel()
    End Sub
End Class
