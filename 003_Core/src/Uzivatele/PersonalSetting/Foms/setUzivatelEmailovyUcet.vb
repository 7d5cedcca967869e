Imports Core.NETCore

Namespace Uzivatele.PersonalSetting.Foms
Public Class setUzivatelEmailovyUcet
    ''' <summary>
    ''' Record ID of the account row. The constructor replaces the -1, and the SELECT, UPDATE and
    ''' DELETE statements all filter on it.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' When True, closing with Cancel deletes the row with ID iID. Ulozit only updates and never
    ''' inserts, so the row must already exist when the form opens.
    ''' </summary>
    Dim iAddNewMode As Boolean = False
    ''' <summary>
    ''' Owner user ID, written into the IDUzivatel column on each save.
    ''' </summary>
    Dim iIDUzivatel As Integer = -1

    Public Sub New(ByVal _ID As Integer, ByVal _IDUzivatel As Integer, ByVal _AddNewMode As Boolean)
        MyBase.New()

        'Toto volání je vyžadováno Návrhářem.
        InitializeComponent()

        'Přidejte všechny inicializační položky za volání InitializeComponent().
        iID = _ID
        iAddNewMode = _AddNewMode
        iIDUzivatel = _IDUzivatel
        ' Loading runs only after the fields are assigned, because the SELECT filters on iID.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim cmd As New SqlClient.SqlCommand
        Dim SQLReader As SqlClient.SqlDataReader = Nothing

        Try
            ' If no row matches the ID, Read returns False and the controls keep their designer
            ' defaults.
            cmd.CommandText = "SELECT * FROM UZIVATELE_EmailoveUcty WITH (NOLOCK) WHERE ID=" & iID

            cmd.Connection = Database.Connection

            SQLReader = cmd.ExecuteReader

            If SQLReader.Read Then
                ' Appending "" turns a DBNull into an empty string before Trim is applied.
                Me.txtNazev.Text = Trim(SQLReader("Nazev") & "")
                Me.txtMailFrom.Text = Trim(SQLReader("SMTPMailFrom") & "")
                Me.txtSMTPServer.Text = Trim(SQLReader("SMTPServer") & "")
                Me.txtSMTPLogin.Text = Trim(SQLReader("SMTPLogin") & "")
                ' The password is not trimmed, so leading or trailing spaces are kept exactly as
                ' stored.
                Me.txtSMTPPass.Text = SQLReader("SMTPPass") & ""
                ' Val gives 0 for an empty or non-numeric value; for example, "587" becomes 587.
                Me.nmSMTPPort.Value = Val(SQLReader("SMTPPort") & "")
                ' Only a stored value of exactly 1 checks the box; 0, null or any other value
                ' leaves it unchecked.
                If Val(SQLReader("SMTPUseSSL") & "") = 1 Then
                    Me.chkUseSSL.Checked = True
                Else
                    Me.chkUseSSL.Checked = False
                End If
            End If
        Catch
        Finally
            ' The reader and command are closed whether or not the read succeeded.
            Database.Close(SQLReader, cmd)
        End Try
    End Sub

    Private Function Ulozit() As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Try
            ' Port and SSL flag are numeric and built into the SQL text, while the text fields go
            ' in as parameters. A checked box is written as 1 and unchecked as 0, which matches
            ' the test in Nacist.
            cmd.CommandText = "UPDATE UZIVATELE_EmailoveUcty SET " & _
                              "IDUzivatel=" & iIDUzivatel & ", " & _
                              "Nazev=@Nazev, " & _
                              "SMTPServer=@SMTPServer, " & _
                              "SMTPLogin=@SMTPLogin, " & _
                              "SMTPPass=@SMTPPass, " & _
                              "SMTPPort=" & CStr(nmSMTPPort.Value) & ", " & _
                              "SMTPMailFrom=@SMTPMailFrom, " & _
                              "SMTPUseSSL=" & IIf((chkUseSSL.Checked) = True, 1, 0) & " " & _
                              " WHERE ID=" & iID
            cmd.Parameters.AddWithValue("@Nazev", txtNazev.Text)
            cmd.Parameters.AddWithValue("@SMTPServer", txtSMTPServer.Text)
            cmd.Parameters.AddWithValue("@SMTPLogin", txtSMTPLogin.Text)
            cmd.Parameters.AddWithValue("@SMTPPass", txtSMTPPass.Text)
            cmd.Parameters.AddWithValue("@SMTPMailFrom", txtMailFrom.Text)
            cmd.Connection = Database.Connection
            ' The number of affected rows is not checked, so True is returned even if no row had
            ' this ID.
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' A failed save is reported and the dialog stays open.
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return False
        Finally
            Database.Close(cmd)
        End Try
    End Function

    Private Function Verify() As Boolean
        ' The checks run in the order name, server, sender and stop at the first empty one, so
        ' each click shows at most one message.
        If Trim(Me.txtNazev.Text).Length = 0 Then
            MsgBox("Název účtu je povinný údaj.", MsgBoxStyle.Information)
            Return False
        End If

        If Trim(Me.txtSMTPServer.Text).Length = 0 Then
            MsgBox("SMTP server je povinný údaj.", MsgBoxStyle.Information)
            Return False
        End If

        If Trim(Me.txtMailFrom.Text).Length = 0 Then
            MsgBox("Emailová adresa odesilatele je povinný údaj.", MsgBoxStyle.Information)
            Return False
        End If

        Return True
    End Function

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' AndAlso means nothing is saved unless validation passes. On any failure the form stays
        ' open and DialogResult is left unchanged.
        If Verify() = True AndAlso Ulozit() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub setUzivatelEmailovyUcet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This handler runs on every close. Only a Cancel result in add-new mode deletes the row.
        ' Closing a ShowDialog form with the title-bar button also sets Cancel.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode = True Then
            'budu smazany data z uzivatele_mailuctech, ulozenz pri kliknuti prida uzivatel
            Dim cmd As New SqlClient.SqlCommand
            Try
                cmd.CommandText = "DELETE FROM UZIVATELE_EmailoveUcty WHERE ID=" & iID
                cmd.Connection = Database.Connection
                ' Errors from the delete are ignored and the form still closes.
                cmd.ExecuteNonQuery()
            Catch
            Finally
                Database.Close(cmd)
            End Try
        End If
    End Sub

    Private Sub btnSendTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTestEmail.Click
        Try
            ' The test checks only the server and sender, not the account name. It uses the
            ' current, unsaved control values, so settings can be tried before saving.
            If Trim(Me.txtSMTPServer.Text).Length = 0 Then
                MsgBox("SMTP server je povinný údaj.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If Trim(Me.txtMailFrom.Text).Length = 0 Then
                MsgBox("Emailová adresa odesilatele je povinný údaj.", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim paRecipient As String
            ' InputBox returns an empty string when cancelled, and the Length test below then
            ' skips sending.
            paRecipient = InputBox("Příjemce emailu")

            If paRecipient.Length > 0 Then
                Dim m As EmailCommunication.EmailMessage
                Dim s As New Settings.SMTPSetting

                With s
                    .SMTPServer = Trim(Me.txtSMTPServer.Text)
                    .SMTPServerLogin = Trim(Me.txtSMTPLogin.Text)
                    .SMTPServerPass = Me.txtSMTPPass.Text
                    .SMTPServerPort = Me.nmSMTPPort.Value
                    .SMTPUseSSL = Me.chkUseSSL.Checked
                    .SMTPServerMailFrom = Trim(Me.txtMailFrom.Text)
                End With

                m = New EmailCommunication.EmailMessage(s, paRecipient, "Testmail from Ixleza personal account", "Test email send from Ixleza application (personal account)")
                ' The result shown comes from SendMessage's return value. Exceptions fall to the
                ' Catch, which shows their full text.
                If EmailCommunication.Email.SendMessage(m) Then
                    MsgBox("Email byl odeslán.", MsgBoxStyle.Information)
                Else
                    MsgBox("Email se nepodařilo odeslat.", MsgBoxStyle.Exclamation)
                End If
            End If

        Catch ex As Exception
            MsgBox("Email se nepodařilo odeslat." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
