' Hosts one docked ctlPhoneCalls, building it and loading its call list on InitControl and
' disposing it on DisposeControl; the child-count checks make repeated calls do nothing.
Imports Core.NETCore.Interfaces
Public Class ctlPhoneCallsHolder
    Implements ISimpleControlHolder

    Public Sub InitControl() Implements ISimpleControlHolder.InitControl
        If Me.Controls.Count = 0 Then
            Dim usr As New ctlPhoneCalls
            usr.Dock = DockStyle.Fill
            Me.Controls.Add(usr)
            usr.InitCallsList()
        End If
    End Sub

    Public Sub DisposeControl() Implements ISimpleControlHolder.DisposeControl
        If Me.Controls.Count <> 0 Then
            ' Dispose comes before Clear, because Clear only detaches the child without releasing
            ' it.
            Me.Controls.Item(0).Dispose()
            Me.Controls.Clear()
        End If
    End Sub

    Public Event StatusChange As ISimpleControlHolder.StatusChangeEventHandler Implements ISimpleControlHolder.StatusChange
End Class
