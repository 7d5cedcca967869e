' Dialog that reads a bar code through an embedded bar-code control and shows a description text
' box; the caller sets Popis and BarCode before showing it and reads BarCode afterwards. It closes
' with OK when the control reports a non-empty code or OK is pressed, and with Cancel from the
' Cancel button.
Namespace Hardware
Public Class BarCodeReader
    Inherits System.Windows.Forms.Form

    Private Sub CtlBarCode1_BarCodeReaded(ByVal BarCode As String) Handles CtlBarCode1.BarCodeReaded
        ' An empty reading still closes the form but leaves DialogResult unset, so a ShowDialog
        ' caller does not get OK.
        If CtlBarCode1.BarCode <> "" Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Public Sub New()

        InitializeComponent()

    End Sub


    Public Property Popis() As String
        Get
            Return txtPopis.Text
        End Get
        Set(ByVal Value As String)
            txtPopis.Text = Value
        End Set
    End Property
    Public Property BarCode() As String
        Get
            Return CtlBarCode1.BarCode
        End Get
        Set(ByVal Value As String)
            CtlBarCode1.BarCode = Value
        End Set
    End Property
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        CtlBarCode1.SetCurLang()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BarCodeReader_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Focus goes to the bar-code control on load and on every activation so input lands there;
        ' any exception while focusing is swallowed.
        Try
            CtlBarCode1.Focus()

        Catch

        End Try
    End Sub

    Private Sub BarCodeReader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CtlBarCode1.Focus()

        Catch

        End Try

    End Sub
End Class
End Namespace
