''' <summary>
''' The program's own sign-in against PROJECT_Resources (ProjectUsers.LogIn). OK closes the dialog only
''' for a right login/password pair; a wrong pair says so and the dialog stays open. Storno = Cancel.
''' </summary>
Public Class frmProjectLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Trim(txtLogin.Text).Length = 0 Then
            MsgBox("Zadejte přihlašovací jméno.", MsgBoxStyle.Information)
            txtLogin.Focus()
            Exit Sub
        End If
        If ProjectUsers.LogIn(Trim(txtLogin.Text), txtHeslo.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("Nesprávné přihlašovací jméno nebo heslo.", MsgBoxStyle.Exclamation)
            txtHeslo.Text = ""
            txtHeslo.Focus()
        End If
    End Sub

    Private Sub frmProjectLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txtLogin.Text.Length > 0 Then txtHeslo.Focus() Else txtLogin.Focus()
    End Sub

    ''' <summary>
    ''' Prefills the login of the last successful sign-in.
    ''' </summary>
    Public Property LoginName() As String
        Get
            Return Trim(txtLogin.Text)
        End Get
        Set(ByVal value As String)
            txtLogin.Text = value
        End Set
    End Property

End Class
