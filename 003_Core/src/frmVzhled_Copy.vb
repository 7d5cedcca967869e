' A dialog that copies one saved setting row, chosen by the ID given to the constructor, to each
' user the operator checks. The constructor fills the list with non-archived users. OK sets the
' dialog result and closes. FormClosing then checks that at least one user is checked and calls
' Ulozit to insert the copies. If a check or insert fails, the close is cancelled and the dialog
' stays open. Errors go to the event log or a message box, depending on the current user's
' interface type.
Imports System.Data.SqlClient
Imports Core.Login.Enums
Imports Core.Dialogs
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc

Public Class frmVzhled_Copy

    ''' <summary>
    ''' ID of the GLOBAL_Seting_User row whose values are copied; -1 until the constructor sets it.
    ''' </summary>
    Dim iID As Integer = -1

    ''' <summary>
    ''' Set by Ulozit when an insert fails.
    ''' </summary>
    Dim bChyba As Boolean = False

    Public Sub New(ByVal ID As Integer)

        InitializeComponent()

        iID = ID

        ' Runs after InitializeComponent because it fills lstUsers.
        Nacist()

    End Sub

    Private Sub Nacist()

        Dim cmd As New SqlCommand
        Dim rs As SqlDataReader = Nothing

        Try

            Me.lstUsers.Items.Clear()
            lstUsers.ItemSettings.DefaultImage = My.Resources.Business_Man_Blue
            'Načtení uživatelů
            cmd.CommandText = "SELECT * FROM v_UZIVATELE_Jmeno where Je_Archivovan=0 AND Je_Uzivatel=1 ORDER BY UZIVATEL "
            cmd.Connection = NETCore.Database.Connection

            rs = cmd.ExecuteReader()
            While rs.Read
                ' The key holds the user ID as text, which Ulozit reads back with Val; the value
                ' is the shown user name.
                Dim lst As New Infragistics.Win.UltraWinListView.UltraListViewItem(CStr(rs.Item("ID")))
                lst.Value = rs.Item("Uzivatel")
                lstUsers.Items.Add(lst)
            End While

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs whether or not the query succeeded.
            NETCore.Database.Close(rs, cmd)
        End Try

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        ' FormClosing validates and saves only when the result is OK, so it must be set before
        ' Close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Function ValidateForm() As Boolean

        If lstUsers.CheckedItems.Count = 0 Then
            MsgBox("Není vybrán žádný uživatel.", MsgBoxStyle.Information)
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub frmVzhled_Copy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then

            If ValidateForm() Then

                ' Reset so that a failure from an earlier attempt does not block this close.
                bChyba = False
                Ulozit()

                If bChyba Then
                    ' Rows inserted for users before the failure remain in the table.
                    e.Cancel = True
                Else
                    MsgBox("Kopírování je dokončeno.", MsgBoxStyle.Information)
                End If

            Else

                e.Cancel = True

            End If

        End If

    End Sub

    Private Sub Ulozit()

        Dim cmd As New SqlCommand

        cmd.Connection = NETCore.Database.Connection

        Try

            For Each lst As Infragistics.Win.UltraWinListView.UltraListViewItem In lstUsers.CheckedItems
                ' The new ID is the current maximum plus one, or 1 when the table is empty; with a
                ' maximum of 41, the copies get 42, then 43. GUID, Nastaveni, Nazev and Popis come
                ' from the source row, and IsDefault is set to 0.
                cmd.CommandText = "INSERT INTO GLOBAL_Seting_User (ID,[GUID],ID_Uzivatel,Nastaveni,Nazev,Popis,IsDefault) SELECT isnull((SELECT MAX(ID) FROM GLOBAL_Seting_User),0)+1,[GUID]," & Val(lst.Key) & ",Nastaveni,Nazev,Popis,0 FROM GLOBAL_Seting_User WHERE ID=" & iID
                cmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            ' The exception ends the loop, so the remaining checked users are not copied.
            bChyba = True
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(cmd)
        End Try

    End Sub

End Class
