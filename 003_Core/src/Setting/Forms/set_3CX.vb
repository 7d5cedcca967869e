' Shows and edits the ThreeCX PBX settings held in SettingForPBX: ports, users and passwords for
' the configuration, SL and database connections, dialing prefixes, digit counts and the
' last-agent queue logout flag. The constructor fills the controls through Nacist, then has the
' branch control load its ThreeCX data. When the form closes with OK, Ulozit writes the values
' back and raises a configuration-change event.
Namespace Setting.Forms
Public Class set_3CX

    Private iFormLoaded As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()

        ' Runs after Nacist, so the branch list loads once the setting fields are already filled.
        AX_PBXPobocky1.Nacist(Core.hardware.PBX.PBXInterfaceType.ThreeCX)

    End Sub


    Public Sub Nacist()


        txtConfTCPPOrt.Text = SettingForPBX.ThreeCX_ConfTCPPort
        txtConfUser.Text = SettingForPBX.ThreeCX_ConfUser
        txtConfPassword.Text = SettingForPBX.ThreeCX_ConfPassword

        txtSLTCPPort.Text = SettingForPBX.ThreeCX_SLTCPPort
        txtSLUser.Text = SettingForPBX.ThreeCX_SLUser
        txtSLPassword.Text = SettingForPBX.ThreeCX_SLPassword

        txtDBTCPPort.Text = SettingForPBX.ThreeCX_DBTCPPort
        txtDBUser.Text = SettingForPBX.ThreeCX_DBUser
        txtDBPassword.Text = SettingForPBX.ThreeCX_DBPassword

        txtLocalPrefix.Text = SettingForPBX.ThreeCX_LocalPrefix
        txtInternationalPrefix.Text = SettingForPBX.ThreeCX_InternationalPrefix
        ' NumericUpDown throws if the stored value lies outside the control's Minimum and Maximum.
        nmExtensionDigits.Value = SettingForPBX.ThreeCX_ExtensionDigits
        nmPhoneNumberDigits.Value = SettingForPBX.ThreeCX_PhoneNumberDigits
        chkDeniedLastQueueUserLogout.Checked = SettingForPBX.ThreeCX_DeniedLastAgentLogoutFromQueue

        iFormLoaded = True
        SetTlacitka()

    End Sub


    Public Sub Ulozit()

        ' Appending "" turns Nothing into an empty string. Val reads only the leading digits, so
        ' "80a" gives 80 and empty text gives 0.
        SettingForPBX.ThreeCX_ConfTCPPort = Val(txtConfTCPPOrt.Text & "")
        SettingForPBX.ThreeCX_ConfUser = Trim(txtConfUser.Text & "")
        ' Passwords are stored as typed, without Trim, so their spaces are kept.
        SettingForPBX.ThreeCX_ConfPassword = txtConfPassword.Text & ""

        SettingForPBX.ThreeCX_SLTCPPort = Val(txtSLTCPPort.Text & "")
        SettingForPBX.ThreeCX_SLUser = Trim(txtSLUser.Text & "")
        SettingForPBX.ThreeCX_SLPassword = txtSLPassword.Text & ""

        SettingForPBX.ThreeCX_DBTCPPort = Val(txtDBTCPPort.Text & "")
        SettingForPBX.ThreeCX_DBUser = Trim(txtDBUser.Text & "")
        SettingForPBX.ThreeCX_DBPassword = txtDBPassword.Text & ""

        SettingForPBX.ThreeCX_LocalPrefix = Trim(txtLocalPrefix.Text & "")
        SettingForPBX.ThreeCX_InternationalPrefix = Trim(txtInternationalPrefix.Text & "")

        SettingForPBX.ThreeCX_ExtensionDigits = Val(nmExtensionDigits.Value)
        SettingForPBX.ThreeCX_PhoneNumberDigits = nmPhoneNumberDigits.Value

        SettingForPBX.ThreeCX_DeniedLastAgentLogoutFromQueue = chkDeniedLastQueueUserLogout.Checked

        ' Raised only after every field is written.
        Core.NETCore.EventsWatcher.UI.AddEvent(Core.NETCore.EventsWatcher.Enums.Events.NETPHONE_PBXConfigurationChange)

    End Sub

    Private Sub set_NexSpan_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any other result, such as Cancel, closes without saving the edits.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If
    End Sub

    Private Sub SetTlacitka()

        If iFormLoaded = True Then

        End If


    End Sub


    Function ValidateForm() As Boolean


        ' Returns True whatever the input.
        Return True
    End Function

End Class
End Namespace
