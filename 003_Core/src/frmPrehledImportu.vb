Public Class frmPrehledImportu

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Loads the import list during construction, so the form opens already filled.
        CtlPrehledImportu1.Nacist()
    End Sub
End Class
