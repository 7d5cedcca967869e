' Settings page for user groups, built like the user-list page: LoadSetting has
' Synaptic_Uzivatele_Skupiny1 load its data through Nacist, and AllowSave reports False.
Namespace Uzivatele.Setting.ActiveXControls
    Public Class sctlSetUzivateleSkupiny

        Public Sub New()
            InitializeComponent()
        End Sub

#Region "Standardní interface pro stromeček"
        Public ReadOnly Property AllowSave() As Boolean
            Get
                AllowSave = False
            End Get
        End Property

        Event SettingChange()
        Private iSettingChange As Boolean = False
        Public ReadOnly Property SettingChanged() As Boolean
            Get
                SettingChanged = iSettingChange
            End Get
        End Property

        ''' <summary>
        ''' Loading is left entirely to the child control, and no SaveSetting member writes changes
        ''' back.
        ''' </summary>
        Public Sub LoadSetting()
            Me.Synaptic_Uzivatele_Skupiny1.Nacist()
        End Sub

#End Region

    End Class
End Namespace
