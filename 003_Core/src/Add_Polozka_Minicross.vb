' Implements a dialog that edits one SYSTEM_Kontakty_Cross row holding a supplier's foreign code,
' foreign name, brand, product group and a confirmation flag. One constructor reserves a new ID
' through Database.NewID and prefills the fields; the other loads an existing row through Nacist.
' When the form closes with OK, ValidateForm runs first and then Ulozit writes the row with an
' UPDATE keyed by iID. A failed check or failed save cancels the close. Closing any other way in
' new mode deletes the row under the reserved ID.
Imports Core.NETCore

Public Class Add_Polozka_Minicross
    ''' <summary>
    ''' Set only by the constructors; in the Closing handler it decides whether a non-OK close
    ''' deletes the row under iID.
    ''' </summary>
    Dim AddNewMode As Boolean = False
    Dim iID As Integer = -1
    Dim iIDDodavatel As Integer = -1
    ''' <summary>
    ''' Becomes True only after the UPDATE runs without an exception, so the Closing handler can
    ''' keep the form open when saving failed.
    ''' </summary>
    Dim bUlozeno As Boolean = False

    ''' <summary>
    ''' Exposes the reserved or loaded row ID so a caller can read it once the dialog has closed.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    Public Sub New(ByVal Kod As String, ByVal Nazev As String, ByVal Znacka As String, ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer)

        ' TOTO VOLÁNÍ JE VYŽADOVÁNO DESIGNEREM.
        Me.InitializeComponent()
        AddNewMode = True
        ' The ID is taken before anything is saved; both Ulozit's WHERE clause and
        ' DeleteOnCancelNew target this same ID.
        iID = Database.NewID("SYSTEM_Kontakty_Cross")
        iIDDodavatel = IDDodavatel
        TxtCiziKod.Text = Kod
        TxtCiziNazev.Text = Nazev
        txtZnacka.Text = Znacka
        Me.CtlProductGroup1.IDSkupina = IDSkupina
        ' Přidejte libovolný inicializační kód po volání InitializeComponent()
    End Sub
    Public Sub New(ByVal ID As Integer)

        ' TOTO VOLÁNÍ JE VYŽADOVÁNO DESIGNEREM.
        Me.InitializeComponent()
        AddNewMode = False
        iID = ID
        Me.Nacist()
        ' Přidejte libovolný inicializační kód po volání InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the controls from the row with ID iID. If no row matches, the controls keep their
    ''' current values and iIDDodavatel stays -1.
    ''' </summary>
    Private Sub Nacist()
        Dim oCommand As New SqlClient.SqlCommand
        Dim oDataReader As SqlClient.SqlDataReader
        Try
            oCommand.CommandText = ("SELECT * from SYSTEM_Kontakty_Cross where ID=" & iID)
            oCommand.Connection = Database.Connection
            oDataReader = oCommand.ExecuteReader

            If oDataReader.Read Then
                ' A NULL ID_Produkt becomes -1, so ValidateForm still asks for a group.
                Me.CtlProductGroup1.IDSkupina = CInt(IIf(IsDBNull(oDataReader("ID_Produkt")), -1, Val(oDataReader("ID_Produkt") & "")))
                TxtCiziNazev.Text = Trim(oDataReader("Cizi_Nazev") & "")
                TxtCiziKod.Text = Trim(oDataReader("Cizi_Kod") & "")
                txtZnacka.Text = Trim(oDataReader("Znacka") & "")
                ' A NULL ID_Kontakt concatenates to an empty string, and Val of that is 0.
                iIDDodavatel = CInt(Val(oDataReader("ID_Kontakt") & ""))
                ' Only the value 1 ticks the box, so NULL, 0 or any other number leaves it
                ' unticked.
                If Val(oDataReader("Is_True") & "") = 1 Then
                    ChkOkCon.Checked = True
                Else
                    ChkOkCon.Checked = False
                End If

            End If
        Catch ex As Exception
            ' Exceptions are not rethrown. They go to the event list for Events-type users and to
            ' a message box for everyone else.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(oDataReader, oCommand)
        End Try
    End Sub
    Private Sub Ulozit()
        Dim oCommand As New SqlClient.SqlCommand
        Try
            ' The three text fields go through CorrectSQLString with the values 150, 40 and 50.
            ' The checkbox is stored as 1 or 0, which matches what Nacist reads back.
            oCommand.CommandText = "UPDATE         SYSTEM_Kontakty_Cross " & _
                                   "SET                " & _
                                   "ID_Produkt=" & Me.CtlProductGroup1.IDSkupina & ", " & _
                                   "                       Cizi_Nazev='" & Database.CorrectSQLString(TxtCiziNazev.Text, 150) & "' , " & _
                                   "                       Cizi_Kod='" & Database.CorrectSQLString(TxtCiziKod.Text, 40) & "' , " & _
                                  "                       Znacka='" & Database.CorrectSQLString(txtZnacka.Text, 50) & "', " & _
                                   "                       ID_Kontakt=" & Me.iIDDodavatel & ", " & _
                                   "                       Is_True=" & IIf(Me.ChkOkCon.Checked = True, 1, 0) & " " & _
                                   "WHERE          ID=" & iID

            oCommand.Connection = Database.Connection
            oCommand.ExecuteNonQuery()
            bUlozeno = True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(oCommand)
        End Try


    End Sub

    ''' <summary>
    ''' A foreign code is required. If no group ID is set yet but a group code has been typed,
    ''' Hledat is asked to resolve it, and the form is rejected if the ID is still -1 afterwards.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If TxtCiziKod.Text.Trim.Length = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2324#>"), MsgBoxStyle.Exclamation)
            TxtCiziKod.Focus()
            Return False
        End If
        If Me.CtlProductGroup1.IDSkupina = -1 Then

            If Me.CtlProductGroup1.txtGroupCode.Text.Trim.Length = 0 Then

                MsgBox(Translator.LocalizedStringByKey("<LS:2323#>"), MsgBoxStyle.Exclamation)
                CtlProductGroup1.Focus()
                Return False
            End If
            CtlProductGroup1.Hledat()
            If Me.CtlProductGroup1.IDSkupina = -1 Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2323#>"), MsgBoxStyle.Exclamation)
                CtlProductGroup1.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' There is no Try here, so a failing DELETE raises its exception inside the Closing handler.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim oCommand As New SqlClient.SqlCommand("DELETE SYSTEM_Kontakty_Cross where ID=" & iID, Database.Connection)
        oCommand.ExecuteNonQuery()
        Database.Close(oCommand)
    End Sub

    ''' <summary>
    ''' For OK, the close goes ahead only when validation passes and bUlozeno shows the save
    ''' succeeded. Any other DialogResult closes without saving and removes the reserved row in new
    ''' mode.
    ''' </summary>
    Private Sub FrmZapocet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                    If Not bUlozeno Then
                        e.Cancel = True
                    End If
                Else
                    e.Cancel = True
                End If

            Case Else
                If AddNewMode Then
                    DeleteOnCancelNew()
                End If
        End Select
    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Setting DialogResult before Close is what sends the Closing handler down the
        ' validate-and-save path.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
