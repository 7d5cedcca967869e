' Decides whether a user account holds a numbered permission by querying UZIVATELE_Opravneni,
' first for the account's group and then, for accounts with INDIV_RIGHTS = 1, for the account
' itself. An individual row may be time-limited, and JeOpravneniDocasne and JeOpravneniPlatne read
' its OmezitPlatnost and PlatnostDo columns to decide. Each granted check is logged through
' ZapisPristup, while a refusal is logged only when the caller asked for the FrmNemaPristup
' dialog. The two shorter OveritOpravneni overloads use the current connection's account and let
' supervisors through without any query or logging.
Namespace Uzivatele
Public Class Opravneni
    ''' <summary>
    ''' Passes ViewLockInfo = True, so a refusal for a non-supervisor always shows the no-access
    ''' dialog.
    ''' </summary>
    Public Shared Function OveritOpravneni(ByVal IDOpravneni As Integer) As Boolean
        If CurrentConnection.mdCurrent.User.IsSupervisor = True Then
            Return True
        Else
            Return OveritOpravneni(IDOpravneni, CurrentConnection.mdCurrent.User.IDAccount, True)
        End If
    End Function

    Public Shared Function OveritOpravneni(ByVal IDOpravneni As Integer, ByVal ViewLockInfo As Boolean) As Boolean
        If CurrentConnection.mdCurrent.User.IsSupervisor = True Then
            Return True
        Else
            Return OveritOpravneni(IDOpravneni, CurrentConnection.mdCurrent.User.IDAccount, ViewLockInfo)
        End If
    End Function

    ''' <summary>
    ''' Unlike the shorter overloads, this one has no supervisor bypass. Trace: the group lacks the
    ''' right, the account has INDIV_RIGHTS = 1, and its own row has OmezitPlatnost = 1 with
    ''' PlatnostDo already past. The result is False, and with ViewLockInfo the dialog appears and a
    ''' refusal is logged. Any exception returns False after RaiseErr.
    ''' </summary>
    Public Shared Function OveritOpravneni(ByVal IDOpravneni As Integer, ByVal IDUcetUzivatele As Integer, ByVal ViewLockInfo As Boolean) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim rst As SqlClient.SqlDataReader
        cmd.Connection = NETCore.Database.Connection
        Try
            ' The group ID comes from Uzivatel.GetIDSkupiny, so ID_Uzivatel holds a group ID in
            ' this query and an account ID in the individual query below.
            cmd.CommandText = "SELECT * from  UZIVATELE_Opravneni WHERE " _
                            & "         ID_Uzivatel=" & Uzivatel.GetIDSkupiny(IDUcetUzivatele) & " AND" _
                            & "                ID_Opravneni=" & IDOpravneni

            rst = cmd.ExecuteReader
            If rst.Read = True Then
                OveritOpravneni = True 'Skupina má oprávnění
                rst.Close()
            Else
                OveritOpravneni = False
                ' The reader must be closed before cmd runs another reader on the same connection.
                rst.Close()
                ' Only accounts of type OpravneniUzivatele get an individual check;
                ' OpravneniSkupiny and Nezname stop here with False.
                If TypOpravneni(IDUcetUzivatele) = Opravneni.enums_TypOpravneniUzivatele.OpravneniUzivatele Then
                    'Nemá práva skupina, takže
                    cmd.CommandText = "SELECT * from  UZIVATELE_Opravneni WHERE " _
                                    & "         ID_Uzivatel=" & IDUcetUzivatele & " AND" _
                                    & "                ID_Opravneni=" & IDOpravneni
                    rst = cmd.ExecuteReader
                    If rst.Read = True Then 'Má oprávnění uživatel
                        rst.Close()
                        ' JeOpravneniDocasne and JeOpravneniPlatne each open their own reader for
                        ' the same row, which is why rst was closed just above.
                        If JeOpravneniDocasne(IDOpravneni, IDUcetUzivatele) = True Then
                            'Je dočasné
                            If JeOpravneniPlatne(IDOpravneni, IDUcetUzivatele) = True Then
                                'Je dočasné, ale platí
                                OveritOpravneni = True
                            Else
                                'Je dočasné, ale neplatí
                                OveritOpravneni = False
                            End If
                        Else
                            'Je trvalé
                            OveritOpravneni = True
                        End If
                        NETCore.Database.Close(rst, cmd)
                    Else
                        'Nemá oprávnění
                        OveritOpravneni = False
                        NETCore.Database.Close(rst, cmd)
                    End If
                End If
            End If

            ' The access is logged under the current connection's user ID, not IDUcetUzivatele,
            ' even when a different account was checked.
            If OveritOpravneni = True Then
                ZapisPristup(CurrentConnection.mdCurrent.User.ID, IDOpravneni, True)
            Else
                If ViewLockInfo = True Then
                    Dim frm As New Uzivatele.Forms.FrmNemaPristup(IDOpravneni)
                    frm.ShowDialog()
                    ZapisPristup(CurrentConnection.mdCurrent.User.ID, IDOpravneni, False)
                End If
            End If

        Catch
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:1015#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            OveritOpravneni = False
        Finally
            NETCore.Database.Close(rst, cmd)
        End Try
    End Function

    Public Shared Sub ZapisPristup(ByVal IDUzivatel As Integer, ByVal IDOpravneni As Integer, ByVal Authorized As Boolean)
        Try
            ' The record is written by an UPDATE of the row whose ID NETCore.Database.NewID
            ' returns for this table. Datum is set on the server by getdate(), and Authorized is
            ' stored as 1 or 0. Errors are reported through RaiseErr and not rethrown, so the
            ' caller's check result is unaffected.
            Dim newID As Integer = NETCore.Database.NewID("UZIVATELE_Opravneni_Pristupy")
            Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE_Opravneni_Pristupy SET ID_Uzivatel=" & IDUzivatel & ", " _
                                              & "ID_Opravneni=" & IDOpravneni & ", " _
                                              & "Datum=getdate(), " _
                                              & "Authorized=" & IIf(Authorized = True, 1, 0) & " WHERE ID=" & newID,
                                              NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        Catch
            NETCore.UserInterface.UI.RaiseErr("Chyba : " & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Nezname (-1) is returned only when the INDIV_RIGHTS lookup throws.
    ''' </summary>
    Public Enum enums_TypOpravneniUzivatele As Integer
        OpravneniSkupiny = 1
        OpravneniUzivatele = 2
        Nezname = -1
    End Enum

    ''' <summary>
    ''' Same lookup as the overload below, but for the current connection's account.
    ''' </summary>
    Public Shared Function TypOpravneni() As enums_TypOpravneniUzivatele
        Try
            Dim cmd As New SqlClient.SqlCommand("SELECT INDIV_RIGHTS from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, NETCore.Database.Connection)
            If Val(cmd.ExecuteScalar & "") = 1 Then
                TypOpravneni = enums_TypOpravneniUzivatele.OpravneniUzivatele
            Else
                TypOpravneni = enums_TypOpravneniUzivatele.OpravneniSkupiny
            End If
            NETCore.Database.Close(cmd)
        Catch
            TypOpravneni = enums_TypOpravneniUzivatele.Nezname
        End Try
    End Function

    Public Shared Function TypOpravneni(ByVal IDUcetUzivatele As Integer) As enums_TypOpravneniUzivatele
        Try
            Dim cmd As New SqlClient.SqlCommand("SELECT INDIV_RIGHTS from UZIVATELE_Ucty where ID=" & IDUcetUzivatele, NETCore.Database.Connection)
            ' A NULL or missing value becomes an empty string, which Val turns into 0, so such
            ' accounts count as group-only. Only a value that Val reads as 1 selects individual
            ' rights.
            If Val(cmd.ExecuteScalar & "") = 1 Then
                TypOpravneni = enums_TypOpravneniUzivatele.OpravneniUzivatele
            Else
                TypOpravneni = enums_TypOpravneniUzivatele.OpravneniSkupiny
            End If
            NETCore.Database.Close(cmd)
        Catch
            TypOpravneni = enums_TypOpravneniUzivatele.Nezname
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when FrmHesloPokladna closes with OK; any other dialog result, including
    ''' cancelling, gives False.
    ''' </summary>
    Public Shared Function PotvrzeniPokladny() As Boolean
        Dim frm As New FrmHesloPokladna
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared ReadOnly Property JeOpravneniDocasne(ByVal IDOpravneni As Integer) As Boolean
        Get
            Return JeOpravneniDocasne(IDOpravneni, CurrentConnection.mdCurrent.User.IDAccount)
        End Get
    End Property

    ''' <summary>
    ''' Reads only the first matching row. OmezitPlatnost = 1 marks the grant as time-limited, while
    ''' any other value or no row at all gives False (permanent).
    ''' </summary>
    Public Shared ReadOnly Property JeOpravneniDocasne(ByVal IDOpravneni As Integer, ByVal IDUcetUzivatele As Integer) As Boolean
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim rst As SqlClient.SqlDataReader
            cmd = New SqlClient.SqlCommand("SELECT OmezitPlatnost FROM UZIVATELE_Opravneni WHERE " _
                                         & "     ID_Opravneni=" & IDOpravneni & " AND" _
                                         & "            ID_Uzivatel=" & IDUcetUzivatele & "        ", NETCore.Database.Connection)

            rst = cmd.ExecuteReader
            If rst.Read = True Then
                If Val(rst("OmezitPlatnost") & "") = 1 Then
                    JeOpravneniDocasne = True 'Oprávnění je dočasné
                Else
                    JeOpravneniDocasne = False 'Oprávnění není dočasné
                End If
            Else
                JeOpravneniDocasne = False
            End If
            NETCore.Database.Close(rst, cmd)
        End Get
    End Property

    Public Shared ReadOnly Property JeOpravneniPlatne(ByVal IDOpravneni As Integer) As Boolean
        Get
            Return JeOpravneniPlatne(IDOpravneni, CurrentConnection.mdCurrent.User.IDAccount)
        End Get
    End Property

    Public Shared ReadOnly Property JeOpravneniPlatne(ByVal IDOpravneni As Integer, ByVal IDUcetUzivatele As Integer) As Boolean
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim rst As SqlClient.SqlDataReader
            cmd = New SqlClient.SqlCommand("SELECT PlatnostDo FROM UZIVATELE_Opravneni WHERE " _
                                         & "     ID_Opravneni=" & IDOpravneni & " AND" _
                                         & "            ID_Uzivatel=" & IDUcetUzivatele & "        ", NETCore.Database.Connection)

            rst = cmd.ExecuteReader
            If rst.Read = True Then
                ' PlatnostDo is parsed from its string form and must lie strictly after Now, so a
                ' grant expiring at this instant is already invalid. A missing row also gives
                ' False.
                If DateTime.mdDateTime.DateTimeFromString(rst("PlatnostDo") & "") > Now Then
                    JeOpravneniPlatne = True
                Else
                    JeOpravneniPlatne = False
                End If
            Else
                JeOpravneniPlatne = False
            End If
            NETCore.Database.Close(rst, cmd)
        End Get
    End Property

End Class
End Namespace
