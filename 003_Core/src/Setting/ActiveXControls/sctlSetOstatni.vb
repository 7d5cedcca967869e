' Settings panel with one check box, kept through the VB registry helpers under the product name,
' section START_RUN_SCRIPT, key DEFAULT_AUTO.
Namespace Setting.ActiveXControls
Public Class sctlSetOstatni

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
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
        ' GetSetting returns a string, with 0 as the default when the key is missing, and it is
        ' converted to Boolean, so "0" gives False and any other number gives True.
        ChkAutoConnect.Checked = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT_AUTO", 0)
    End Sub
    Public Sub SaveSetting()
        ' Stores the CheckState number: Unchecked is 0 and Checked is 1.
        Call Interaction.SaveSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "DEFAULT_AUTO", ChkAutoConnect.CheckState)
    End Sub

    Private Sub ChkAutoConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoConnect.CheckedChanged

    End Sub
End Class
End Namespace
