' Checks whether a bank statement movement is already recorded in BANKA_Vypisy_Polozky, matching
' either by bank reference or by due date, amount and variable symbol. Both overloads run a query
' on the shared NETCore connection, return Exist if any row comes back and OK otherwise, then
' close the reader and command.
Imports System.Data.SqlClient

Namespace Banky

    Public Class MovementValidator

        Public Shared Function ValidateMovement(ByVal Reference As String) As Enums.MovementValidatorResult
            Dim cmd As New SqlCommand("SELECT * " & _
                                      "FROM BANKA_Vypisy_Polozky " & _
                                      "WHERE      LTRIM(RTRIM(RefCisloiBanky)) Like @Reference ", NETCore.Database.Connection)
            ' Trimmed to match the LTRIM/RTRIM applied to the column, so padding on either side
            ' does not prevent a match.
            cmd.Parameters.AddWithValue("@Reference", Trim(Reference))
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            If rdr.Read Then
                ValidateMovement = Enums.MovementValidatorResult.Exist
            Else
                ValidateMovement = Enums.MovementValidatorResult.OK
            End If
            NETCore.Database.Close(rdr, cmd)
        End Function


        Public Shared Function ValidateMovement(ByVal Datum As Date, ByVal Castka As Double, ByVal VarSymbol As Long) As Enums.MovementValidatorResult
            Dim cmd As New SqlCommand("SELECT * " & _
                                      "FROM BANKA_Vypisy_Polozky " & _
                                      "WHERE      Year(Datum_Splatnost)=" & Year(Datum) & " AND " & _
                                      "           Month(Datum_Splatnost)=" & Month(Datum) & " AND " & _
                                      "           Day(Datum_Splatnost)=" & Microsoft.VisualBasic.Day(Datum) & " AND " & _
                                      "           convert(float,Castka)=@Castka AND " & _
                                      "           convert(numeric(9),VarSymbol)=" & Val(VarSymbol) & " " & _
                                    "", NETCore.Database.Connection)
            ' The amount goes in as a parameter and is compared with the column converted to
            ' float, so the match is exact rather than rounded.
            cmd.Parameters.AddWithValue("@Castka", Castka)
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            If rdr.Read Then
                ValidateMovement = Enums.MovementValidatorResult.Exist
            Else
                ValidateMovement = Enums.MovementValidatorResult.OK
            End If
            NETCore.Database.Close(rdr, cmd)
        End Function
    End Class
End Namespace
