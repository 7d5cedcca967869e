' Runs an archiving command on the current ADO connection and reports the outcome as a result
' structure instead of throwing, so callers check Vysledek rather than catching exceptions.
Imports ADODB

Namespace Archivace
    
    Public Class ArchivaceDokladu

        Public Function Archivovat(ByVal Rok As Integer) As Structures.VysledekArchivace
            Try
                Dim rst As New Recordset
                rst.Open("EXEC ", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rst = Nothing

                With Archivovat
                    .Vysledek = Enums.VysledkyArchivace.Provedeno
                    .Chyba_Cislo = -1
                    .Chyba_Popis = ""
                End With

            Catch e As Exception
                With Archivovat
                    .Vysledek = Enums.VysledkyArchivace.Neprovedeno
                    ' VB fills the Err object when a Catch block is entered, so Err.Number and
                    ' Err.Description describe the caught exception here.
                    .Chyba_Cislo = Err.Number
                    .Chyba_Popis = Err.Description
                End With

            End Try
        End Function

    End Class

End Namespace
