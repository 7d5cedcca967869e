' Shows a caption, a description and a busy indicator, and offers a cancel panel only when built
' with AllowCancel. A click only sets a flag, and the caller polls it through a SetInfo overload
' that has a Cancel parameter.
Imports Infragistics.Win.Misc

Public Class frmProgressSimple

    Private iAllowCancel As Boolean = False
    Private iCanceled As Boolean = False

    Public Sub New(ByVal AllowCancel As Boolean)


        InitializeComponent()

        iAllowCancel = AllowCancel

        Panel_Cancel.Visible = AllowCancel


    End Sub

    Public Sub SetInfo(ByVal Caption As String, ByVal Desc As String, ByRef Cancel As Boolean)

        lblCaption.Text = Caption
        lblDescription.Text = Desc

        Cancel = iCanceled

        ' Reading the flag also clears it and re-enables the button, so one click is reported to
        ' one SetInfo call only; later calls see False until the next click.
        If iCanceled Then
            iCanceled = False
            BtnStorno.Enabled = True
        End If

        UltraActivityIndicator1.Start()

    End Sub

    Public Sub SetInfo(ByRef Cancel As Boolean)

        Cancel = iCanceled

        If iCanceled Then
            iCanceled = False
            BtnStorno.Enabled = True
        End If

    End Sub

    Public Sub SetInfo(ByVal Caption As String, ByVal Desc As String)

        lblCaption.Text = Caption
        lblDescription.Text = Desc

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        If iCanceled = False Then
            iCanceled = True
            BtnStorno.Enabled = False
        End If
 
    End Sub

    Private Sub lblCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCaption.Click

    End Sub

    ''' <summary>
    ''' Keeps the window title in step with each caption set through SetInfo.
    ''' </summary>
    Private Sub lblCaption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCaption.TextChanged

        Me.Text = lblCaption.Text

    End Sub
End Class
