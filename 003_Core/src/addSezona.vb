' A dialog that edits one row of GLOBAL_CIS_Seasons, selected by ID. The constructor loads the
' row's name, description and from/to month and day into the controls. Closing with OK validates
' the name and writes the values back with an UPDATE, so the row must already exist, even in new
' mode. Closing any other way in new mode deletes the row. Load, save and delete errors are caught
' and reported rather than thrown: they are logged as an event for the Events interface and shown
' in a message box otherwise.
Option Strict Off
Option Explicit On

Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums
Imports System.Data.SqlClient
Imports System.Reflection

Public Class addSezona
    ''' <summary>
    ''' Row key for all three statements, concatenated straight into the SQL text.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, any close that is not OK deletes the row identified by iID.
    ''' </summary>
    Private iNewMode As Boolean = False
    ''' <summary>
    ''' Set only after the UPDATE succeeds. FormClosing reads it to keep the form open when saving
    ''' failed.
    ''' </summary>
    Private iSaved As Boolean = False

    Sub New(ByVal ID As Integer, ByVal NewMode As Boolean)
        MyBase.New()
        Me.InitializeComponent()

        iID = ID
        iNewMode = NewMode

        'Nacitaci metoda
        Nacist()
    End Sub

    ''' <summary>
    ''' If no row matches iID, the controls keep their designer values. Appending "" turns DBNull
    ''' into an empty string before Trim or Val.
    ''' </summary>
    Private Sub Nacist()
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        Try
            cmd.CommandText = "SELECT * FROM GLOBAL_CIS_Seasons WHERE ID=" & iID

            cmd.Connection = Database.Connection

            dr = cmd.ExecuteReader()
            If dr.Read Then
                TxtNazev.Text = Trim(dr("Name") & "")
                txtPopis.Text = Trim(dr("Popis") & "")
                ' A NULL FromMonth becomes "", Val("") gives 0, and the control text becomes "0".
                nmFromMesic.Text = Val(dr("FromMonth") & "")
                nmFromDen.Text = Val(dr("FromDay") & "")
                nmToMesic.Text = Val(dr("ToMonth") & "")
                nmToDen.Text = Val(dr("ToDay") & "")
            End If
        Catch ex As Exception
            ' For the Events interface the error is logged as an event instead of shown in a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        Finally
            Database.Close(dr, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Name and description go in as parameters, while the four numeric controls are passed through
    ''' Val and concatenated as numbers. On any exception iSaved stays False.
    ''' </summary>
    Private Sub Ulozit()
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "UPDATE " & _
                                " GLOBAL_CIS_Seasons" & _
                                " SET " & _
                                "   Name=@Name, " & _
                                "   Popis=@Popis, " & _
                                "   FromMonth=" & Val(nmFromMesic.Value) & ", " & _
                                "   FromDay=" & Val(nmFromDen.Value) & ", " & _
                                "   ToMonth=" & Val(nmToMesic.Value) & ", " & _
                                "   ToDay=" & Val(nmToDen.Value) & _
                                " WHERE " & _
                                "   ID=" & iID
            cmd.Parameters.AddWithValue("@Name", TxtNazev.Text & "")
            cmd.Parameters.AddWithValue("@Popis", txtPopis.Text & "")

            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
            iSaved = True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' FormClosing checks this result to choose between saving and discarding, so it must be
        ' set before Close.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Only the name is required. Length is not trimmed, so a name of spaces passes.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If TxtNazev.Text.Length = 0 Then
            MsgBox("Název je poviný", MsgBoxStyle.Information)
            TxtNazev.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub addMeziskupina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ' A failed validation cancels the close, leaving the user in the form with the name
            ' box focused.
            If Not ValidateForm() Then
                e.Cancel = True
            Else
                ' Ulozit reports its errors instead of throwing, so the form stays open when the
                ' update fails.
                Ulozit()
                If Not iSaved Then e.Cancel = True
            End If
        Else
            ' Closing with the window's close box also reaches this branch because the result is
            ' not OK, so a new row is removed there too.
            If iNewMode Then DeleteOnCancelNew()
        End If
    End Sub

    ''' <summary>
    ''' If the delete fails, the error is reported but the close is not cancelled, so the row
    ''' remains.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "DELETE GLOBAL_CIS_Seasons WHERE ID=" & iID

            cmd.Connection = Database.Connection

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub

End Class
