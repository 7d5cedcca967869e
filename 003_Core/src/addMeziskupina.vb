' Edits one row of SKLAD_Produkty_CIS_Meziskupiny, chosen by ID, in a dialog. The constructor
' loads Nazev, Popis and Rabat into the controls. OK sets DialogResult and closes, and FormClosing
' then validates and saves through an UPDATE. Ulozit and FormClosing share the iUlozitChyba flag,
' so a failed save keeps the dialog open. Errors go either to an event list or to a message box,
' depending on the current user's interface type.
Imports Core.NETCore
Imports System.Reflection

Public Class addMeziskupina
    ''' <summary>
    ''' Row ID used by both the SELECT and the UPDATE; it stays -1 until the constructor assigns it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iNewMode As Boolean = False
    ''' <summary>
    ''' Set by Ulozit when the save throws, and read by FormClosing right after that call.
    ''' </summary>
    Dim iUlozitChyba As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal NewMode As Boolean)
        InitializeComponent()
        iID = ID
        iNewMode = NewMode
        ' Runs after InitializeComponent because Nacist writes into the controls.
        Me.Nacist()
    End Sub

    Private Sub Nacist()
        Dim oCmd As New SqlClient.SqlCommand
        Dim cReader As SqlClient.SqlDataReader
        Try

            oCmd.CommandText = "SELECT * FROM SKLAD_Produkty_CIS_Meziskupiny WHERE ID=" & iID
            oCmd.Connection = Database.Connection
            cReader = oCmd.ExecuteReader

            ' When no row matches the ID, Read returns False and the controls keep their designer
            ' values.
            If (cReader.Read) Then
                ' Concatenating with "" turns a DBNull column into an empty string before Trim.
                TxtNazev.Text = Trim(cReader("Nazev") & "")
                txtPopis.Text = Trim(cReader("Popis") & "")
                nm_Rabat_Procenta.Text = Database.cSysnum((cReader("Rabat") & ""))
            End If
        Catch ex As Exception
            ' When the interface type is Events, the error is added as an event; otherwise a
            ' message box shows it.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cReader, oCmd)
        End Try
    End Sub

    Private Sub Ulozit()
        ' Reset on each call so that an earlier failure does not keep blocking the close.
        iUlozitChyba = False
        Dim oCmd As New SqlClient.SqlCommand


        Try

            ' Nazev and Popis are sent as parameters, while Rabat is put into the SQL text through
            ' Database.cSQLnum.
            oCmd.CommandText = "UPDATE     SKLAD_Produkty_CIS_Meziskupiny SET" & _
                          "            Nazev=@Nazev," & _
                          "                    Popis=@Popis," & _
                            "                    Rabat=" & Database.cSQLnum(Me.nm_Rabat_Procenta.Value) & _
                          " WHERE      ID=" & iID
            oCmd.Parameters.AddWithValue("@Nazev", Me.TxtNazev.Text)
            oCmd.Parameters.AddWithValue("@Popis", Me.txtPopis.Text)
            oCmd.Connection = Database.Connection
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            iUlozitChyba = True
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(oCmd)
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Setting OK before Close makes FormClosing validate and save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Function ValidateForm() As Boolean
        If TxtNazev.Text.Length = 0 Then
            MsgBox("Název je poviný", MsgBoxStyle.Information)
            TxtNazev.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub addMeziskupina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any DialogResult other than OK skips both validation and saving.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = False Then
                ' Cancelling the close keeps the user's input so the name can be entered; Ulozit
                ' is not called.
                e.Cancel = True
                Exit Sub
            End If
            Ulozit()
            If iUlozitChyba Then
                ' Keeping the dialog open when saving failed, so OK is not returned.
                e.Cancel = True
            End If


        Else
            'storno 
            If iNewMode = True Then
                ' Only dialogs opened in new mode take this path on cancel.
                DeleteOnCancelNew()

            End If
        End If
    End Sub

    Private Sub DeleteOnCancelNew()
    End Sub


End Class
