' Settings page that shows the user list: LoadSetting asks the Synaptic_Uzivatele1 control to load
' its data through Nacist. It exposes the same AllowSave, SettingChanged and SettingChange members
' as the other settings pages.
Namespace Uzivatele.Setting.ActiveXControls
    Public Class sctlSetUzivateleSeznam

        Public Sub New()
            InitializeComponent()
        End Sub

#Region "Standardní interface pro stromeček"
        Public ReadOnly Property AllowSave() As Boolean
            Get
                ' Fixed False; this class has no SaveSetting member to call.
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

        Public Sub LoadSetting()
            Me.Synaptic_Uzivatele1.Nacist()
        End Sub

#End Region

        ''' <summary>
        ''' Runs when the list control raises SelectUser with the chosen user's ID; the body does
        ''' nothing with it.
        ''' </summary>
        Private Sub Synaptic_Uzivatele1_SelectUser(ByVal ID As Integer) Handles Synaptic_Uzivatele1.SelectUser

        End Sub
    End Class
End Namespace
