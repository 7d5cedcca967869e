Imports Core.CurrentConnection

''' <summary>
''' Dialog that asks for a password and lets an OK result through only after it matches the current
''' user's stored value.
''' </summary>
Public Class FrmHesloPokladna

#Region "Buttons"
    ''' <summary>
    ''' In a modal dialog, setting DialogResult already closes the form, so Close is called only
    ''' when it is shown modelessly; either way the Closing handler does the check.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Reads the current account's row and compares the trimmed Heslo_3 value (DBNull becomes empty
    ''' through &amp; "") with the untrimmed box text, case-sensitively. A missing row and a wrong
    ''' password give the same message, clear the box and return False.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim RSO As New ADODB.Recordset
        RSO.Open("SELECT * from UZIVATELE_Ucty where ID=" & mdCurrent.User.IDAccount, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try
        If Not RSO.EOF Then
            If Trim(RSO.Fields("Heslo_3").Value & "") = TxtHeslo.Text Then
                Return True
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:804#>"), MsgBoxStyle.Information)
                TxtHeslo.Text = ""
                TxtHeslo.Focus()
                Return False
            End If
        Else
            MsgBox(Translator.LocalizedStringByKey("<LS:804#>"), MsgBoxStyle.Information)
            TxtHeslo.Text = ""
            TxtHeslo.Focus()
            Return False
        End If
        Finally
            ' Runs on every path, including the early Returns.
            RSO.Close()
        End Try
    End Function

    Private Sub FrmHesloPotvrzeni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                ' A failed check cancels the close, so the dialog stays open for another try.
                If Not ValidateForm() Then e.Cancel = True
            Case Else
                ' The close box and Storno both end as Cancel.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
    End Sub

    Private Sub FrmHesloPotvrzeni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            TxtHeslo.Focus()
        Catch
        End Try
    End Sub

    Private Sub FrmHesloPotvrzeni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TxtHeslo.Focus()
        Catch
        End Try
    End Sub

End Class
