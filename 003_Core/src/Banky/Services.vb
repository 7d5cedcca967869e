' Runs the stored procedures sp_BANKA_Parovani and sp_BANKA_Pripojenikontaktu on the shared
' application connection. Each method returns an empty string on success, or the error number and
' description on failure, instead of throwing. When showprogress is set, each method raises a
' localized progress message on the main form and clears it on both paths. Neither method depends
' on the other, so the code requires no call order.
Namespace Banky
Public Class Services
    Public Shared Function PairPayments(ByVal showprogress As Boolean) As String
        Try
            ' The parameterless RaiseProgress calls after the command, on success and in Catch,
            ' pair with this one.
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(2, 1, Translator.LocalizedStringByKey("<LS:878#>"))
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "EXEC sp_BANKA_Parovani"
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()
            ' An exception skips this Close and jumps straight to Catch.
            NETCore.Database.Close(cmd)
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            Return ""
        Catch
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            ' Err holds the caught exception's number and message, so callers test for a non-empty
            ' result.
            Return Err.Number & " " & Err.Description
        End Try
    End Function
    Public Shared Function PairCustomers(ByVal showprogress As Boolean) As String
        Try
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(2, 1, Translator.LocalizedStringByKey("<LS:879#>"))
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "EXEC sp_BANKA_Pripojenikontaktu "
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            Return ""
        Catch
            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            Return Err.Number & " " & Err.Description
        End Try
    End Function
End Class
End Namespace
