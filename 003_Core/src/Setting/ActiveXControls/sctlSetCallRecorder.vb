' A settings control for picking the call recorder interface. LoadSetting fills the combo box from
' SettingForCallRecorder.UsedCallRecorderInterface and then sets the settings button's state.
' SaveSetting writes the selected item's DataValue back to that setting. The settings button opens
' a modal dialog, but only for one recorder type.
Namespace Setting.ActiveXControls
Public Class sctlSetCallRecorder

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadSetting()
        hardware.CallRecorder.AddIntefaceType(cboCallRecorderType, SettingForCallRecorder.UsedCallRecorderInterface)
        ' Refreshes the button right after filling so it matches the item that ends up selected.
        SetTlacitka()
    End Sub
    Private Sub SetTlacitka()
        ' A DataValue of 0 disables the settings button, and any other value enables it.
        If CInt(cboCallRecorderType.SelectedItem.DataValue) = 0 Then
            btnSettings.Enabled = False
        Else
            btnSettings.Enabled = True
        End If
    End Sub

    Private Sub cboCallRecorderType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCallRecorderType.ValueChanged
        SetTlacitka()
    End Sub

    Public Sub SaveSetting()
        SettingForCallRecorder.UsedCallRecorderInterface = CType(cboCallRecorderType.SelectedItem.DataValue, hardware.CallRecorder.CallRecorderType)
    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Dim frmCallRecorder As Forms.set_MatrixRec
        Dim CallRecorder As hardware.CallRecorder.CallRecorderType
        CallRecorder = CType(cboCallRecorderType.SelectedItem.DataValue, hardware.CallRecorder.CallRecorderType)
        ' Other enabled types do nothing on click.
        If CallRecorder = hardware.CallRecorder.CallRecorderType.CanistecMatrixRec Then
            frmCallRecorder = New Forms.set_MatrixRec
            ' Finally disposes the dialog even if ShowDialog throws.
            Try
                frmCallRecorder.ShowDialog()
            Finally
                frmCallRecorder.Dispose()
            End Try
        End If
    End Sub
End Class
End Namespace
