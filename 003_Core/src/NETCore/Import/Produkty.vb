Imports Core.CurrentConnection

Namespace NETCore.Import
''' <summary>
''' Shared functions that apply one import's cards in IMPORT_KartySkupin to SKLAD_Produkty. Each
''' builds one SQL batch, runs it once on Database.Connection and reports through an ImportResult
''' instead of throwing.
''' </summary>
Public Class Produkty

  ''' <summary>
  ''' Vytvoření produktů na základě diferenciální databáze importu
  ''' </summary>
  ''' <param name="IDImport">ID Importu zboží</param>
  ''' <param name="IDDodavatel">ID Dodavatele</param>
  ''' <returns>Počet ovlivněných záznamů</returns>
  Public Shared Function CreateByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer, ByVal SetAsNew As Boolean) As ImportResult
    ' The success path and the failure path each set RowsAffected, OK and ErrText before this
    ' object is returned.
    Dim oResult As New ImportResult

    ' Declared outside the Try so that the Finally block can reach it. The command built inside
    ' the Try replaces this empty one.
    Dim oCommand As New System.Data.SqlClient.SqlCommand

    ' Both INSERTs and the @TempTable variable live in one batch, so the IDs numbered in the temp
    ' table are the same ones written to SKLAD_Produkty. Only cards of this import qualify, and
    ' only those with ID_Produkt = -1 and ID_Skupina != -1 whose group exists as a level-1
    ' product. Cards sharing code, brand, group, product and import collapse to one row through
    ' Max(ID). Each new row is a level-2 stock product under that group for this supplier, with
    ' Archivace 0 and IsNew taken from SetAsNew. Its Kod_Zbozi is its new ID padded to 10 digits,
    ' so ID 1561 becomes "0000001561".
    Try
      ' New product IDs start after both the highest product ID and the highest import card ID,
      ' each plus 30. For example, with max product ID 1000 and max card ID 500, @MaxID is 1030,
      ' @MaxID2 is 530, and the first temp row (identity 1) becomes product 1561.
      oCommand = New System.Data.SqlClient.SqlCommand(" DECLARE @MaxID int " & _
                                                           "; SET @MaxID = isnull((SELECT Max(ID) FROM SKLAD_Produkty with (nolock)),0) + 30 " & _
                                                           "DECLARE @MaxID2 int " & _
                                                           "; SET @MaxID2 = isnull((SELECT Max(ID) FROM IMPORT_KartySkupin with (nolock)),0) + 30 " & _
                                                           "DECLARE @TempTable Table (ID int identity(1,1), ID_Level int, ID_Parent int, ID_Typ int, ID_Dodavatel int, Kod_Zbozi nvarchar(45), ID_Import int, IsNew int )  " & _
                                                          "INSERT INTO    @TempTable " & _
                                                          "                (" & _
                                                          "                ID_Level, " & _
                                                          "                ID_Parent," & _
                                                          "                ID_Typ," & _
                                                          "                ID_Dodavatel," & _
                                                          "                Kod_Zbozi," & _
                                                          "                ID_Import," & _
                                                          "                IsNew" & _
                                                          "                ) " & _
                                                          "SELECT  2 as ID_Level ,  " & _
                                                          "                Skupiny.ID as ID_Parent ,  " & _
                                                          "               " & ProductType.Stock & " as ID_Typ, " & _
                                                          "               " & IDDodavatel & " as ID_Dodavatel, " & _
                                                          "               convert(nvarchar(12), IMPORT_KartySkupin.ID + @MaxID + @MaxID2) , " & _
                                                          "               " & IDImport & ", " & _
                                                          "               " & IIf(SetAsNew, 1, 0) & " " & _
                                                          "FROM         (SELECT Max(ID) as ID, ID_Skupina, ID_produkt, ID_Import  FROM IMPORT_KartySkupin GROUP BY Kod_Zbozi, Znacka , ID_Skupina, ID_produkt, ID_Import ) IMPORT_KartySkupin " & _
                                                          "                   LEFT JOIN " & _
                                                          "                   (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1) Skupiny " & _
                                                          "                   ON IMPORT_KartySkupin.ID_Skupina=Skupiny.ID " & _
                                                          "                   LEFT JOIN " & _
                                                          "                   (SELECT ID, ID_Parent FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2 AND ID_Dodavatel=" & IDDodavatel & ") Produkty " & _
                                                          "                   ON Skupiny.ID = Produkty.ID_Parent " & _
                                                          "WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & " AND  IMPORT_KartySkupin.ID_Produkt = -1 AND IMPORT_KartySkupin.ID_Skupina != -1 AND Skupiny.ID IS NOT NULL  " & _
                                                          "               " & _
                                                          "               " & _
                                                          "INSERT INTO    SKLAD_Produkty " & " " & _
                                                          "               ( " & _
                                                          "               ID , " & _
                                                          "               ID_Level,  " & _
                                                          "               ID_Parent, " & _
                                                          "               ID_Typ, " & _
                                                          "               ID_Dodavatel, " & _
                                                          "               Kod_Zbozi , " & _
                                                          "               ID_Import, " & _
                                                          "               IsNew, " & _
                                                          "               Archivace " & _
                                                          "               ) " & _
                                                          "SELECT  ID  + @MaxID + @MaxID2 , " & _
                                                          "               ID_Level,  " & _
                                                          "               ID_Parent, " & _
                                                          "               ID_Typ, " & _
                                                          "               ID_Dodavatel, " & _
                                                          "               right(replicate('0000000000', 10) + convert(nvarchar(12), ID + @MaxID + @MaxID2), 10)  , " & _
                                                          "               ID_Import, " & _
                                                          "               IsNew, " & _
                                                          "               0 " & _
                                                          "FROM      @TempTable " & _
                                                          "               ", Database.Connection)

      ' The timeout is in seconds, because the whole import runs as one batch.
      oCommand.CommandTimeout = 600000

      ' Both INSERT statements run in this single call. If no card qualifies, the call returns 0
      ' and the halving below leaves it unchanged.
      oResult.RowsAffected = oCommand.ExecuteNonQuery

      ' ExecuteNonQuery sums the rows from both INSERTs. The temp-table insert and the product
      ' insert move the same rows, so the total is halved. For example, 40 new products report 80,
      ' and 40 is returned.
      oResult.RowsAffected = IIf(oResult.RowsAffected > 0, oResult.RowsAffected / 2, oResult.RowsAffected)


      ' A successful run with zero new products still reports OK.
      oResult.OK = True
      ' Callers can treat an empty ErrText as no error.
      oResult.ErrText = ""

    Catch ex As Exception
      ' On failure the caller gets zero rows and an error text that starts with this method's
      ' signature.
      oResult.RowsAffected = 0
      ' OK is the flag callers check. RowsAffected was already forced to 0 above, so a partial
      ' count from a failed batch is never reported.
      oResult.OK = False
      ' The message from the SqlClient exception, such as a key conflict or a timeout, follows the
      ' signature after a single space.
      oResult.ErrText = Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.Message.ToString
    Finally
      ' This runs whether ExecuteNonQuery succeeded or threw, so the command is handed to
      ' Database.Close in both cases.
      Database.Close(oCommand)
    End Try

    ' SQL errors reach the caller only through OK and ErrText on this result.
    Return oResult
  End Function


  ''' <summary>
  ''' Locks or unlocks prices on this supplier's products whose parent group is referenced by cards
  ''' of this import that already have a product (ID_Produkt != -1). The current user and the server
  ''' date are stored with each change.
  ''' </summary>
  Public Shared Function SetPriceLockByImportDifferentialDatabase(ByVal IDImport As Integer, ByVal IDDodavatel As Integer, ByVal LockPrice As Boolean, ByVal RewriteLocked As Boolean) As ImportResult
    ' Filled exactly as in CreateByImportDifferentialDatabase: a row count on success, and zero
    ' with an error text on failure.
    Dim oResult As New ImportResult
    ' Declared before the Try so that the Finally block can pass it to Database.Close.
    Dim oCommand As New System.Data.SqlClient.SqlCommand

    ' LockPrice is written as 1 or 0. The user ID comes from mdCurrent.User.ID when the SQL text
    ' is built, and the date comes from the server. With RewriteLocked False, only products whose
    ' Price_Locked is 0 or NULL are touched, so an existing lock keeps its user and date. With
    ' RewriteLocked True, every matching product is overwritten. For example, LockPrice False with
    ' RewriteLocked False leaves Price_Locked at 0 and only refreshes the user and the date.
    Try

      ' The WHERE conditions on IMPORT_KartySkupin discard rows with no matching card or group, so
      ' both LEFT JOINs act as inner joins.
      oCommand = New System.Data.SqlClient.SqlCommand(" UPDATE     SKLAD_Produkty SET            Price_Locked = " & IIf(LockPrice, 1, 0) & ", " & _
                                                      "                   Price_Locked_IDUser = " & mdCurrent.User.ID & ", " & _
                                                      "                   Price_Locked_Date = GetDate()   " & _
                                                      "FROM         SKLAD_Produkty " & _
                                                      "                   LEFT JOIN " & _
                                                      "                   (SELECT ID,Kod_Zbozi, TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1) Skupiny " & _
                                                      "                   ON Skupiny.ID = SKLAD_Produkty.ID_Parent " & _
                                                      "                   LEFT JOIN " & _
                                                      "                   (SELECT Max(ID) as ID, ID_Skupina, ID_produkt, ID_Import  FROM IMPORT_KartySkupin GROUP BY Kod_Zbozi, Znacka , ID_Skupina, ID_produkt, ID_Import ) IMPORT_KartySkupin " & _
                                                      "                   ON IMPORT_KartySkupin.ID_Skupina=Skupiny.ID " & _
                                                      "WHERE       IMPORT_KartySkupin.ID_Import=" & IDImport & " AND  " & _
                                                      "                   IMPORT_KartySkupin.ID_Produkt != -1 AND " & _
                                                      "                   IMPORT_KartySkupin.ID_Skupina != -1 AND " & _
                                                      "                   SKLAD_Produkty.ID_Dodavatel=" & IDDodavatel & " " & _
                                                      "                   " & IIf(RewriteLocked, "", " AND isnull(SKLAD_Produkty.Price_Locked,0) = 0 ") & " ", Database.Connection)
      ' This is the same 600000-second limit used for the product insert, since the update can
      ' span every product of the supplier under the matched groups.
      oCommand.CommandTimeout = 600000

      ' The batch holds one UPDATE, so the count is taken as returned, with no halving.
      oResult.RowsAffected = oCommand.ExecuteNonQuery

      ' Zero matching products still counts as success.
      oResult.OK = True
      ' An empty ErrText is how callers tell success from failure, alongside OK.
      oResult.ErrText = ""


    Catch ex As Exception
      ' A failed update reports no affected rows, whatever the database may have done before the
      ' error.
      oResult.RowsAffected = 0
      ' Callers check this flag rather than catching exceptions.
      oResult.OK = False
      ' The text has the same format as in CreateByImportDifferentialDatabase. It starts with this
      ' method's signature, including its four parameter types, followed by the exception message.
      oResult.ErrText = Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.Message.ToString

    Finally
      ' The command is closed here on both the success path and the failure path.
      Database.Close(oCommand)
    End Try
    ' Both outcomes return the same ImportResult instance, which was filled in by either the Try
    ' block or the Catch block.
    Return oResult
  End Function

End Class

End Namespace
