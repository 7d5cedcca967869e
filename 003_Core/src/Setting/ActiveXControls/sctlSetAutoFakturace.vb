' Settings panel offering the host's load, save and change-check calls; it reports saving as not
' allowed, and both load and save leave everything unchanged.
Namespace Setting.ActiveXControls
Public Class sctlSetAutoFakturace
    Private Shadows iSettingChange As Boolean = False
    Public Event SettingChange()

    Public ReadOnly Property AllowSave As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SettingChanged As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()

    End Sub

    Public Sub SaveSetting()

    End Sub
End Class
End Namespace
