' Lets the user edit the stored serial-port settings for a reader and test a port live.
' LoadSetting fills the controls from the settings object held in serport and then sets FrmLoaded,
' so that the change handlers copy each later edit into serport; SaveSetting passes serport to
' SaveSerPortSettings. The open and close buttons drive a separate SerialPort, sp. Incoming bytes
' show in blue in rtbDisplay and status lines in red.
Namespace Setting.ActiveXControls
Public Class sctlSetCtecka
    Inherits System.Windows.Forms.UserControl

    Public WithEvents sp As System.IO.Ports.SerialPort = New System.IO.Ports.SerialPort
    ''' <summary>
    ''' Stays False until Nacist has filled every control, so ValueChanged events raised while the
    ''' combos are being filled don't write into serport.
    ''' </summary>
    Private FrmLoaded As Boolean = False
    ''' <summary>
    ''' Settings being edited; every handler below writes into this object and Ulozit saves it as it
    ''' stands.
    ''' </summary>
    Private serport As hardware.SerialPortCtecka.SerialPortSettings
    Public Event SettingChange()

    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub LoadSetting()

        Nacist()

    End Sub

    Public Sub SaveSetting()

        Ulozit()

    End Sub

    Private Sub Nacist()

        ' Loaded first because each Add* helper below gets the stored value together with its
        ' combo.
        serport = hardware.SerialPortCtecka.LoadSerPortSettings

        ' Lists only the ports the system reports now; setting cboPort.Text afterwards still shows
        ' a stored port that is absent from that list.
        For Each s As String In System.IO.Ports.SerialPort.GetPortNames
            cboPort.Items.Add(s)
        Next
        cboPort.Text = serport.Port
        hardware.SerialPort.AddParity(cboParity, serport.Parity)
        hardware.SerialPort.AddHandShake(cboHandshake, serport.HandShake)
        hardware.SerialPort.AddStopBits(cboStop, serport.StopBits)
        hardware.SerialPort.AddBaudRate(cboBaud, serport.Baud)
        hardware.SerialPort.AddDataBits(cboData, serport.DataBits)
        nmDelkaKodu.Value = serport.DelkaKodu
        ' Changing Checked here raises CheckedChanged, which runs SetTlacitka before FrmLoaded is
        ' set.
        If serport.PouzivatCtecku = True Then
            chkUseChipReader.Checked = True
        Else
            chkUseChipReader.Checked = False
        End If

        FrmLoaded = True
        ' Called explicitly because when the stored flag equals the checkbox's current state, no
        ' CheckedChanged event fires.
        SetTlacitka()

    End Sub

    Private Sub Ulozit()

        hardware.SerialPortCtecka.SaveSerPortSettings(serport)

    End Sub


    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenPort.Click
        Try
            ' A port that is already open is left alone, so a second click does nothing.
            If sp.IsOpen Then

            Else
                ' Only the name, baud rate and parity go to the test port; stop bits, data bits
                ' and handshake keep sp's current values. An empty selection or a busy port
                ' throws, and the Catch prints the red failure line.
                sp.PortName = cboPort.SelectedItem.DisplayText
                sp.BaudRate = cboBaud.SelectedItem.DataValue
                sp.Parity = cboParity.SelectedItem.DataValue
                sp.Open()

                If sp.IsOpen = True Then
                    rtbDisplay.SelectionColor = Color.Red
                    rtbDisplay.AppendText(Translator.LocalizedStringByKey("<LS:1100#>") & vbNewLine)
                    rtbDisplay.ScrollToCaret()
                End If
            End If
        Catch
            rtbDisplay.SelectionColor = Color.Red
            rtbDisplay.AppendText(Translator.LocalizedStringByKey("<LS:1099#>") & vbNewLine)
            rtbDisplay.ScrollToCaret()
        End Try
    End Sub

    ''' <summary>
    ''' DataReceived runs off the UI thread, so the text is read here and handed to the UI thread
    ''' through BeginInvoke, which doesn't wait for the display to update.
    ''' </summary>
    Private Sub sp_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles sp.DataReceived
        Dim data As String = sp.ReadExisting()
        Me.BeginInvoke(New Action(Of String)(AddressOf ZobrazitPrijata), data)
    End Sub

    Private Sub ZobrazitPrijata(ByVal data As String)
        rtbDisplay.SelectionColor = Color.Blue
        rtbDisplay.AppendText(data)
        rtbDisplay.ScrollToCaret()
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosePort.Click
        If sp.IsOpen = True Then
            sp.Close()
            rtbDisplay.SelectionColor = Color.Red
            rtbDisplay.AppendText(Translator.LocalizedStringByKey("<LS:1101#>") & vbNewLine)
            rtbDisplay.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' The combo also accepts typed text; when no list item matches, the typed text becomes the
    ''' port name.
    ''' </summary>
    Private Sub cboPort_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPort.ValueChanged
        If FrmLoaded Then
            If cboPort.SelectedItem Is Nothing Then
                serport.Port = cboPort.Text
            Else
                serport.Port = cboPort.SelectedItem.DataValue
            End If
        End If
    End Sub


    Private Sub cboBaud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBaud.ValueChanged
        If FrmLoaded Then
            serport.Baud = cboBaud.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboParity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboParity.ValueChanged
        If FrmLoaded Then
            serport.Parity = cboParity.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboStop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStop.ValueChanged
        If FrmLoaded Then
            serport.StopBits = cboStop.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboData.ValueChanged
        If FrmLoaded Then
            serport.DataBits = cboData.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboHandshake_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHandshake.ValueChanged
        If FrmLoaded Then
            serport.HandShake = cboHandshake.SelectedItem.DataValue
        End If
    End Sub

    Private Sub nmDelkaKodu_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmDelkaKodu.ValueChanged
        If FrmLoaded Then
            serport.DelkaKodu = nmDelkaKodu.Value
        End If
    End Sub

    ''' <summary>
    ''' Unlike the combo handlers, this doesn't check FrmLoaded, so it also runs while Nacist is
    ''' loading.
    ''' </summary>
    Private Sub chkUseChipReader_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseChipReader.CheckedChanged

        SetTlacitka()

    End Sub

    ''' <summary>
    ''' Switches all port controls on or off together and copies the checkbox into
    ''' serport.PouzivatCtecku, so the saved flag always follows the checkbox.
    ''' </summary>
    Private Sub SetTlacitka()
        If chkUseChipReader.Checked = False Then
            cboBaud.Enabled = False
            cboData.Enabled = False
            cboHandshake.Enabled = False
            cboParity.Enabled = False
            cboPort.Enabled = False
            cboStop.Enabled = False
            btnOpenPort.Enabled = False
            btnClosePort.Enabled = False
            serport.PouzivatCtecku = False
            nmDelkaKodu.Enabled = False
        Else
            cboBaud.Enabled = True
            cboData.Enabled = True
            cboHandshake.Enabled = True
            cboParity.Enabled = True
            cboPort.Enabled = True
            cboStop.Enabled = True
            btnOpenPort.Enabled = True
            btnClosePort.Enabled = True
            nmDelkaKodu.Enabled = True
            serport.PouzivatCtecku = True
        End If

    End Sub

    ''' <summary>
    ''' Backing field returned by SettingChanged.
    ''' </summary>
    Private iSettingChange As Boolean = False

End Class
End Namespace
