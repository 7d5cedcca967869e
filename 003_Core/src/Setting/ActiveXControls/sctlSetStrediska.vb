' Settings panel that fills its embedded SctlStrediska1 control from the current connection's
' IDProvozovna and tells the host it offers no saving.
Namespace Setting.ActiveXControls
Public Class sctlSetStrediska

#Region " Deklarace "
    Private iSettingChange As Boolean = False
#End Region

#Region " Implementace ISettingControl "
    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Constant False, whatever has been edited.
            Return False
        End Get
    End Property

    Public Event SettingChange()

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        ' CurrentConnection.mdCurrent must be set before this is called.
        SctlStrediska1.Nacist(CurrentConnection.mdCurrent.IDProvozovna)
    End Sub

#End Region

End Class
End Namespace
