''' <summary>
''' A form that builds its components and then passes the product and customer IDs to its price-info
''' control.
''' </summary>
Public Class frmPriceInfo

    Public Sub New(ByVal IDProdukt As Integer, ByVal IDZakaznik As Integer)
        InitializeComponent()

        CtlPriceInfo1.init_control(IDProdukt, IDZakaznik)
    End Sub

End Class
