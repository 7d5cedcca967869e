''' <summary>
''' Dialog that asks for the name of a target print server for one report. The OK button and the
''' Enter key both take the same save path, which rejects blank input with a message. On success it
''' stores the trimmed name through Core.Printing.UI.TargetVirtualServer for the report ID passed to
''' the constructor, then closes with OK. Cancel closes without saving. After an OK result, callers
''' read the saved name from TargetVS.
''' </summary>
Public Class frmPrintAddTargetVS

    Private iIDReport As Int32 = -1
    Private iTargetVS As String = ""

    Public ReadOnly Property TargetVS()
        Get
            Return iTargetVS
        End Get
    End Property

    Public Sub New(ByVal _IDReport As Int32)
        InitializeComponent()

        iIDReport = _IDReport

        txtTargetVS.Focus()
    End Sub

    Private Function Verify()
        Dim iReturn As New Object

        ' Input of only spaces counts as empty, because Trim runs before the length check.
        If Trim(txtTargetVS.Text).Length > 0 Then
            iReturn = True
        Else
            MsgBox("Nezadali jste název cílového tiskového serveru.!", MsgBoxStyle.Information)
            iReturn = False
        End If

        Return iReturn
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub Ulozit()
        If Verify() = True Then
            iTargetVS = Trim(txtTargetVS.Text)

            Core.Printing.UI.TargetVirtualServer(iIDReport) = iTargetVS

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Ulozit()
    End Sub

    Private Sub frmPrintAddTargetVS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Ulozit()
        End If
    End Sub
End Class
