''' <summary>
''' Dialog that asks for a password and compares it with the Heslo_2 value stored for the current
''' user's account. Pressing OK sets DialogResult and closes, and the Closing handler then runs
''' ValidateForm. A mismatch or a missing account row cancels the close, clears the box and
''' refocuses it, while Cancel closes without checking.
''' </summary>
Public Class FrmHesloPotvrzeni

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal dialog closes on its own once DialogResult is set, so only a modeless one needs
        ' an explicit Close.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean
        Dim rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command

        cmd.ActiveConnection = CurrentConnection.mdCurrent.ADO
        cmd.CommandText = "SELECT * from UZIVATELE_Ucty where ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CurrentConnection.mdCurrent.User.IDAccount))
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try

        If rs.EOF = False Then
            ' The stored value is trimmed, and a Null becomes an empty string through the & ""
            ' concatenation; the typed text is not trimmed.
            If Trim(rs.Fields("Heslo_2").Value & "") = TxtHeslo.Text Then
                Return True
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:811#>"), MsgBoxStyle.Information)
                TxtHeslo.Text = ""
                TxtHeslo.Focus()
                Return False
            End If
        Else
            ' A missing account row shows the same message as a wrong password.
            MsgBox(Translator.LocalizedStringByKey("<LS:811#>"), MsgBoxStyle.Information)
            TxtHeslo.Text = ""
            TxtHeslo.Focus()
            Return False
        End If
        Finally
            ' Runs on every return path, so the recordset is closed after each check.
            rs.Close()
        End Try
    End Function

    Private Sub FrmHesloPotvrzeni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                ' Only an OK result is validated; a failed check sets e.Cancel, which keeps the
                ' dialog open.
                If ValidateForm() = False Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub FrmHesloPotvrzeni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Focus is set again on each activation, and any error from it is ignored.
            TxtHeslo.Focus()
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub FrmHesloPotvrzeni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TxtHeslo.Focus()
        Catch Ex As Exception

        End Try
    End Sub

End Class
