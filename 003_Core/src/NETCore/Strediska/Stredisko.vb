Imports Core.Global

Namespace NETCore.Strediska
    ''' <summary>
    ''' Lookups on PROVOZOVNY_CIS_Strediska by branch ID. Except Nazev, each catches its own errors
    ''' and returns a fallback. The Events interface gets an event, others a message box.
    ''' </summary>
    Public Class Stredisko
        ''' <summary>
        ''' Získá název střediska podle jeho ID
        ''' </summary>
        Shared ReadOnly Property Nazev(ID As Integer, Optional WithNumber As Boolean = True) As String
            Get
                ' Both values are trimmed. For example, Number "12 " and Nazev " Brno" give "[12]
                ' Brno", or "Brno" without the number. An unknown ID yields the localized
                ' unknown-branch text. Database errors are not caught here.
                Dim cmd As New SqlClient.SqlCommand("SELECT Number,Nazev from PROVOZOVNY_CIS_Strediska where ID=" & ID, Database.Connection)
                ' sNazev is assigned on both branches of the If below, so it always holds a value
                ' by the time it is returned.
                Dim sNazev As String
                ' The reader runs on the shared Database.Connection, and only its first row is
                ' read. If several rows ever shared this ID, the first row the server returns
                ' would supply the name.
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If rdr.Read Then
                    If WithNumber Then
                        ' Appending "" turns a NULL column into an empty string before Trim. So a
                        ' NULL Number with Nazev "Brno" gives "[] Brno" rather than an error, and
                        ' a NULL Nazev with Number "7" gives "[7] ".
                        sNazev = "[" & Trim(rdr.Item("Number") & "") & "] " & Trim(rdr.Item("Nazev") & "")
                    Else
                        sNazev = Trim(rdr.Item("Nazev") & "")
                    End If
                Else
                    ' The fallback text comes from the translator under key 1007, so an unknown ID
                    ' returns that localized text rather than an empty string.
                    sNazev = Translator.LocalizedStringByKey(1007) 'Neznámé středisko
                End If
                ' The name has already been copied into sNazev, so the reader and the command can
                ' both be handed to Database.Close before the value is returned.
                Database.Close(rdr, cmd)
                Return sNazev
            End Get
        End Property
        ''' <summary>
        ''' Reads the ADR_JinaFirma value of one branch row and maps it to a Boolean. It is one of a
        ''' family of single-column getters that share the same query, report and close pattern.
        ''' </summary>
        Shared ReadOnly Property SamostatnaFirma(IDStredisko As Integer) As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    ' ExecuteScalar returns the first column of the first row, or Nothing when no
                    ' row matches. Appending "" and then Val turns both Nothing and a NULL value
                    ' into 0, and a stored 1 into 1.
                    cmd.CommandText = "SELECT ADR_JinaFirma FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' Only a stored 1 counts as a separate company. 0, NULL or a missing row give
                    ' False.
                    Return IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
                Catch ex As Exception
                    ' The message is "Chyba v : ", then the getter signature from
                    ' GetCurrentMethod, for example "Boolean get_SamostatnaFirma(Int32)", then the
                    ' full exception text. Users on the Events interface receive it as a _textinfo
                    ' event, and everyone else gets a modal OK box with an exclamation icon.
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return False
                Finally
                    ' Finally runs after the Return expression in Try or Catch has been evaluated,
                    ' so the command reaches Database.Close on both the success path and the error
                    ' path.
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Checks whether a branch is linked to a given outlet by matching both IDs on one row of
        ''' the branch table.
        ''' </summary>
        Shared ReadOnly Property MaPristupProvozovna(IDStredisko As Integer, IDProvozovna As Integer) As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    ' True when the branch row carries this outlet ID, and a missing branch counts
                    ' 0. The catch returns nothing explicitly, so an error yields False.
                    cmd.CommandText = "SELECT count(ID) as cid from PROVOZOVNY_CIS_Strediska with (nolock) WHERE ID=" & IDStredisko & " AND ID_Provozovna=" & IDProvozovna
                    cmd.Connection = Database.Connection
                    ' count(ID) always yields exactly one row, so ExecuteScalar never returns
                    ' Nothing here, and any count above zero gives True. For example, if branch 5
                    ' stores ID_Provozovna 3, the pair (5, 3) counts 1 and gives True, while (5,
                    ' 4) counts 0 and gives False.
                    Return IIf(Val(cmd.ExecuteScalar & "") > 0, True, False)
                Catch ex As Exception
                    ' The report has the same shape as in SamostatnaFirma, with the signature read
                    ' as "Boolean get_MaPristupProvozovna(Int32, Int32)".
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Returns the branch Number column as text, unlike Nazev, which wraps it in brackets
        ''' together with the name.
        ''' </summary>
        Shared ReadOnly Property CisloStrediska(IDStredisko As Integer) As String
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    ' Trim strips leading and trailing spaces from the stored value, so " 12 "
                    ' comes back as "12". A numeric column is converted to its string form by the
                    ' concatenation before trimming.
                    cmd.CommandText = "SELECT Number FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' A missing row or NULL gives an empty string. "---" is returned only on
                    ' error.
                    Return Trim(cmd.ExecuteScalar & "")
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return "---"
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Reads the CentralniObjednavky value of one branch. Any stored value other than 1, for
        ''' example 2 or -1, also gives False.
        ''' </summary>
        Shared ReadOnly Property CentralniObjednavky(IDStredisko As Integer) As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "SELECT CentralniObjednavky FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' Same rule as SamostatnaFirma: only 1 enables central ordering.
                    Return IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return False
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Id strediska, pro ktere se generuji centralni objednavky
        ''' </summary>
        Shared ReadOnly Property CentralniObjednavkyIDStredisko(IDStredisko As Integer) As Integer
            Get
                ' Reads the branch to which central orders of this branch are directed, stored in
                ' CentralniObjednavky_IDStredisko on the same row.
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "SELECT CentralniObjednavky_IDStredisko FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' 0, NULL or no row mean not configured and give -1. 0 comes back only after
                    ' an error, so callers can tell the two apart.
                    Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                    ' Val returns a Double, which is narrowed to Integer when assigned to iID. A
                    ' stored value that does not start with a number also becomes 0 and so returns
                    ' -1. A stored negative number passes through unchanged, so a stored -1 cannot
                    ' be told apart from the not-configured case.
                    If iID = 0 Then Return -1
                    Return iID
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return 0
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Id skladu strediska, pro ktere se generuji centralni objednavky
        ''' </summary>
        Shared ReadOnly Property CentralniObjednavkyIDSklad(IDStredisko As Integer) As Integer
            Get
                ' Each of these getters runs its own query. Fetching both the central-order branch
                ' and its warehouse therefore takes two separate round trips on
                ' Database.Connection.
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "SELECT CentralniObjednavky_IDSklad FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' Same convention as CentralniObjednavkyIDStredisko: -1 when not configured, 0
                    ' on error.
                    Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                    ' For example, a stored 42 returns 42, while a stored 0 or NULL, or a missing
                    ' row, returns -1.
                    If iID = 0 Then Return -1
                    Return iID
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return 0
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Sklad reklamačního skladu pro dané středisko.
        ''' </summary>
        ''' <value>ID Skladu</value>
        ''' <returns>ID Skladu</returns>
        Shared ReadOnly Property IDSkladReklamace(IDStredisko As Integer) As Integer
            Get
                ' -1 when the branch has no claims warehouse set, 0 on error.
                Dim cmd As New SqlClient.SqlCommand
                Try
                    ' Reads the claims warehouse column IDSklad_Reklamace. Its results follow the
                    ' same -1, positive ID and 0 pattern as the central-order getters.
                    cmd.CommandText = "SELECT IDSklad_Reklamace FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                    If iID = 0 Then Return -1
                    Return iID
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return 0
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Looks up the warehouse that receives returned goods for a branch, from the
        ''' IDSklad_Vratky column.
        ''' </summary>
        Shared ReadOnly Property IDSkladVraceneZbozi(IDStredisko As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "SELECT IDSklad_Vratky FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' -1 when the branch has no returns warehouse set, 0 on error.
                    Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                    ' A positive stored ID such as 17 comes back as 17, while 0, NULL or an
                    ' unknown branch all return -1.
                    If iID = 0 Then Return -1
                    Return iID
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    Return 0
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Looks up the buy-back warehouse from the IDSklad_Odkup column. Its value mapping and
        ''' error report match IDSkladVraceneZbozi exactly.
        ''' </summary>
        Shared ReadOnly Property IDSkladOdkup(IDStredisko As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "SELECT IDSklad_Odkup FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & IDStredisko
                    cmd.Connection = Database.Connection
                    ' -1 when the branch has no buy-back warehouse set, 0 on error.
                    Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                    If iID = 0 Then Return -1
                    Return iID
                Catch ex As Exception
                    If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    ' On error, 0 is returned after the report, as in the other warehouse getters,
                    ' so a caller checking for -1 alone would treat a failed lookup as a
                    ' configured warehouse with ID 0.
                    Return 0
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property
    End Class
End Namespace
