Public Class frmProjectTemplates

    ''' <summary>
    ''' Loads the grid at construction, so the window opens already filled.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CtlTemplates1.LoadForm()
    End Sub

End Class
