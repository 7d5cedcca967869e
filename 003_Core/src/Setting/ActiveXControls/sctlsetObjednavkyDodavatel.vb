' A UserControl whose LoadSetting does nothing and whose AllowSave is always False; it declares
' the SettingChange event and SettingChanged flag but has no SaveSetting method.
Namespace Setting.ActiveXControls
Public Class sctlsetObjednavkyDodavatel
    Inherits System.Windows.Forms.UserControl

#Region "SettingChange"
    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property
#End Region


    Sub LoadSetting()

    End Sub

    Public ReadOnly Property AllowSave() As Boolean
        Get
            AllowSave = False
        End Get
    End Property

End Class
End Namespace
