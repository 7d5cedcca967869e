' Used by its callers (CoreOld.System.vb TASK_Run "IMPSKUPINY", IxlezaSyncManager.RunSyncManager):
' makes the product groups (SKLAD_Produkty rows with ID_Level=1) for the rows of an import in the
' differential database (IMPORT_KartySkupin) that match no group yet, so Import.Produkty can then
' make the supplier's products under them; and, for the central catalogue sync, brings the groups
' the import found (ID_Skupina > 0) in step with the import rows: names, place in the structure,
' TecDoc code, description, the three identifiers (Ident1..3 -> IdentifA..C) and the reference
' price (Cena1 -> the group's Cena_Nakupni, which is where Ceny.Nakupni.Skupinove keeps a group's
' reference price). The sync writes its rows with DifferencialDatabase.InsertBatch.AddRow_ImportGroups:
' there Cena_Nakupni holds the central counter price (MOC, read by Import.MOCSkupiny) and Cena1 the
' central reference price; a supplier import (InsertImportRow) leaves Cena1 NULL.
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
        ''' RowsAffected is the number of groups made. The new groups are flagged as new (IsNew=1).
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer) As ImportResult
            Return CreateByImportDifferentialDatabase(IDImport, True)
        End Function

        ''' <summary>
        ''' As above; SetAsNew gives the new groups' IsNew flag (as Import.Produkty does for products),
        ''' so the cards made by this import can be listed as new ones. The group's reference price is
        ''' the import's Cena1 when the import carries one (the sync), otherwise its Cena_Nakupni.
        ''' </summary>
        Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal SetAsNew As Boolean) As ImportResult
            Dim oResult As New ImportResult
            Dim Radky As New List(Of Object())
            Dim cmd As New SqlCommand("SELECT Kod_Zbozi, Znacka, Max(isnull(Nazev,'')) as Nazev, Max(isnull(Nazev2,'')) as Nazev2, Max(isnull(ID_Nazev,-1)) as ID_Nazev, " &
                                      "Max(isnull(TecDocBrandID,0)) as TecDocBrandID, " &
                                      "CASE WHEN Max(Cena1) IS NULL THEN Max(isnull(Cena_Nakupni,0)) ELSE Max(Cena1) END as Cena_Nakupni, " &
                                      "Max(isnull(Kod_TecDoc,'')) as Kod_TecDoc, Max(isnull(Poznamka,'')) as Poznamka " &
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
                                                 "TecDoc_BrandID=@BrandID, Nazev=@Nazev, Nazev_2=@Nazev2, ID_Nazev=@IDNazev, Cena_Nakupni=@NC, ID_Import=@IDImport, IsNew=@IsNew, Archivace=0, " &
                                                 "TecDoc_Kod=@KodTecDoc, Popis=@Popis, Datum_Vytvoreni=GetDate() WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
                        up.Parameters.AddWithValue("@Typ", CInt(ProductType.Stock))
                        up.Parameters.AddWithValue("@Kod", Kod)
                        up.Parameters.AddWithValue("@Znacka", Znacka)
                        up.Parameters.AddWithValue("@BrandID", CInt(Val(r(5) & "")))
                        up.Parameters.AddWithValue("@Nazev", (r(2) & "").Trim)
                        up.Parameters.AddWithValue("@Nazev2", (r(3) & "").Trim)
                        up.Parameters.AddWithValue("@IDNazev", CInt(Val(r(4) & "")))
                        up.Parameters.AddWithValue("@NC", Convert.ToDouble(r(6)))
                        up.Parameters.AddWithValue("@IDImport", IDImport)
                        up.Parameters.AddWithValue("@IsNew", IIf(SetAsNew, 1, 0))
                        up.Parameters.AddWithValue("@KodTecDoc", (r(7) & "").Trim)
                        up.Parameters.AddWithValue("@Popis", (r(8) & "").Trim)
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
        ''' <summary>
        ''' Brings the groups the import found (rows with ID_Skupina > 0, as CreateDifferentialDatabase
        ''' or CreateByImportDifferentialDatabase set them) in step with the import rows, one group at a
        ''' time (several rows of one group give their largest value):
        ''' Nazvy - the name (only when the row has one) and the second name;
        ''' Zarazeni - the name's entry in the structure (ID_Nazev, only when Import.Struktura found one;
        ''' the caller then runs Produkty.Skupina.AktulizovatPrirazeniNazvu);
        ''' TecDoc - the TecDoc code and the TecDoc brand ID (only when the row has one);
        ''' Popis - the description (the row's Poznamka).
        ''' Only groups where one of the chosen values differs are written, with Datum_Aktualizace;
        ''' RowsAffected is their number.
        ''' </summary>
        Public Shared Function UpdateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal Nazvy As Boolean, ByVal Zarazeni As Boolean, ByVal TecDoc As Boolean, ByVal Popis As Boolean) As ImportResult
            Dim oResult As New ImportResult
            If Not (Nazvy Or Zarazeni Or TecDoc Or Popis) Then
                oResult.OK = True
                oResult.ErrText = ""
                Return oResult
            End If

            Dim Sety As New List(Of String)
            Dim Rozdily As New List(Of String)
            If Nazvy Then
                Sety.Add("Nazev=CASE WHEN Len(I.Nazev)>0 THEN I.Nazev ELSE SKLAD_Produkty.Nazev END")
                Sety.Add("Nazev_2=I.Nazev2")
                Rozdily.Add("(Len(I.Nazev)>0 AND isnull(SKLAD_Produkty.Nazev,'')<>I.Nazev)")
                Rozdily.Add("isnull(SKLAD_Produkty.Nazev_2,'')<>I.Nazev2")
            End If
            If Zarazeni Then
                Sety.Add("ID_Nazev=CASE WHEN I.ID_Nazev>0 THEN I.ID_Nazev ELSE SKLAD_Produkty.ID_Nazev END")
                Rozdily.Add("(I.ID_Nazev>0 AND isnull(SKLAD_Produkty.ID_Nazev,-1)<>I.ID_Nazev)")
            End If
            If TecDoc Then
                Sety.Add("TecDoc_Kod=I.Kod_TecDoc")
                Sety.Add("TecDoc_BrandID=CASE WHEN I.TecDocBrandID>0 THEN I.TecDocBrandID ELSE SKLAD_Produkty.TecDoc_BrandID END")
                Rozdily.Add("isnull(SKLAD_Produkty.TecDoc_Kod,'')<>I.Kod_TecDoc")
                Rozdily.Add("(I.TecDocBrandID>0 AND isnull(SKLAD_Produkty.TecDoc_BrandID,0)<>I.TecDocBrandID)")
            End If
            If Popis Then
                Sety.Add("Popis=I.Poznamka")
                Rozdily.Add("isnull(SKLAD_Produkty.Popis,'')<>I.Poznamka")
            End If
            Sety.Add("Datum_Aktualizace=GetDate()")

            Dim cmd As New SqlCommand("UPDATE SKLAD_Produkty SET " & String.Join(", ", Sety.ToArray) & " " &
                                      "FROM SKLAD_Produkty JOIN " &
                                      "(SELECT ID_Skupina, Max(isnull(Nazev,'')) as Nazev, Max(isnull(Nazev2,'')) as Nazev2, Max(isnull(ID_Nazev,-1)) as ID_Nazev, " &
                                      "Max(isnull(Kod_TecDoc,'')) as Kod_TecDoc, Max(isnull(TecDocBrandID,0)) as TecDocBrandID, Max(isnull(Poznamka,'')) as Poznamka " &
                                      "FROM IMPORT_KartySkupin WHERE ID_Import=@IDImport AND isnull(ID_Skupina,-1)>0 GROUP BY ID_Skupina) I " &
                                      "ON I.ID_Skupina=SKLAD_Produkty.ID " &
                                      "WHERE SKLAD_Produkty.ID_Level=1 AND (" & String.Join(" OR ", Rozdily.ToArray) & ")", Global.Core.NETCore.Database.Connection)
            Return Spustit(cmd, IDImport, Reflection.MethodBase.GetCurrentMethod)
        End Function

        ''' <summary>
        ''' Copies the import rows' identifiers onto their groups (ID_Skupina > 0). SloucitDo is the
        ''' slot the sync merged the three identifiers into (IxlezaSyncManagerConfiguration's
        ''' nmSkupiny_IdentifikatorySloucitCislo, 1 to 3): then only that slot is written (Ident1 ->
        ''' IdentifA, Ident2 -> IdentifB, Ident3 -> IdentifC), and the group's other two identifiers
        ''' stay as they are here. Any other value (-1: not merged) writes all three. Only groups
        ''' whose identifiers differ are written; RowsAffected is their number.
        ''' </summary>
        Public Shared Function UpdateIndetifikatorByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal SloucitDo As Integer) As ImportResult
            Dim Sloupce As String()() = New String()() {New String() {"IdentifA", "Ident1"}, New String() {"IdentifB", "Ident2"}, New String() {"IdentifC", "Ident3"}}
            Dim Sety As New List(Of String)
            Dim Rozdily As New List(Of String)
            For i As Integer = 1 To 3
                If SloucitDo < 1 Or SloucitDo > 3 Or SloucitDo = i Then
                    Sety.Add(Sloupce(i - 1)(0) & "=I." & Sloupce(i - 1)(1))
                    Rozdily.Add("isnull(SKLAD_Produkty." & Sloupce(i - 1)(0) & ",'')<>I." & Sloupce(i - 1)(1))
                End If
            Next
            Sety.Add("Datum_Aktualizace=GetDate()")

            Dim cmd As New SqlCommand("UPDATE SKLAD_Produkty SET " & String.Join(", ", Sety.ToArray) & " " &
                                      "FROM SKLAD_Produkty JOIN " &
                                      "(SELECT ID_Skupina, Max(isnull(Ident1,'')) as Ident1, Max(isnull(Ident2,'')) as Ident2, Max(isnull(Ident3,'')) as Ident3 " &
                                      "FROM IMPORT_KartySkupin WHERE ID_Import=@IDImport AND isnull(ID_Skupina,-1)>0 GROUP BY ID_Skupina) I " &
                                      "ON I.ID_Skupina=SKLAD_Produkty.ID " &
                                      "WHERE SKLAD_Produkty.ID_Level=1 AND (" & String.Join(" OR ", Rozdily.ToArray) & ")", Global.Core.NETCore.Database.Connection)
            Return Spustit(cmd, IDImport, Reflection.MethodBase.GetCurrentMethod)
        End Function

        ''' <summary>
        ''' Sets the reference price of the import's groups (ID_Skupina > 0; a group's Cena_Nakupni)
        ''' to the row's Cena1, the central catalogue's reference price. A row without a price (0 or
        ''' none) leaves the group's price, and so does a group whose prices are locked (Price_Locked),
        ''' as in Import.NCSkupiny. RowsAffected is the number of groups whose price changed.
        ''' </summary>
        Public Shared Function UpdateReferencePriceByImportDifferentialDatabase(ByVal IDImport As Integer) As ImportResult
            Dim cmd As New SqlCommand("UPDATE SKLAD_Produkty SET Cena_Nakupni=I.Cena1, Datum_Aktualizace=GetDate() " &
                                      "FROM SKLAD_Produkty JOIN " &
                                      "(SELECT ID_Skupina, Max(isnull(Cena1,0)) as Cena1 FROM IMPORT_KartySkupin " &
                                      "WHERE ID_Import=@IDImport AND isnull(ID_Skupina,-1)>0 GROUP BY ID_Skupina) I " &
                                      "ON I.ID_Skupina=SKLAD_Produkty.ID " &
                                      "WHERE SKLAD_Produkty.ID_Level=1 AND I.Cena1>0 AND isnull(SKLAD_Produkty.Price_Locked,0)=0 AND isnull(SKLAD_Produkty.Cena_Nakupni,0)<>I.Cena1", Global.Core.NETCore.Database.Connection)
            Return Spustit(cmd, IDImport, Reflection.MethodBase.GetCurrentMethod)
        End Function
        ''' <summary>
        ''' Runs one update of the import (IDImport) and gives its result; RowsAffected is the number of
        ''' rows it changed, and an error is reported under the calling step's name.
        ''' </summary>
        Private Shared Function Spustit(ByVal cmd As SqlCommand, ByVal IDImport As Integer, ByVal Krok As Reflection.MethodBase) As ImportResult
            Dim oResult As New ImportResult
            cmd.Parameters.AddWithValue("@IDImport", IDImport)
            cmd.CommandTimeout = 600000
            Try
                oResult.RowsAffected = cmd.ExecuteNonQuery
                oResult.OK = True
                oResult.ErrText = ""
            Catch ex As Exception
                oResult.RowsAffected = 0
                oResult.OK = False
                oResult.ErrText = Krok.ToString & " " & ex.Message
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
            Return oResult
        End Function
    End Class
End Namespace
