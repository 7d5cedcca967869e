' Edits one row of the POZNAMKY table, chosen by the ID passed to the constructor. The constructor
' stores the keys and mode, then Nacist loads the text and sets the character limit. OK checks the
' text and calls Ulozit, which runs an UPDATE and sets bUlozeno so OK knows whether to close.
' FormClosing deletes the row in add-new mode unless the dialog closed with OK. Each database step
' reports errors to the private event list or a message box, depending on the user's interface
' type.
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.UI
Imports Core.Login.Enums
Imports Core.NETCore.EventsPrivate.Enums
Public Class Add_Poznámka
    ''' <summary>
    ''' Key of the POZNAMKY row; the load, the update and the delete all filter on it.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDDoklad As Integer = -1
    Private iTyp As IO.Files.Enums.AttachDocType = IO.Files.Enums.AttachDocType.vsechny_
    ''' <summary>
    ''' Stays -1 until Nacist finds the row, then becomes 4000; the counter label, the OK check and
    ''' the text passed to CorrectSQLString all use it.
    ''' </summary>
    Public iMaxPocetZnaku As Integer = -1
    Public iAddNewMode As Boolean = False
    ''' <summary>
    ''' Reset to False at the start of each Ulozit and set True only after the UPDATE runs without
    ''' an exception; BtnOK_Click reads it.
    ''' </summary>
    Private bUlozeno As Boolean = False

    Sub New(ByVal ID As Integer, ByVal IDDoklad As Integer, ByVal Typ As IO.Files.Enums.AttachDocType, ByVal AddNewMode As Boolean)
        ' Toto volání je vyžadováno návrhářem.
        Me.InitializeComponent()
        Me.iID = ID
        Me.iIDDoklad = IDDoklad
        Me.iTyp = Typ
        Me.iAddNewMode = AddNewMode
        ' Runs after InitializeComponent because it writes into TxtPoznamka and lblInfo.
        Me.Nacist()

    End Sub


    Private Sub Nacist()
        Dim SQLCommand As New SqlClient.SqlCommand, reader As SqlClient.SqlDataReader = Nothing
        Try
            SQLCommand.CommandText = "SELECT * from POZNAMKY WHERE ID=" & iID
            SQLCommand.Connection = Database.Connection
            reader = SQLCommand.ExecuteReader
            ' Only the first row is read. If no row matches, the limit stays -1, so the counter
            ' shows "/ -1" and any non-empty text counts as over the limit.
            If reader.Read = True Then
                ' Appending "" turns a DBNull value into an empty string before Trim.
                Me.TxtPoznamka.Text = Trim(reader("Poznamka") & "")
                Me.iMaxPocetZnaku = 4000

            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on success and failure alike, so the reader and command are closed and the
            ' label is refreshed either way.
            Database.Close(reader, SQLCommand)
            SetInfoText()
        End Try
    End Sub

    Private Sub Ulozit()
        Dim SQLCommand As New SqlClient.SqlCommand
        Me.bUlozeno = False
        Try
            ' Rewrites the document, user and type, and stamps Datum with the server's GetDate();
            ' the text goes through Database.CorrectSQLString with the current limit.
            SQLCommand.CommandText = "UPDATE     POZNAMKY SET" & _
                    "            ID_Doklad=" & iIDDoklad & "," & _
                    "                    ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                    "                    Datum=GetDate() ," & _
                    "                    Poznamka='" & Database.CorrectSQLString(Me.TxtPoznamka.Text, Me.iMaxPocetZnaku) & "' ," & _
                    "                    ID_Typ=" & CInt(Me.iTyp) & " WHERE      ID=" & iID

            SQLCommand.Connection = Database.Connection
            SQLCommand.ExecuteNonQuery()
            ' Reached whenever ExecuteNonQuery does not throw, even if no row was changed.
            Me.bUlozeno = True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
        End Try
    End Sub

    Private Sub TxtPoznamka_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPoznamka.ValueChanged
        SetInfoText()
    End Sub

    Public Sub SetInfoText()
        ' For 120 characters and a limit of 4000, the label ends with "120 / 4000".
        Me.lblInfo.Text = Translator.LocalizedStringByKey("<LS:3024#>") & " " & Me.TxtPoznamka.TextLength & " / " & Me.iMaxPocetZnaku

        ' The comparison is strict, so exactly 4000 characters stays black and 4001 turns crimson,
        ' matching the check in BtnOK_Click.
        If Me.TxtPoznamka.TextLength > Me.iMaxPocetZnaku Then
            Me.lblInfo.Appearance.ForeColor = Color.Crimson

        Else
            Me.lblInfo.Appearance.ForeColor = Color.Black

        End If
    End Sub

    Private Sub DeleteOnCancelNew()
        Dim SQLCommand As New SqlClient.SqlCommand
        Try
            SQLCommand.CommandText = "DELETE FROM POZNAMKY WHERE ID=" & iID
            SQLCommand.Connection = Database.Connection
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
        End Try
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' In add-new mode the row already exists before the dialog opens, so cancelling deletes
        ' it. The delete runs in FormClosing, which Storno, Esc and the title-bar button all reach.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Add_Poznámka_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only BtnOK_Click sets OK, and only after a successful save, so every other close in
        ' add-new mode removes the row; in edit mode nothing is deleted.
        If Me.iAddNewMode = True AndAlso Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DeleteOnCancelNew()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Try
            ' Whitespace-only text is rejected, but the length check below counts the untrimmed
            ' text.
            If Trim(Me.TxtPoznamka.Text).Length = 0 Then
                MsgBox(Translator.LocalizedStringByKey("<LS:3025#>"), MsgBoxStyle.Information)
                Exit Sub
            Else
                If Me.TxtPoznamka.TextLength > Me.iMaxPocetZnaku Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:3026#>"), MsgBoxStyle.Information)
                    Exit Sub
                Else
                    ' Ulozit reports its own errors and does not rethrow; on failure the dialog
                    ' stays open.
                    Ulozit()
                    If Not Me.bUlozeno Then Exit Sub
                End If
            End If
            ' DialogResult must be OK before Close, so that FormClosing keeps the new row.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

End Class
