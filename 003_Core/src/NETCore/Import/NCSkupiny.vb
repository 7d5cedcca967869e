' Copies the purchase price from one import batch into SKLAD_Produkty.Cena_Nakupni for each record
' whose ID appears as ID_Skupina in that batch. Records flagged Price_Locked are left untouched
' unless PrepsatZamcene is True. A single UPDATE does the work, and the result carries OK and
' ErrText.
Namespace NETCore.Import
Public Class NCSkupiny

        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean) As ImportResult
            Dim Result As ImportResult

            Try

                Dim cmd As SqlClient.SqlCommand
                Dim SQLString As String = ""

            ' SKLAD_Produkty is joined a second time as Skupiny on the same ID only to test
            ' Price_Locked. A null flag counts as unlocked, and ID_Skupina -1 is excluded.
            SQLString &= "UPDATE " & _
                        "	    SKLAD_Produkty SET " & _
                        "           Cena_Nakupni=IMPORT_KartySkupin.Cena_Nakupni" & _
                        " FROM         SKLAD_Produkty " & _
                        "                   JOIN " & _
                        "                   IMPORT_KartySkupin " & _
                        "                   ON IMPORT_KartySkupin.ID_Skupina=SKLAD_Produkty.ID " & _
                        "                   JOIN SKLAD_Produkty Skupiny ON IMPORT_KartySkupin.ID_Skupina=Skupiny.ID" & _
                        " WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & _
                        " AND  IMPORT_KartySkupin.ID_Skupina != -1  " & IIf(PrepsatZamcene = False, " AND isnull(Skupiny.Price_Locked,0)=0 ", "") & " "


                cmd = New SqlClient.SqlCommand(SQLString, Database.Connection)
                ' The Finally makes Database.Close run even when the UPDATE throws. The exception
                ' then reaches the outer Catch, which fills OK and ErrText.
                Try
                    cmd.CommandTimeout = 100000
                    cmd.ExecuteNonQuery()
                Finally
                    Database.Close(cmd)
                End Try

                Result.OK = True
                Result.ErrText = ""

            Catch e As Exception

                Result.RowsAffected = 0
                Result.OK = False
                Result.ErrText = Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.Message.ToString
            End Try

            Return Result
        End Function

    End Class
End Namespace
