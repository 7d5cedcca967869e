Public Class FrmSeznamUhrad

    Private Sub FrmSeznamUhrad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Nacist must run after InitializeComponent creates Synaptic_Uhrady_Seznam1.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Synaptic_Uhrady_Seznam1.Nacist()

    End Sub

End Class
