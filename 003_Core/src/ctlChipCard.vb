' Reads fixed-length codes from a serial card reader into a user control. StartCom loads the
' reader settings, applies them to the port and opens it, recording either success or the error
' text. The DataReceived handler then collects incoming text, shows each complete code in the text
' box and raises DataReaded. StopCom closes the port on a separate thread.
Imports System.IO.Ports
Imports Core.Hardware
Imports System.Threading


Public Class ctlChipCard

    Private WithEvents sp As New System.IO.Ports.SerialPort
    Private iConnected As Boolean = False
    Private iConnectedErrorDescription As String = ""
    Dim serport As SerialPortCtecka.SerialPortSettings
    Dim data As String = ""
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Event DataReaded(ByVal kod As String)

    Public Sub StartCom()
        serport = Core.hardware.SerialPortCtecka.LoadSerPortSettings
        ' When the settings say the reader is not used, the port stays closed and Connected keeps
        ' its previous value.
        If serport.PouzivatCtecku = False Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2303#>"))
            Exit Sub
        End If
        sp.PortName = serport.Port
        sp.BaudRate = serport.Baud
        sp.DataBits = serport.DataBits
        sp.StopBits = serport.StopBits
        sp.Parity = serport.Parity
        sp.Handshake = serport.HandShake
        sp.ReadTimeout = 500  'nastavení jak dlouho můžeme čekat na data, než náprosto upustíme od myšlenky na nějakou odpověď
        sp.WriteTimeout = 500 'nastavení jak dlouho můžeme čekat na zápis, kdyby jej chtěl někdo použít
        Try
            sp.Open()
            Me.iConnected = True
        Catch ex As Exception
            Me.iConnected = False
            Me.iConnectedErrorDescription = Err.Description.ToString
        End Try
        
    End Sub

    Public Sub StopCom()
        If sp.IsOpen = True Then
            ' Close runs on a new thread, so the caller returns without waiting for the port to
            ' shut down.
            Dim zav As New Threading.Thread(AddressOf ClosePort)
            zav.Start()
        End If
    End Sub

    Private Sub ClosePort()
        sp.Close()
    End Sub


    Private Sub sp_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles sp.DataReceived
        ' The handler runs on a worker thread and can still fire while the port is closing.
        If sp.IsOpen = False Then
            Exit Sub
        End If
        Dim i As String
        i = sp.ReadExisting()
        data = data & i.ToString
        ' DelkaKodu counts the line terminator too, and any text beyond it drops the partial code
        ' so the next read starts clean.
        If data.Length > serport.DelkaKodu Then
            sp.DiscardInBuffer()
            data = ""
        End If

        ' With DelkaKodu 10, "12345678" plus CR and LF is 10 characters ending in code 10, so
        ' "12345678" is delivered.
        If data.Length = serport.DelkaKodu AndAlso Asc(Mid(data, data.Length, 1)) = 10 Then
            sp.DiscardInBuffer()
            data = data.Replace(vbLf, "")
            data = data.Replace(vbCr, "")
            ' The text box belongs to the UI thread; without a window handle it is set here.
            If Me.InvokeRequired Then Me.BeginInvoke(New Action(Of String)(AddressOf SetCardCode), data) Else SetCardCode(data)
            RaiseEvent DataReaded(Trim(data))
            data = ""
        End If

    End Sub

    Private Sub SetCardCode(ByVal kod As String)
        Me.TxtCardCode.Text = kod
    End Sub

    Public ReadOnly Property Status() As Boolean
        Get
            Return sp.IsOpen()
        End Get
    End Property

    ''' <summary>
    ''' Only StartCom's open attempt sets this, while Status reads the live port state instead.
    ''' </summary>
    Public Property Connected() As Boolean
        Get
            Return iConnected
        End Get
        Set(ByVal Value As Boolean)
            iConnected = Value
        End Set
    End Property

    Public Property ConnectedErrorDescription() As String
        Get
            Return iConnectedErrorDescription
        End Get
        Set(ByVal Value As String)
            iConnectedErrorDescription = Value
        End Set
    End Property

End Class
