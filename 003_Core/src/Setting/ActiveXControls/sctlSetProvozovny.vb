' A settings control that hands loading to SctlProvozovny1.Nacist and exposes a change flag and
' event for its host.
Namespace Setting.ActiveXControls
Public Class sctlSetProvozovny
    ''' <summary>
    ''' Returns False in every case, whatever the control's state.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    Public Sub LoadSetting()
        SctlProvozovny1.Nacist()
    End Sub
End Class
End Namespace
