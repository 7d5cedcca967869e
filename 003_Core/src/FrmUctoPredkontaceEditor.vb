Public Class FrmUctoPredkontaceEditor

    ''' <summary>
    ''' Nacist must follow InitializeComponent, which creates Ucto_Predkontace_Editor1; before that
    ''' it is Nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Ucto_Predkontace_Editor1.Nacist()
    End Sub

End Class
