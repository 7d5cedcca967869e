' Used by its callers (Setting.SettingForCallRecorder, sctlSetCallRecorder): the call recorders the
' telephony records can be taken from, and the combo that offers them.
Namespace hardware
    Public Class CallRecorder

        Public Enum CallRecorderType As Integer
            None = 0
            CanistecMatrixRec = 1
        End Enum

        Public Shared Sub AddIntefaceType(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As CallRecorderType)
            cbo.Items.Clear()
            cbo.Items.Add(CInt(CallRecorderType.None), "Žádný")
            cbo.Items.Add(CInt(CallRecorderType.CanistecMatrixRec), "Canistec MatrixREC")
            cbo.SelectedIndex = 0
            For i As Integer = 0 To cbo.Items.Count - 1
                If Val(cbo.Items(i).DataValue & "") = CInt(Selected) Then
                    cbo.SelectedIndex = i
                    Exit For
                End If
            Next
        End Sub

    End Class
End Namespace
