' Shows and edits the fiscal module settings: LoadSetting reads the stored FiskalInfo into the
' type combo and the use checkbox, SaveSetting writes the current control values back, and
' btnSettings opens a setup dialog for the selected device type. User edits pass through
' SetTlacitka and then MarkChanged, which sets SettingChanged and raises SettingChange. Call
' LoadSetting before SaveSetting or the settings button, since both read the combo's selected
' item.
Imports Core.hardware.FiskalniModuly

Namespace Setting.ActiveXControls
Public Class sctlSetFiskalniModul
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"
    ''' <summary>
    ''' Set by the first user edit and never reset here, so SettingChanged stays True from then on.
    ''' </summary>
    Private iSettingChange As Boolean = False
    ''' <summary>
    ''' True only while LoadSetting fills the controls, so change events raised by that filling are
    ''' not counted as user edits.
    ''' </summary>
    Private iLoading As Boolean = False

#End Region

#Region "Properties"
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property


    Public Event SettingChange()

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
#End Region

    Public Sub LoadSetting()
        Dim iFisk As FiskalInfo = LoadFiskalSettings()

        iLoading = True
        Try
            FillFiskalTypeCombo(Me.cboModulType, iFisk.FiskalType)
            Me.chkUseFiskal.Checked = iFisk.PouzivatFiskalniModul
        Finally
            ' Cleared in Finally so a failure while filling cannot leave later user edits ignored.
            iLoading = False
        End Try
        ' Called explicitly in case filling raises no change event, so the enabled state still
        ' matches the loaded values.
        SetTlacitka()

    End Sub

    Public Sub SaveSetting()
        Dim iFiskalInfo As FiskalInfo

        iFiskalInfo.FiskalType = CType(Me.cboModulType.SelectedItem.DataValue, FiskalType)
        iFiskalInfo.PouzivatFiskalniModul = Me.chkUseFiskal.Checked

        SaveFiskalSettings(iFiskalInfo)
    End Sub

    ''' <summary>
    ''' The combo is enabled only when the module is in use, and the settings button only when, in
    ''' addition, the selected type is not FT_JzN.
    ''' </summary>
    Private Sub SetTlacitka()


        If Me.chkUseFiskal.Checked = True Then
            Me.cboModulType.Enabled = True
            If CType(Me.cboModulType.SelectedItem.DataValue, FiskalType) = FiskalType.FT_JzN Then
                Me.btnSettings.Enabled = False
            Else
                Me.btnSettings.Enabled = True
            End If
        Else
            Me.btnSettings.Enabled = False
            Me.cboModulType.Enabled = False
        End If

    End Sub


    Private Sub MarkChanged()
        If iLoading Then Return
        iSettingChange = True
        RaiseEvent SettingChange()
    End Sub

    Private Sub chkUseFiskal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseFiskal.CheckedChanged
        SetTlacitka()
        MarkChanged()
    End Sub

    Private Sub cboModulType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModulType.ValueChanged
        SetTlacitka()
        MarkChanged()
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        ' Only FT_FM520 and FT_FT4000 open a dialog; any other type does nothing.
        Select Case CType(Me.cboModulType.SelectedItem.DataValue, FiskalType)
            Case FiskalType.FT_FM520

                Using iFrmSetFM520 As New Forms.FrmSetFM520
                    iFrmSetFM520.ShowDialog()
                End Using

            Case FiskalType.FT_FT4000

                Using iFrmSetFT4000 As New Forms.FrmSetFT4000
                    iFrmSetFT4000.ShowDialog()
                End Using
        End Select


    End Sub
End Class
End Namespace
