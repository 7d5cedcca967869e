' Written from its caller (CoreOld.9.vb TASK_Run "IMPSKUPINY"): makes the product groups
' (SKLAD_Produkty rows with ID_Level=1) for the rows of a supplier import in the differential
' database (IMPORT_KartySkupin) that match no group yet, so Import.Produkty can then make the
' supplier's products under them.
Imports System.Data.SqlClient

Namespace NETCore.Import
    Public Class Skupiny

        ''' <summary>
        ''' The scheduled task: Params is the import's ID (IMPORT_KartySkupin.ID_Import).
        ''' </summary>
        Public Shared Sub Import(ByVal Params As String)
            Dim IDImport As Integer = CInt(Val(Params & ""))
            If IDImport < 1 Then Exit Sub
            CreateByImportDifferentialDatabase(IDImport)
        End Sub

        ''' <summary>
        ''' One group per code and brand among the import's rows without a group (ID_Skupina -1),
        ''' named, classified and priced from the row; the rows then point at their new group.
        ''' RowsAffected is the number of groups made.
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer) As ImportResult
            Dim oResult As New ImportResult
            Dim Radky As New List(Of Object())
            Dim cmd As New SqlCommand("SELECT Kod_Zbozi, Znacka, Max(isnull(Nazev,'')) as Nazev, Max(isnull(Nazev2,'')) as Nazev2, Max(isnull(ID_Nazev,-1)) as ID_Nazev, " &
                                      "Max(isnull(TecDocBrandID,0)) as TecDocBrandID, Max(isnull(Cena_Nakupni,0)) as Cena_Nakupni " &
                                      "FROM IMPORT_KartySkupin WHERE ID_Import=@IDImport AND isnull(ID_Skupina,-1)=-1 AND Len(isnull(Kod_Zbozi,''))>0 " &
                                      "GROUP BY Kod_Zbozi, Znacka", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@IDImport", IDImport)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                While rd.Read
                    Dim r(rd.FieldCount - 1) As Object
                    rd.GetValues(r)
                    Radky.Add(r)
                End While
            Catch ex As Exception
                oResult.OK = False
                oResult.ErrText = Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.Message
                Return oResult
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try

            Try
                For Each r As Object() In Radky
                    Dim Kod As String = (r(0) & "").Trim
                    Dim Znacka As String = (r(1) & "").Trim
                    Dim IDSkupina As Integer = Global.Core.NETCore.Produkty.Skupina.GetID(Kod, Znacka)
                    If IDSkupina < 1 Then
                        IDSkupina = Global.Core.NETCore.Database.NewID("SKLAD_Produkty")
                        Dim up As New SqlCommand("UPDATE SKLAD_Produkty SET ID_Level=1, ID_Parent=-1, ID_Typ=@Typ, ID_Dodavatel=-1, Kod_Zbozi=@Kod, TecDoc_BrandName=@Znacka, " &
                                                 "TecDoc_BrandID=@BrandID, Nazev=@Nazev, Nazev_2=@Nazev2, ID_Nazev=@IDNazev, Cena_Nakupni=@NC, ID_Import=@IDImport, IsNew=1, Archivace=0, " &
                                                 "Datum_Vytvoreni=GetDate() WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
                        up.Parameters.AddWithValue("@Typ", CInt(ProductType.Stock))
                        up.Parameters.AddWithValue("@Kod", Kod)
                        up.Parameters.AddWithValue("@Znacka", Znacka)
                        up.Parameters.AddWithValue("@BrandID", CInt(Val(r(5) & "")))
                        up.Parameters.AddWithValue("@Nazev", (r(2) & "").Trim)
                        up.Parameters.AddWithValue("@Nazev2", (r(3) & "").Trim)
                        up.Parameters.AddWithValue("@IDNazev", CInt(Val(r(4) & "")))
                        up.Parameters.AddWithValue("@NC", Convert.ToDouble(r(6)))
                        up.Parameters.AddWithValue("@IDImport", IDImport)
                        up.Parameters.AddWithValue("@ID", IDSkupina)
                        Try
                            up.ExecuteNonQuery()
                        Finally
                            Global.Core.NETCore.Database.Close(up)
                        End Try
                        oResult.RowsAffected += 1
                    End If
                    Dim link As New SqlCommand("UPDATE IMPORT_KartySkupin SET ID_Skupina=@ID WHERE ID_Import=@IDImport AND Kod_Zbozi=@Kod AND isnull(Znacka,'')=@Znacka", Global.Core.NETCore.Database.Connection)
                    link.Parameters.AddWithValue("@ID", IDSkupina)
                    link.Parameters.AddWithValue("@IDImport", IDImport)
                    link.Parameters.AddWithValue("@Kod", Kod)
                    link.Parameters.AddWithValue("@Znacka", Znacka)
                    Try
                        link.ExecuteNonQuery()
                    Finally
                        Global.Core.NETCore.Database.Close(link)
                    End Try
                Next
                ' the new groups take their place in the structure from their names
                If oResult.RowsAffected > 0 Then Global.Core.NETCore.Produkty.Skupina.AktulizovatPrirazeniNazvu()
                oResult.OK = True
                oResult.ErrText = ""
            Catch ex As Exception
                oResult.OK = False
                oResult.ErrText = Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.Message
            End Try
            Return oResult
        End Function
    End Class
End Namespace
