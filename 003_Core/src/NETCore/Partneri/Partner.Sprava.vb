' Used by its callers (Partneri.AX.SeznamPartneri, Partneri.Kredit, ctlProductGroup): the supplier
' shortcut, the credit limits and deleting a partner of SYSTEM_Kontakty.
Imports System.Data.SqlClient

Namespace NETCore.Partneri
    Partial Public Class Partner

        ''' <summary>
        ''' The supplier's shortcut (SYSTEM_Kontakty.JeDodavatel_Zkratka), "" for an unknown contact.
        ''' </summary>
        Public Shared Function ZkratkaDodavatele(ByVal IDKontakt As Integer) As String
            Dim cmd As New SqlCommand("SELECT isnull(JeDodavatel_Zkratka,'') FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return Trim(cmd.ExecuteScalar & "")
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' The partner's credit (SYSTEM_Kontakty.Kredit) raised by the global percentage for debts
        ''' before their due date (Setting.SettingForPartneri.KreditZakaznika, 100 % by default).
        ''' </summary>
        Public Shared Function KreditPredSplatnosti(ByVal IDKontakt As Integer) As Double
            Return Kredit(IDKontakt) * Core.Setting.SettingForPartneri.KreditZakaznika / 100
        End Function

        ''' <summary>
        ''' The partner's credit raised by the global percentage for debts after their due date
        ''' (Setting.SettingForPartneri.KreditZakaznikaPoSplatnosti).
        ''' </summary>
        Public Shared Function KreditPoSplatnosti(ByVal IDKontakt As Integer) As Double
            Return Kredit(IDKontakt) * Core.Setting.SettingForPartneri.KreditZakaznikaPoSplatnosti / 100
        End Function

        Private Shared Function Kredit(ByVal IDKontakt As Integer) As Double
            Dim cmd As New SqlCommand("SELECT isnull(Kredit,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return Global.Core.NETCore.Database.cSysnum(cmd.ExecuteScalar & "")
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' A partner can go while no document, receipt, order or product card points at it and it
        ''' is no branch's head office.
        ''' </summary>
        Public Shared Function IsDeletable(ByVal IDKontakt As Integer) As Boolean
            Dim cmd As New SqlCommand("SELECT (SELECT count(*) FROM DOKLADY with (nolock) WHERE ID_Kontakt=@ID) + " &
                                      "(SELECT count(*) FROM DOKLADY_Prijemky with (nolock) WHERE ID_Dodavatel=@ID) + " &
                                      "(SELECT count(*) FROM OBJEDNAVKY with (nolock) WHERE ID_Kontakt=@ID) + " &
                                      "(SELECT count(*) FROM SKLAD_Produkty with (nolock) WHERE ID_Dodavatel=@ID) + " &
                                      "(SELECT count(*) FROM SYSTEM_Kontakty with (nolock) WHERE ID_Centraly=@ID AND ID<>@ID)", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return Val(cmd.ExecuteScalar & "") = 0
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' Deletes the partner with its list of contacts (phones, e-mails). False when it is still
        ''' in use (IsDeletable) or nothing was deleted.
        ''' </summary>
        Public Shared Function Delete(ByVal IDKontakt As Integer) As Boolean
            If Not IsDeletable(IDKontakt) Then Return False
            Dim conn As SqlConnection = Global.Core.NETCore.Database.Connection
            Dim tr As SqlTransaction = conn.BeginTransaction
            Dim cmd As New SqlCommand("DELETE FROM SYSTEM_Kontakty_SeznamKontaktu WHERE KontaktID=@ID", conn, tr)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                cmd.ExecuteNonQuery()
                cmd.CommandText = "DELETE FROM SYSTEM_Kontakty WHERE ID=@ID"
                Dim n As Integer = cmd.ExecuteNonQuery()
                tr.Commit()
                Return n > 0
            Catch
                tr.Rollback()
                Throw
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

    End Class
End Namespace
