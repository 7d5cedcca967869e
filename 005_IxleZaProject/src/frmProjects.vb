Public Class frmProjects

    ''' <summary>
    ''' LoadForm runs in the constructor, so the list fills before the form is shown.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CtlProjects1.LoadForm()

    End Sub

End Class
