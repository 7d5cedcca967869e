''' <summary>
''' Edits one row of UZIVATELE_ucty chosen by iID. In AddNewMode the row must already exist, and any
''' close other than OK deletes it.
''' </summary>
Public Class Add_Skupina

    'iID skupiny
    Private iID As Integer = -1

    'zda se jedna o nove vlozeni
    Private AddNewMode As Boolean = False

    'zda nacteni zaznamu selhalo
    Private bChybaNacteni As Boolean = False

    'zda ulozeni zaznamu selhalo
    Private bChybaUlozeni As Boolean = False

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <param name="ID">ID skupiny</param>
    ''' <param name="AddNewMode">Jedna se o vlozeni noveho zaznamu</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Both fields must be set before Nacist, which reads the row by iID.
        Me.AddNewMode = AddNewMode
        iID = ID
        Nacist()
    End Sub

    Private Sub Nacist()
        Try
            Dim SQLCmd As New SqlClient.SqlCommand("SELECT * from UZIVATELE_ucty where ID=" & iID, NETCore.Database.Connection)
            Dim SQLReader As SqlClient.SqlDataReader = SQLCmd.ExecuteReader
            If SQLReader.Read Then
                ' Appending "" turns a DBNull into an empty string before Trim. If no row matches,
                ' both boxes stay empty.
                TxtNazev.Text = Trim(SQLReader("Login") & "")
                TxtPopis.Text = Trim(SQLReader("Popis") & "")
            End If
            NETCore.Database.Close(SQLReader, SQLCmd)
        Catch ex As Exception
            bChybaNacteni = True
            ' Errors go to the event log in the Events interface and to a message box otherwise;
            ' the form keeps running either way.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Ulozit()
        bChybaUlozeni = False
        Try
            ' Every save also writes ID_Typ=2, whatever the row held before.
            Dim SqlCmd As New SqlClient.SqlCommand("UPDATE     UZIVATELE_ucty " & _
                                                   "SET        Login=@Login," & _
                                                   "             Popis=@Popis," & _
                                                   "            ID_Typ=2 " & _
                                                   "WHERE      ID=" & iID, NETCore.Database.Connection)
            SqlCmd.Parameters.AddWithValue("@Login", TxtNazev.Text)
            SqlCmd.Parameters.AddWithValue("@Popis", TxtPopis.Text)
            ' If this fails, the error is reported and the dialog stays open.
            SqlCmd.ExecuteNonQuery()
            NETCore.Database.Close(SqlCmd)
        Catch ex As Exception
            bChybaUlozeni = True
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Nastaveni opravneni
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnPrava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrava.Click
        If Core.Uzivatele.Opravneni.OveritOpravneni(267) = False Then Exit Sub
        ' For a new group the editor works on the row already inserted, so a later cancel deletes
        ' that group row.
        Dim FrmEdit As New Core.Uzivatele.Setting.Forms.FrmEditOpravneni(iID)
        FrmEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Potvrzeni formulare
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Saving happens in FormClosing, not here.
        DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    ''' <summary>
    ''' Storno formulare
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape, Zavřít and any close without OK take the Case Else branch.
    ''' </summary>
    Private Sub Add_Skupina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                ' ValidateForm returns True for every input; OK saves unless loading failed.
                If ValidateForm() = True AndAlso Not bChybaNacteni Then
                    Ulozit()
                    If bChybaUlozeni Then e.Cancel = True
                Else
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode Then
                    DeleteOnCancelNew()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Validace formulare
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidateForm() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Smazani skupiny
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeleteOnCancelNew()
        Try
            ' Runs only in AddNewMode; a failure is reported and the form still closes.
            Dim SQLCmd As New SqlClient.SqlCommand("DELETE UZIVATELE_ucty where ID=" & iID, NETCore.Database.Connection)
            SQLCmd.ExecuteNonQuery()
            NETCore.Database.Close(SQLCmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Add_Skupina_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub
End Class
