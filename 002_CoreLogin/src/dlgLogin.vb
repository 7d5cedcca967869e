''' <summary>
''' A modal login dialog. It fills the interface and login-type combo boxes, restores the last
''' choices and user name from saved settings, and calls SetTlacitka to show the fields that fit the
''' chosen mode. Pressing OK only sets DialogResult, and FormClosing then runs ValidateForm.
''' ValidateForm checks the name and password through Login.Connection and has SetUser build the
''' shared User object; a failed check cancels the close so the user can retry. A successful OK
''' saves the login type, interface and user name, which New reads back on the next start.
''' </summary>
Public Class dlgLogin
    Private Sub Translate()
        Me.SuspendLayout()
        Translator.TranslateContainer(Me)
        Me.ResumeLayout()
        Me.Text = Translator.LocalizedString(1)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AxCaption1.Caption = Translator.LocalizedString(9)
        Me.AxCaption1.Description = Translator.LocalizedString(10)
        ' The order items are added fixes the indexes used by the Select Case below: Standard 0,
        ' ExternalSimpleInterfaceA 1, Stock 2, Presentation 3, Server 4, Terminal 5. Inserting or
        ' reordering items means updating that mapping too.
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.Standard, Translator.LocalizedString(11))
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.ExternalSimpleInterfaceA, Translator.LocalizedString(25))
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.Stock, Translator.LocalizedString(12))
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.Presentation, Translator.LocalizedString(13))
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.Server, Translator.LocalizedString(14))
        Me.CboRozhrani.Items.Add(Enums.InterfaceTypes.Terminal, Translator.LocalizedString(15))
        ' Index 0 is the fallback: a stored interface value that matches no case below leaves
        ' Standard selected.
        Me.CboRozhrani.SelectedIndex = 0
        Me.CboZpusobPrihlaseni.Items.Add(Enums.LoginTypes.NamePassword, Translator.LocalizedString(16))
        Me.CboZpusobPrihlaseni.Items.Add(Enums.LoginTypes.Card, Translator.LocalizedString(17))
        ' GetSetting returns the stored string, or the Standard value on first run; Val turns a
        ' non-numeric string into 0 before CInt.
        Select Case CInt(Val(GetSetting("SYNAPTIC", "LOGINDLG", "LastInterfaceType", CInt(Enums.InterfaceTypes.Standard))))

            Case Enums.InterfaceTypes.Standard
                CboRozhrani.SelectedIndex = 0
            Case Enums.InterfaceTypes.ExternalSimpleInterfaceA
                CboRozhrani.SelectedIndex = 1
            Case Enums.InterfaceTypes.Stock
                CboRozhrani.SelectedIndex = 2
            Case Enums.InterfaceTypes.Presentation
                CboRozhrani.SelectedIndex = 3
            Case Enums.InterfaceTypes.Server
                CboRozhrani.SelectedIndex = 4
            Case Enums.InterfaceTypes.Terminal
                CboRozhrani.SelectedIndex = 5

        End Select
        Select Case CInt(Val(GetSetting("SYNAPTIC", "LOGINDLG", "LastUserLoginType", CInt(Enums.LoginTypes.NamePassword))))

            Case Enums.LoginTypes.NamePassword
                CboZpusobPrihlaseni.SelectedIndex = 0
            Case Enums.LoginTypes.Card
                CboZpusobPrihlaseni.SelectedIndex = 1

        End Select

        ' Restores the last user name, which is empty on first run; the Activated handler uses it
        ' to decide where focus goes.
        Me.txtJmeno.Text = GetSetting("SYNAPTIC", "LOGINDLG", "LastUser", "")

        ' Loaded is set only after both combos have a selection, because SetTlacitka reads
        ' SelectedItem from each and the ValueChanged handlers fire while the items are still
        ' being set up.
        Loaded = True
        SetTlacitka()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult closes the modal dialog through FormClosing (no Close: under Mono it would close again, past a cancelled check).
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' FormClosing does nothing for Cancel, so this close skips validation and saves no
        ' settings.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs each time the form is activated, not just once. In name/password mode it puts focus in
    ''' the password box when a name is already filled, for example one restored from LastUser;
    ''' otherwise it focuses the name box. Card mode leaves focus as it is.
    ''' </summary>
    Private Sub dlgLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If CboZpusobPrihlaseni.SelectedItem.DataValue = Enums.LoginTypes.NamePassword Then
            If Len(Me.txtJmeno.Text) > 0 Then
                Me.txtHeslo.Focus()
            Else
                Me.txtJmeno.Focus()
            End If
        End If
    End Sub

    Private Sub dlgLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                ' Only an OK result is validated, so closing with any other DialogResult passes
                ' through unchecked.
                If ValidateForm() = False Then
                    ' Resetting to None together with e.Cancel keeps the dialog open. Pressing OK
                    ' again sets OK and goes through this check once more.
                    DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                Else
                    ' The settings are written only after validation succeeds, under the same keys
                    ' New reads.
                    SaveSetting("SYNAPTIC", "LOGINDLG", "LastUserLoginType", CboZpusobPrihlaseni.SelectedItem.DataValue)
                    SaveSetting("SYNAPTIC", "LOGINDLG", "LastInterfaceType", CboRozhrani.SelectedItem.DataValue)
                    SaveSetting("SYNAPTIC", "LOGINDLG", "LastUser", txtJmeno.Text)
                End If
            Case Windows.Forms.DialogResult.Cancel

        End Select

    End Sub

    Private Function ValidateForm() As Boolean
        Dim blnOK As Boolean
        Try
            ' ne terminal -> musí projít kompletní login
            If CInt(CboRozhrani.SelectedItem.DataValue) <> Enums.InterfaceTypes.Terminal Then
                Select Case CInt(CboZpusobPrihlaseni.SelectedItem.DataValue)
                    Case Enums.LoginTypes.NamePassword
                        ' Trim makes a whitespace-only name count as empty, but the query below
                        ' still receives the untrimmed text.
                        If Len(Trim(Me.txtJmeno.Text)) = 0 Then
                            MsgBox(Translator.LocalizedString(18), MsgBoxStyle.Information)
                            Me.txtJmeno.Focus()
                            Return False
                        End If
                        If Len(Trim(Me.txtHeslo.Text)) = 0 Then
                            MsgBox(Translator.LocalizedString(19), MsgBoxStyle.Information)
                            Me.txtHeslo.Focus()
                            Return False
                        End If
                        ' Looks up the account by login, joined to its owning user. Users whose
                        ' Archivace is non-zero are excluded, and a NULL Archivace counts as 0.
                        ' Only the first matching row is read.
                        Dim sqlCmd As New SqlClient.SqlCommand("SELECT UZIVATELE_Ucty.ID, UZIVATELE_Ucty.Heslo FROM UZIVATELE_Ucty with (nolock) JOIN UZIVATELE with (nolock) ON UZIVATELE_Ucty.ID_Uzivatel=UZIVATELE.ID WHERE  UZIVATELE_Ucty.Login = @Login and isnull(UZIVATELE.Archivace,0)=0 ", Login.Connection)
                        sqlCmd.Parameters.AddWithValue("@Login", txtJmeno.Text)
                        Dim sqlDr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
                        If sqlDr.Read Then
                            ' The stored password is trimmed but the typed one is not. A stored
                            ' "abc " matches a typed "abc" but not "abc ".
                            If Trim(sqlDr.Item("Heslo") & "") = txtHeslo.Text Then
                                SetUser(Val(sqlDr.Item("ID") & ""))
                            Else
                                MsgBox(Translator.LocalizedString(20), MsgBoxStyle.Information)
                                Me.txtHeslo.Text = ""
                                ' Each failure path closes the reader and command and clears the
                                ' password box before returning False.
                                Login.Close(sqlDr, sqlCmd)
                                Return False
                            End If
                        Else
                            MsgBox(Translator.LocalizedString(21), MsgBoxStyle.Information)
                            Me.txtHeslo.Text = ""
                            Login.Close(sqlDr, sqlCmd)
                            Return False
                        End If
                        Login.Close(sqlDr, sqlCmd)
                    ' Card login runs no check and does not call SetUser, so validation succeeds
                    ' and User keeps whatever value it already had.
                    Case Enums.LoginTypes.Card
                End Select
            Else
                SetUser(-1)
            End If
            blnOK = True
        Catch ex As Exception
            ' Any exception, such as a failing query, is shown with the method name and the full
            ' exception text; returning False then cancels the close.
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return False
        End Try
        Return blnOK
    End Function
    ''' <summary>
    ''' Reads one account by ID along with its owning user and, through a LEFT JOIN on the same
    ''' account table by ID_Skupina, the group account's login. It then replaces the shared User
    ''' with an ActiveUser that also carries the currently selected login and interface types.
    ''' </summary>
    Private Sub SetUser(ByVal IDAccount As Integer)
        ' ISNULL turns missing name parts into empty strings, and the outer trims remove the edge
        ' spaces. For example, no titles with Jmeno "A" and Prijmeni "B" gives " A B ", which
        ' becomes "A B".
        Dim sqlCmd As New SqlClient.SqlCommand("SELECT     RTRIM(LTRIM(isnull(Titul_Pred,'') + ' ' + isnull(Jmeno,'') + ' ' + isnull(Prijmeni,'') + ' ' + isnull(Titul_Za,''))) as Jmeno," & _
           "            UZIVATELE.ID_Provereni," & _
           "            Ucty.ID_Uzivatel," & _
           "            Ucty.ID_Skupina," & _
           "            Ucty.Heslo," & _
           "            Ucty.Pin," & _
           "            Ucty.Je_Supervisor," & _
           "            Ucty.BlockedModules," & _
           "            Skupiny.Login as Skupina " & _
           "FROM       UZIVATELE " & _
           "           JOIN " & _
           "           (SELECT * FROM UZIVATELE_Ucty where ID=" & IDAccount & ") Ucty " & _
           "           ON UZIVATELE.ID=Ucty.ID_Uzivatel " & _
           "           LEFT JOIN " & _
           "           (SELECT * FROM UZIVATELE_Ucty ) Skupiny " & _
           "           ON Ucty.ID_Skupina=Skupiny.ID " & _
           "           ", Login.Connection)

        Dim sqlDr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
        Dim sPin As String
        Dim iIDUser As Integer
        If sqlDr.Read Then
            ' Pokud jsme přišli průchodem přes kartu (bez jména), ještě nebyl ID_Uzivatel načten
            iIDUser = Val(sqlDr.Item("ID_Uzivatel") & "")
            Dim iIDGroup As Integer
            iIDGroup = Val(sqlDr.Item("ID_Skupina") & "")
            Dim sJmeno As String, sSkupina As String
            Dim IsSuperVisor As Boolean
            sJmeno = Trim(sqlDr.Item("Jmeno") & "")

            ' Skupina is empty when the account has no group, because the LEFT JOIN yields NULL
            ' and & "" turns it into an empty string.
            sSkupina = Trim(sqlDr.Item("Skupina") & "")
            ' sPin takes the Heslo column, while iPin takes the Pin column through Val, so a
            ' non-numeric or NULL Pin becomes 0.
            sPin = Trim(sqlDr.Item("Heslo") & "")
            Dim iPin As Integer
            Dim iIDUserType As Integer
            iPin = Val(sqlDr.Item("Pin") & "")
            iIDUserType = Val(sqlDr.Item("ID_Provereni") & "")
            ' Only a value of exactly 1 marks a supervisor; NULL or any other value gives False.
            If Val(sqlDr.Item("Je_Supervisor") & "") = 1 Then
                IsSuperVisor = True
            Else
                IsSuperVisor = False
            End If
            User = New ActiveUser(iIDUser, IDAccount, iIDGroup, sJmeno, sSkupina, IsSuperVisor, sPin, iPin, iIDUserType, CboZpusobPrihlaseni.SelectedItem.DataValue, CboRozhrani.SelectedItem.DataValue, UserSetting.GetUserBlockedModules(Trim(sqlDr.Item("BlockedModules") & "")))
        Else
            ' When no row is found, User becomes a placeholder: user and group IDs of -1, an empty
            ' name, no supervisor rights and no blocked modules, still with the chosen login and
            ' interface types.
            User = New ActiveUser(-1, IDAccount, -1, "", "", False, "", 0, 0, CboZpusobPrihlaseni.SelectedItem.DataValue, CboRozhrani.SelectedItem.DataValue, UserSetting.GetUserBlockedModules(""))
        End If
        Login.Close(sqlDr, sqlCmd)
    End Sub

    Private Sub CboZpusobPrihlaseni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboZpusobPrihlaseni.ValueChanged
        ' Ignores changes made while New is still filling the combos; New calls SetTlacitka once
        ' itself after Loaded is set.
        If Loaded = False Then Exit Sub

        SetTlacitka()
    End Sub
    Private Sub ShowAnimation()

    End Sub

    Private Sub HideAnimation()

    End Sub

    Private Sub CboRozhrani_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboRozhrani.ValueChanged
        If Loaded = False Then Exit Sub
        SetTlacitka()
    End Sub
    Private Loaded As Boolean = False
    Private KodKarty As String = "neni"
    ''' <summary>
    ''' Works in three ordered steps. It first resets every control to visible, then applies the
    ''' login-type case, and finally the Terminal override. Because the override runs last it wins:
    ''' Card plus Terminal hides the card label and the login-type chooser but shows OK again.
    ''' </summary>
    Private Sub SetTlacitka()
        ' Default View-----------------------
        Me.txtHeslo.Visible = True
        Me.txtJmeno.Visible = True
        Me.lblJmeno.Visible = True
        Me.lblHeslo.Visible = True
        Me.LblPrihlaseniKartou.Visible = True
        Me.BtnOK.Visible = True
        Me.CboZpusobPrihlaseni.Visible = True
        Me.lblZpusobPrihlaseni.Visible = True
        '-------------------------------------
        Select Case CInt(CboZpusobPrihlaseni.SelectedItem.DataValue)
            ' The cases use the literal values 1 and 2; any other login-type value keeps the
            ' default view.
            Case 1 ' Login Password

                Me.lblJmeno.Visible = True
                Me.lblHeslo.Visible = True
                Me.txtJmeno.Visible = True
                Me.txtHeslo.Visible = True
                Me.LblPrihlaseniKartou.Visible = False
                Me.BtnOK.Visible = True
                AxCaption1.Image = My.Resources.Keys_48

                HideAnimation()
            Case 2
                ' zde networking a ctecka

                Me.LblPrihlaseniKartou.Location = Me.txtJmeno.Location
                ' Card mode places the card label where the name box sits and hides both
                ' credential fields and the OK button.
                Me.lblJmeno.Visible = False
                Me.lblHeslo.Visible = False
                Me.txtJmeno.Visible = False
                Me.txtHeslo.Visible = False
                Me.LblPrihlaseniKartou.Visible = True
                Me.BtnOK.Visible = False
                AxCaption1.Image = My.Resources.card48
                ShowAnimation()
        End Select
        Select Case CType(CboRozhrani.SelectedItem.DataValue, Enums.InterfaceTypes)
            ' Terminal hides every credential control and the login-type chooser, matching
            ' ValidateForm, which skips the credential check for this interface.
            Case Enums.InterfaceTypes.Terminal ' 8
                ' Názory uživatelů nemají cenu a ani vliv 
                Me.txtHeslo.Visible = False
                Me.txtJmeno.Visible = False
                Me.lblJmeno.Visible = False
                Me.lblHeslo.Visible = False
                Me.LblPrihlaseniKartou.Visible = False
                Me.BtnOK.Visible = True
                Me.CboZpusobPrihlaseni.Visible = False
                Me.lblZpusobPrihlaseni.Visible = False
        End Select


    End Sub
End Class
