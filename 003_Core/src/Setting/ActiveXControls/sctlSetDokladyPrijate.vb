' Settings panel that ties the chkMinicross checkbox to
' SettingForDokladyFakturace.HledatObjednaciCislaPresne, copying the stored value into the box on
' load and back on save.
Namespace Setting.ActiveXControls
Public Class sctlSetDokladyPrijate
    Private Shadows iSettingChange As Boolean = False
    Public Event SettingChange()

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property AllowSave As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SettingChanged As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub SaveSetting()
        ' Writes the box's current state, so saving before LoadSetting stores whatever state the
        ' designer gave the box.
        SettingForDokladyFakturace.HledatObjednaciCislaPresne = chkMinicross.Checked
    End Sub

    Public Sub LoadSetting()
        chkMinicross.Checked = SettingForDokladyFakturace.HledatObjednaciCislaPresne
    End Sub
End Class
End Namespace
