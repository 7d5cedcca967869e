Imports Core.NETCore.Database

Public Class frmProcessManager

  Sub New()

    ' This call is required by the designer.
    InitializeComponent()
    ' The user controls are initialised here because they exist only after InitializeComponent has
    ' run.
    CtlProcessManagerLocal1.InitProcessManager()
    CtlProcessManagerRemote1.InitProcessManager()
    ' Add any initialization after the InitializeComponent() call.
    chkOnTop.Checked = True
    ' If this changes the checkbox state, it raises CheckedChanged, which starts the one-second
    ' refresh timer.
    chkSpojeni.Checked = True
  End Sub

  Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
    Me.Close()
  End Sub

  Private Sub chkOnTop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOnTop.CheckedChanged
    Me.TopMost = chkOnTop.Checked
  End Sub

  Private WithEvents tmr As New Timer

  Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
    RefreshConnectionList()
    lblConnections.Text = ConnectionList.Count
    ' Passing True forces a collection first, so this label shows memory after collection and the
    ' next label shows it without one.
    lblMemoryUsage.Text = ReformatBytes(GC.GetTotalMemory(True))
    lblMemoryUsage2.Text = ReformatBytes(GC.GetTotalMemory(False))
  End Sub

  Private Function ReformatBytes(ByVal b As Long) As String
    Dim K As Long
    ' CLng rounds the byte count to whole kilobytes, so 5,000,000 bytes gives K = 4883, which
    ' shows as "4.77 MB".
    K = CLng(b / 1024)
    If K <= 1000 Then
      ReformatBytes = Format(K, "#0.00") & " KB"
    ElseIf K > 1000 And K <= 1000000 Then
      ReformatBytes = Format(K / 1024, "#0.00") & " MB"
    ElseIf K > 1000000 Then
      ReformatBytes = Format(K / 1024 / 1024, "#0.00") & " GB"
    End If
  End Function

  Private Sub RefreshConnectionList()
    ' Removing an item inside For Each would break the enumeration, so each removal restarts the
    ' scan, and Exit Do runs only after a full pass with no removals.
    Do
      For Each Connection As SqlClient.SqlConnection In ConnectionList
        If Connection Is Nothing Then
          ConnectionList.Remove(Connection)
          Continue Do
        End If
        If Not Connection.State = ConnectionState.Open And Not Connection.State = ConnectionState.Connecting And Not Connection.State = ConnectionState.Executing And Not Connection.State = ConnectionState.Fetching Then
          ConnectionList.Remove(Connection)
          Continue Do
        End If
      Next
      Exit Do
    Loop
  End Sub

  Private Sub chkSpojeni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpojeni.CheckedChanged
    If chkSpojeni.Checked Then
      tmr.Interval = 1000
      tmr.Enabled = True
    Else
      tmr.Enabled = False
    End If
  End Sub

  Private Sub frmProcessManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Unchecking this stops the timer before the form closes.
    chkSpojeni.Checked = False
  End Sub

End Class
