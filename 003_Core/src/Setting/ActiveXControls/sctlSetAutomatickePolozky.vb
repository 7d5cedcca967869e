' Settings panel that hands loading to its embedded Synaptic_Automat_Polozky1 control through
' Nacist; it reports saving as not allowed and has no save call.
Namespace Setting.ActiveXControls
Public Class sctlSetAutomatickePolozky

    Private Shadows iSettingChange As Boolean = False
    Public Event SettingChange()

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Synaptic_Automat_Polozky1.Nacist()
    End Sub


End Class
End Namespace
