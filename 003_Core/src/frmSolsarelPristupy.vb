''' <summary>
''' Shows access data for one licence. The constructor stores the licence ID, the Solsarel client
''' and the shop-owner licence, then passes them at once to CtlSolsarelPristupy1.Nacist, so the
''' control is filled before the form is shown. Cancel closes the form with DialogResult.OK.
''' </summary>
Public Class frmSolsarelPristupy
    Dim LicenceID As Integer = -1
    Dim AIS As Solsarel.SolsarelClient = Nothing
    Dim ShopOwnerLIcence As String = ""

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New(ByVal _LicenceID As Integer, ByVal _Ais As Solsarel.SolsarelClient, ByVal _ShopOwnerLicence As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        LicenceID = _LicenceID
        AIS = _Ais
        ShopOwnerLIcence = _ShopOwnerLicence

        Nacist()
    End Sub
    Private Sub Nacist()
        CtlSolsarelPristupy1.Nacist(LicenceID, AIS, ShopOwnerLIcence)

    End Sub
End Class
