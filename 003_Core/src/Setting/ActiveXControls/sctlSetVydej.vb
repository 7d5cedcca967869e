Namespace Setting.ActiveXControls
Public Class sctlSetVydej
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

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
        ' Each call adds this item again.
        CboNakCenaPriProdeji.Items.Add(SettingForSkladProdukty.MetodyVypoctuVydejniCeny.FIFO, "FIFO")

        ' If no item matches the stored method, the selection stays unchanged.
        For I As Integer = 0 To CboNakCenaPriProdeji.Items.Count - 1
            If CboNakCenaPriProdeji.Items(I).DataValue = SettingForSkladProdukty.VypocetVydejniCeny Then
                CboNakCenaPriProdeji.SelectedIndex = I
                Exit For
            End If
        Next
    End Sub

    Public Sub SaveSetting()
        ' SelectedItem is Nothing if LoadSetting matched no stored method; the stored method is then kept.
        If CboNakCenaPriProdeji.SelectedItem Is Nothing Then Return
        SettingForSkladProdukty.VypocetVydejniCeny = CType(CboNakCenaPriProdeji.SelectedItem.DataValue, SettingForSkladProdukty.MetodyVypoctuVydejniCeny)
    End Sub
End Class
End Namespace
