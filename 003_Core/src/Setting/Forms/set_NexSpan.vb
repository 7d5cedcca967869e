' A settings dialog for the NexSpan PBX connection: the constructor copies the values from
' SettingForPBX into the controls, and the OK button validates them. The values are written back
' only when the form closes with DialogResult OK. The user and password fields are enabled or
' disabled from the selected interface type, both at startup and whenever that selection changes.
Namespace Setting.Forms
Public Class set_NexSpan

    Public Sub New()

        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()

        ' Přidejte všechny inicializace po volání InitializeComponent().
        Nacist()

        AX_PBXPobocky1.Nacist(Core.hardware.PBX.PBXInterfaceType.NexSpan)

        ' This must run after Nacist, because it reads cboCSTAType.SelectedItem, which is filled
        ' through AddNexSpanIntefaceType inside Nacist.
        SetTlacitka()
    End Sub

    Public Sub Nacist()

        'TAPI
        Core.hardware.PBX.AddNexSpanIntefaceType(cboCSTAType, SettingForPBX.NexspanInterfaceType)

        'CSTA
        txtIPAdress.Text = SettingForPBX.NexspanIPAdress
        txtIPPort.Text = SettingForPBX.NexspanTCPPort
        txtUser.Text = SettingForPBX.NexspanUser
        txtPassword.Text = SettingForPBX.NexspanPassword
        txtCheckTime.Text = SettingForPBX.NexspanCheckTime

        'telefonní nastavení
        txtLocalPrefix.Text = SettingForPBX.NexspanPrefixLocal
        txtInternationalPrefix.Text = SettingForPBX.NexspanPrefixInternational
        txtCountryCode.Text = SettingForPBX.NexspanCountryCode
        nmExtensionDigits.Value = SettingForPBX.NexspanExtensionDigits
        nmPhoneNumberDigits.Value = SettingForPBX.NexspanPhoneNumberDigits

        'Licence
        nm_LicenceCount.Value = SettingForPBX.NexspanLicenceCount

    End Sub

    ''' <summary>
    ''' This mirrors Nacist property for property, so a new setting has to be added to both methods
    ''' or it will either not show or not persist.
    ''' </summary>
    Public Sub Ulozit()

        'TAPI
        SettingForPBX.NexspanInterfaceType = cboCSTAType.SelectedItem.DataValue
        SettingForPBX.NexspanIPAdress = txtIPAdress.Text
        SettingForPBX.NexspanTCPPort = txtIPPort.Text
        SettingForPBX.NexspanUser = txtUser.Text
        SettingForPBX.NexspanPassword = txtPassword.Text
        SettingForPBX.NexspanCheckTime = txtCheckTime.Text

        'telefonní nastavení
        SettingForPBX.NexspanPrefixLocal = txtLocalPrefix.Text
        SettingForPBX.NexspanPrefixInternational = txtInternationalPrefix.Text
        SettingForPBX.NexspanCountryCode = txtCountryCode.Text
        SettingForPBX.NexspanExtensionDigits = nmExtensionDigits.Value
        SettingForPBX.NexspanPhoneNumberDigits = nmPhoneNumberDigits.Value

        'Licence
        SettingForPBX.NexspanLicenceCount = nm_LicenceCount.Value

    End Sub

    ''' <summary>
    ''' OK only sets the result and closes. Saving happens in FormClosing, so input that fails
    ''' validation keeps the dialog open and is never stored.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If ValidateForm() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving here rather than in the button handler means any close carrying DialogResult OK
    ''' persists the controls. A Cancel close leaves SettingForPBX untouched.
    ''' </summary>
    Private Sub set_NexSpan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.Ulozit()
        End If
    End Sub

    Private Sub SetTlacitka()
        ' An interface type value of 1 disables the user and password fields, and any other value
        ' enables them. Their text is still saved either way.
        If CInt(cboCSTAType.SelectedItem.DataValue) = 1 Then
            txtUser.Enabled = False
            txtPassword.Enabled = False
        Else
            txtUser.Enabled = True
            txtPassword.Enabled = True
        End If
    End Sub

    Private Sub cboCSTAType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCSTAType.ValueChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' The five text fields are checked in order, and the check stops at the first failure with its
    ''' own message. The IP address, user and password are not checked, and neither are the numeric
    ''' up-down controls.
    ''' </summary>
    Public Function ValidateForm() As Boolean
        If MdCore.df.STRING_IsNumeric(txtIPPort.Text) = False Then
            MsgBox("Zadali jste neplatný TCP/IP port.")
            Return False
        End If

        If MdCore.df.STRING_IsNumeric(txtCheckTime.Text) = False Then
            MsgBox("Zadali jste neplatný časový interval.")
            Return False
        End If

        If MdCore.df.STRING_IsNumeric(txtLocalPrefix.Text) = False Then
            MsgBox("Zadali jste neplatný prefix pro volání do státní sítě.")
            Return False
        End If

        If MdCore.df.STRING_IsNumeric(txtInternationalPrefix.Text) = False Then
            MsgBox("Zadali jste neplatný prefix pro volání do mezinárodní sítě.")
            Return False
        End If

        If MdCore.df.STRING_IsNumeric(txtCountryCode.Text) = False Then
            MsgBox("Zadali jste neplatný volací kód země.")
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
