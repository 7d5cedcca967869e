Public Class frmProjectHomePage

    ''' <summary>
    ''' The info views can only be initialised after InitializeComponent creates CtlHPProjectInfo1
    ''' and CtlHPProjectInfo2.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.CtlHPProjectInfo1.init_info(ctlHPProjectInfo.ProjectInfoViewType.ForCurrentUser)
        Me.CtlHPProjectInfo2.init_info(ctlHPProjectInfo.ProjectInfoViewType.ForDelegateUsers)

    End Sub

    Private Sub frmProjectHomePage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
