''' <summary>
''' A user control that shows a caption, a description and an image, each property passing straight
''' through to its child control. Its height is pinned at 75 on every resize. The private Translate
''' routine hands the whole control to Translator while layout is suspended.
''' </summary>
Public Class AXCaption

    Private Sub Translate()
        ' Suspending layout lets the translated texts change without a relayout after each
        ' control.
        Me.SuspendLayout()
        Translator.TranslateContainer(Me)
        Me.ResumeLayout()
    End Sub

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Public Property Caption() As String
        Get
            Return Me.LblCaption.Text
        End Get
        Set(ByVal value As String)
            Me.LblCaption.Text = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.LblDescription.Text
        End Get
        Set(ByVal value As String)
            Me.LblDescription.Text = value
        End Set
    End Property

    Public Property Image() As System.Drawing.Image
        Get
            Return Me.ImgCaption.Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            Me.ImgCaption.Image = value
        End Set
    End Property

    Private Sub AXCaption_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Only the height is forced, so width still follows docking or anchoring; any
            ' exception from the set is swallowed.
            Me.Height = 75
        Catch ex As Exception

        End Try
    End Sub
End Class
