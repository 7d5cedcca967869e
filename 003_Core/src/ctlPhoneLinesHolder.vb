' Hosts one ctlPhoneLines child that fills the holder, created by InitControl and disposed by
' DisposeControl.
Imports Core.NETCore.Interfaces
Public Class ctlPhoneLinesHolder
    Implements ISimpleControlHolder

    Public Sub InitControl() Implements ISimpleControlHolder.InitControl
        ' Any existing child skips creation, so repeated calls add nothing.
        If Me.Controls.Count = 0 Then
            Dim oCtl As New ctlPhoneLines
            oCtl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(oCtl)
        End If
    End Sub


    Public Sub DisposeControl() Implements ISimpleControlHolder.DisposeControl
        If Me.Controls.Count <> 0 Then
            ' Clear alone detaches without disposing, so the first child is disposed first.
            Me.Controls(0).Dispose()
            Me.Controls.Clear()
        End If
    End Sub

    Public Event StatusChange As ISimpleControlHolder.StatusChangeEventHandler Implements ISimpleControlHolder.StatusChange
End Class
