' Prepares print output of several kinds: price-label data stored for a label report, Crystal
' Reports documents ready to print, a random label code, and fiscal receipts sent to the FM520
' module. ReportToObject loads a report and points every table at the current connection's server,
' database and credentials. It then sets the record selection formula built by
' internal_GetReportSelectionFormula from the PRINT_Report template. Next,
' internal_ReportInitSubreport repeats the logon and formula steps for each subreport row listed
' in PRINT_Report_Subreports. All SQL runs on the shared Core.NETCore.Database.Connection, and
' commands and readers are released through Database.Close. The three FM520 wrappers follow one
' pattern: an optional progress window, receipt content from GetParagonObsah_FM520, the matching
' print overload, a message on a non-OK status, and then the status is returned.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Core.Comm
Imports Core.NETCore
Imports Core.NETCore.Logging
Imports Core.NETCore.UserInterface
Imports Core.Login
Imports Core.NETCore.Texts

Namespace Printing
    Partial Public Class Print

        ''' <summary>
        ''' Callback tisk na cenovek
        ''' V tabulce SKLAD_Produkty_PrintPriceLabel je definice toho co se bude tisknout na externi tiskarnu cenovek Intermec.
        ''' Defaultni report je Produkt\CN_Produkt_Cenovka.rpt.
        ''' Properties je definovane na formu ProduktCenovka zaslosti ObchodniVztahy.CN_ProduktCenovka a zde jsou jen data.
        ''' </summary>
        ''' <param name="ID_Produkt">ID Produktu na ktery se bude tisknout cenovka</param>
        ''' <remarks>aby CF_ProduktCenovka.rpt spravne fungoval musi existovat BarCode Font</remarks>
        Public Shared Sub PrintProduktCenovka(ByVal ID_Produkt As Integer)
            ' Any exception while gathering data, computing VAT or writing the row is caught below
            ' and shown only as a message box. Nothing is returned, so the caller cannot tell
            ' whether the label data was stored.
            Try
                Dim ID_Skupina As Integer
                Dim Znacka As String
                Dim KodProduktu As String
                Dim KodSkupiny As String
                Dim Nazev, Nazev2, MJ, Mena, Poznamka As String
                Dim CastCelaCastka As String
                Dim CastHaleru As String
                Dim CrSQL As SqlClient.SqlCommand
                Dim CrRead As SqlClient.SqlDataReader
                Dim CamSql As SqlClient.SqlCommand
                Dim PC As Double
                Dim PCString As String
                Dim Pole As Array

                ' The group ID is resolved first because the brand, group code, both names, base
                ' unit and VAT rate are read per group. The product code, print note and price are
                ' read per product.
                ID_Skupina = NETCore.Produkty.Produkt.IDSkupina(ID_Produkt)

                Znacka = NETCore.Produkty.Skupina.Znacka(ID_Skupina)
                KodProduktu = NETCore.Produkty.Produkt.KodProduktu(ID_Produkt)
                KodSkupiny = NETCore.Produkty.Skupina.KodSkupiny(ID_Skupina)
                Nazev = NETCore.Produkty.Skupina.Nazev(ID_Skupina)
                Nazev2 = NETCore.Produkty.Skupina.Nazev2(ID_Skupina)
                ' The unit text is item 2 of the codebook entry that belongs to the group's base
                ' unit of measure.
                MJ = NETCore.Ciselniky.Ciselnik.GetItem(NETCore.Produkty.Skupina.MernaJednotka_Zakladni(ID_Skupina), 2)
                Poznamka = NETCore.Produkty.Produkt.PoznamkaProTiskCenovky(ID_Produkt)
                ' The counter price is rounded to two decimals before it goes through the VAT
                ' calculation below.
                PC = Math.Round(NETCore.Ceny.Prodejni.Produktove.PultovaCena(ID_Produkt, -1), 2)

                Dim DPHSazba As Core.Ucto.DPH.SazbaDPH = NETCore.Produkty.Skupina.DPHSazba(ID_Skupina)
                Dim Sazba As Double = DPHSazba.Sazba

                Dim strukDPH As CoreOld.structure_DPH
                ' CInt turns the Double rate into a whole number, for example 21.0 becomes 21,
                ' before the standard-method VAT calculation. The structure's Celkem then replaces
                ' PC, so both the label and the stored PC column carry that total.
                strukDPH = CoreOld.NUMERIC_DPH_Vypocet(PC, CInt(Sazba), CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                PC = strukDPH.Celkem

                With NETCore.WorldRegions.Currency.MainCurrency
                    Mena = .Symbol
                End With

                ' The price is split into whole and fractional parts as text. Any '.' is replaced
                ' by ',', so the split works whichever decimal separator CStr produced. For
                ' example, 123.5 becomes "123,5", which gives the parts "123" and "5".
                PCString = CStr(PC)
                PCString = PCString.Replace(".", ",")
                Pole = Split(PCString, ",")

                ' Two parts means the price had a fractional part. A whole number such as 99
                ' yields one part, and the else branch supplies "00".
                If Pole.Length = 2 Then

                    CastCelaCastka = Pole(0)
                    CastHaleru = Pole(1)
                Else

                    CastCelaCastka = Pole(0)
                    CastHaleru = "00"

                End If

                CastCelaCastka = CastCelaCastka
                ' The fractional digits are forced to exactly two characters. Right-padding with
                ' '0' turns "5" into "50", and Mid keeps only the first two digits, so "456" would
                ' become "45".
                CastHaleru = Mid(CastHaleru.PadRight(2, "0"), 1, 2)
                ' The label table is used as a single-row buffer with ID 1. Every call overwrites
                ' that row, and the label report then prints whatever it holds.
                CrSQL = New SqlClient.SqlCommand("SELECT * FROM SKLAD_Produkty_PrintPriceLabel with (nolock) where ID=1 ", Core.NETCore.Database.Connection)
                CrRead = CrSQL.ExecuteReader
                Try

                ' If row 1 already exists it is updated; otherwise it is created with the same
                ' values, so the table ends up holding exactly that row.
                If CrRead.Read Then
                    CamSql = New SqlClient.SqlCommand _
                                   ("UPDATE SKLAD_Produkty_PrintPriceLabel SET " & _
                                    " Znacka=@Znacka, " & _
                                    " KodProduktu=@KodProduktu, " & _
                                    " KodSkupiny=@KodSkupiny, " & _
                                    " Nazev=@Nazev, " & _
                                    " Nazev2=@Nazev2, " & _
                                    " MJ=@MJ, " & _
                                    " Poznamka=@Poznamka, " & _
                                    " Mena=@Mena, " & _
                                    " PCCelacastka=@PCCelacastka, " & _
                                    " PCHalire=@PCHalire, " & _
                                    " PC=@PC WHERE ID=1", _
                                    Core.NETCore.Database.Connection)
                    ' Concatenating with "" turns a Nothing string into an empty string. The
                    ' columns therefore receive "" instead of an unset parameter.
                    CamSql.Parameters.AddWithValue("@Znacka", Znacka & "")
                    CamSql.Parameters.AddWithValue("@KodProduktu", KodProduktu & "")
                    CamSql.Parameters.AddWithValue("@KodSkupiny", KodSkupiny & "")
                    CamSql.Parameters.AddWithValue("@Nazev", Nazev & "")
                    CamSql.Parameters.AddWithValue("@Nazev2", Nazev2 & "")
                    CamSql.Parameters.AddWithValue("@MJ", MJ & "")
                    CamSql.Parameters.AddWithValue("@Poznamka", Poznamka & "")
                    CamSql.Parameters.AddWithValue("@Mena", Mena & "")
                    CamSql.Parameters.AddWithValue("@PCCelacastka", CastCelaCastka & "")
                    CamSql.Parameters.AddWithValue("@PCHalire", CastHaleru & "")
                    ' PC is passed as the numeric total. The two text parts above carry the same
                    ' amount, split for the label layout.
                    CamSql.Parameters.AddWithValue("@PC", PC)
                    CamSql.ExecuteNonQuery()
                    Core.NETCore.Database.Close(CamSql)
                Else
                    ' The INSERT uses SELECT with the constant 1 so the new row gets the fixed ID
                    ' that the UPDATE branch and the report expect.
                    CamSql = New SqlClient.SqlCommand _
                        ("INSERT INTO SKLAD_Produkty_PrintPriceLabel (ID, Znacka,KodProduktu, KodSkupiny,Nazev,Nazev2,MJ,Poznamka,Mena,PC,PCCelacastka,PCHalire) SELECT 1, " & _
                                       "@Znacka, @KodProduktu, @KodSkupiny, @Nazev, @Nazev2, @MJ, @Poznamka, @Mena, @PC, @PCCelacastka, @PCHalire ", _
                                       Core.NETCore.Database.Connection)
                    CamSql.Parameters.AddWithValue("@Znacka", Znacka & "")
                    CamSql.Parameters.AddWithValue("@KodProduktu", KodProduktu & "")
                    CamSql.Parameters.AddWithValue("@KodSkupiny", KodSkupiny & "")
                    CamSql.Parameters.AddWithValue("@Nazev", Nazev & "")
                    CamSql.Parameters.AddWithValue("@Nazev2", Nazev2 & "")
                    CamSql.Parameters.AddWithValue("@MJ", MJ & "")
                    CamSql.Parameters.AddWithValue("@Poznamka", Poznamka & "")
                    CamSql.Parameters.AddWithValue("@Mena", Mena & "")
                    ' The parameters are matched by name. Their order here does not need to follow
                    ' the column list, where PC comes before the two text parts.
                    CamSql.Parameters.AddWithValue("@PC", PC)
                    CamSql.Parameters.AddWithValue("@PCCelacastka", CastCelaCastka & "")
                    CamSql.Parameters.AddWithValue("@PCHalire", CastHaleru & "")

                    CamSql.ExecuteNonQuery()
                    Call Core.NETCore.Database.Close(CamSql)
                End If
                Finally
                ' The reader and the select command are closed even when the update or insert
                ' throws. The outer Catch then reports the error.
                Call Core.NETCore.Database.Close(CrRead, CrSQL)
                End Try

            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        End Sub

        ''' <summary>
        ''' Vrátí otevřený report bez otevření dialogu nastavení tiskárny. Pouze vrací otevřený report.
        ''' </summary>
        ''' <param name="ID_Report">ID reportu</param>
        ''' <param name="cQry">omezovací výraz 1 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry2">omezovací výraz 2 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry3">omezovací výraz 3 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry4">omezovací výraz 4 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry5">omezovací výraz 5 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQryType">Vychozi - výchozí formát dotazu
        ''' Nemenit
        ''' Datum - upravený výchozí formát dotazu pro práci s Datumem
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Testovaci - testovací formát dotazu.</param>
        ''' <returns>Vraci otevřený report</returns>
        Public Shared Function ReportToObject(ByVal ID_Report As Integer, _
                                              ByVal cQry As String, _
                                              ByVal cQry2 As String, _
                                              ByVal cQry3 As String, _
                                              ByVal cQry4 As String, _
                                              ByVal cQry5 As String, _
                                              Optional ByVal cQryType As Enums.QryType = Enums.QryType.Vychozi) As ReportDocument
            ' rpt stays Nothing unless every step succeeds, so callers get Nothing after any
            ' failure and must check for it.
            Dim rpt As ReportDocument = Nothing
            ' Progress runs on a scale of 5, and this step is 1. Later steps report 2 and 4.
            MainForm.GetNew().RaiseProgress(5, 1, "Načítání parametrů tisku...")
            Try

                Dim i As Integer
                Dim myReportDefinition As ReportDocument
                Dim LogonInfo As TableLogOnInfo

                ' IO.GetReport supplies the report document for this ID. Everything after this
                ' configures that document in place.
                myReportDefinition = IO.GetReport(ID_Report)

                ' Each table receives the server, database, user and password from the current
                ' connection file. The report then reads from the connected database rather than
                ' from connection details stored in the report.
                For i = 0 To myReportDefinition.Database.Tables.Count - 1
                    LogonInfo = New TableLogOnInfo()
                    LogonInfo.ConnectionInfo.DatabaseName = Core.CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                    LogonInfo.ConnectionInfo.Password = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                    LogonInfo.ConnectionInfo.ServerName = Core.CurrentConnection.mdCurrent.ConnectFile.DBServerName
                    LogonInfo.ConnectionInfo.UserID = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserName
                    myReportDefinition.Database.Tables(i).ApplyLogOnInfo(LogonInfo)
                Next

                MainForm.GetNew.RaiseProgress(5, 2, "Zpracovávám tisk...")

                ' All five restriction values are substituted into the stored formula template for
                ' this report. The report's type switch chooses which template column is used and
                ' whether the result is quoted.
                myReportDefinition.RecordSelectionFormula = internal_GetReportSelectionFormula(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cQryType)

                ' Subreports receive only the first restriction value, together with the same
                ' query type.
                Call internal_ReportInitSubreport(ID_Report, myReportDefinition, cQry, cQryType)

                MainForm.GetNew.RaiseProgress(5, 4, "Zobrazuji náhled tisku...")

                ' The result is assigned only after loading, logon, formula and subreport setup
                ' have all succeeded.
                rpt = myReportDefinition

                ' The no-argument progress call runs here on success and again after the Try
                ' block. The failure path therefore reaches it too.
                MainForm.GetNew.RaiseProgress()

            Catch ex As Exception
                ' With the Events interface the error goes to the event list instead of a message
                ' box, so no dialog is shown in that mode.
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    ' The message names the current method via reflection and includes the full
                    ' exception text, stack trace included.
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else : MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            End Try

            MainForm.GetNew.RaiseProgress()
            Return rpt
        End Function

        ''' <summary>
        ''' Nastaví omezovací výraz a přihlášení k databázi pro všechny subreporty reportu
        ''' </summary>
        ''' <param name="ID_Report">ID reportu</param>
        ''' <param name="rpt">otevřený report</param>
        ''' <param name="cQry">omezovací výraz pro subreporty</param>
        ''' <param name="cQryType">formát dotazu</param>
        Private Shared Sub internal_ReportInitSubreport(ByVal ID_Report As Integer, _
                                                       ByVal rpt As ReportDocument, _
                                                       ByVal cQry As String, _
                                                       ByVal cQryType As Enums.QryType)
            ' Lists the subreports registered for this report. Report_Name is the subreport's name
            ' inside the main document, and ID keys its own formula template.
            Dim crSQL As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT Report_Name,ID from PRINT_Report_Subreports with (nolock) WHERE  ID_Report=" & ID_Report, Core.NETCore.Database.Connection)
            Dim crRead As SqlClient.SqlDataReader = crSQL.ExecuteReader
            Try

            While crRead.Read
                Dim i As Integer
                Dim SubReport As ReportDocument = New ReportDocument()
                ' The stored name is trimmed and made non-null before the subreport is opened by
                ' that name.
                SubReport = rpt.OpenSubreport(Trim(crRead("Report_Name") & ""))
                ' Each subreport's formula comes from its own row in PRINT_Report_Subreports, not
                ' from the main report's template.
                SubReport.RecordSelectionFormula = internal_GetSubReportSelectionFormula(CInt(crRead("ID")), cQry, cQryType)

                ' Subreport tables need the same logon as the main report's tables. Otherwise they
                ' would keep the connection details saved in the subreport.
                For i = 0 To SubReport.Database.Tables.Count - 1
                    Dim LogonInfo As TableLogOnInfo
                    LogonInfo = New TableLogOnInfo()
                    LogonInfo.ConnectionInfo.DatabaseName = Core.CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                    LogonInfo.ConnectionInfo.Password = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                    LogonInfo.ConnectionInfo.ServerName = Core.CurrentConnection.mdCurrent.ConnectFile.DBServerName
                    LogonInfo.ConnectionInfo.UserID = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserName
                    SubReport.Database.Tables(i).ApplyLogOnInfo(LogonInfo)
                Next
            End While

            Finally
            ' Runs even when opening a subreport or applying logon throws. The exception then
            ' propagates to ReportToObject, which reports it.
            Call Core.NETCore.Database.Close(crRead, crSQL)
            End Try
        End Sub

        ''' <summary>
        ''' Vrací WhereClause pro report
        ''' </summary>
        ''' <param name="ID_Report">ID reportu</param>
        ''' <param name="cQry">omezovací výraz 1 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry2">omezovací výraz 2 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry3">omezovací výraz 3 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry4">omezovací výraz 4 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQry5">omezovací výraz 5 z promměnné PrintSelect.PrintQuery</param>
        ''' <param name="cQryType">Vychozi - výchozí formát dotazu
        ''' Nemenit
        ''' Datum - upravený výchozí formát dotazu pro práci s Datumem
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Testovaci - testovací formát dotazu.</param>
        ''' <returns>Vraci SQL WhereClase pro report</returns>
        Private Shared Function internal_GetReportSelectionFormula(ByVal ID_Report As Integer, _
                                                                   ByVal cQry As String, _
                                                                   ByVal cQry2 As String, _
                                                                   ByVal cQry3 As String, _
                                                                   ByVal cQry4 As String, _
                                                                   ByVal cQry5 As String, _
                                                                   ByVal cQryType As Enums.QryType) As String
            Dim Result As String = ""
            Dim crSQL As SqlClient.SqlCommand
            Dim crRead As SqlClient.SqlDataReader

            ' Both the normal and the test template are read. The query type decides which one is
            ' used.
            crSQL = New SqlClient.SqlCommand("SELECT Report_Qry,Report_Qry_Test from PRINT_Report with (nolock) WHERE  ID=" & ID_Report, Core.NETCore.Database.Connection)
            crRead = crSQL.ExecuteReader
            'Zadaný formát
            If crRead.Read Then
                ' Cislo and Vychozi insert the template as-is. Datum and Text wrap it in single
                ' quotes, and Testovaci quotes the test template. Each result ends with a space.
                ' Any other type leaves the formula empty.
                Select Case cQryType
                    Case Enums.QryType.Cislo
                        Result = "" & Trim(crRead("Report_Qry") & "") & " "
                    Case Enums.QryType.Vychozi
                        Result = "" & Trim(crRead("Report_Qry") & "") & " "
                    Case Enums.QryType.Datum
                        Result = "'" & Trim(crRead("Report_Qry") & "") & "' "
                    Case Enums.QryType.Text
                        Result = "'" & Trim(crRead("Report_Qry") & "") & "' "
                    Case Enums.QryType.Testovaci
                        ' Only the test type reads Report_Qry_Test, so a test formula can be kept
                        ' apart from the live one.
                        Result = "'" & Trim(crRead("Report_Qry_Test") & "") & "' "
                End Select
            Else
                ' When no PRINT_Report row exists for the ID, the formula is empty.
                Result = ""
            End If

            'Frmla pro tiskove omezovace
            Result = Replace(Result, "XQRY5", cQry5)
            Result = Replace(Result, "XQRY4", cQry4)
            Result = Replace(Result, "XQRY3", cQry3)
            Result = Replace(Result, "XQRY2", cQry2)
            ' XQRY is replaced last because it is a prefix of XQRY2 to XQRY5. Done first, "XQRY2"
            ' would become cQry followed by "2". For example, with the template "{A}=XQRY2 and
            ' {B}=XQRY", cQry2 = "5" and cQry = "7", the result is "{A}=5 and {B}=7".
            Result = Replace(Result, "XQRY", cQry)

            ' The reader and command are closed before the formula is returned.
            Call Core.NETCore.Database.Close(crRead, crSQL)

            Return Result

        End Function

        ''' <summary>
        ''' Vrací WhereClause pro subreport
        ''' </summary>
        ''' <param name="ID_SubReport">ID subreportu</param>
        ''' <param name="cQry">omezovací výraz, které jsou prop SubReport specifické - promměnné PrintSelect.PrintQuery2, PrintSelect.PrintQuery3</param>
        ''' <param name="cQryType">Vychozi - výchozí formát dotazu
        ''' Nemenit
        ''' Datum - upravený výchozí formát dotazu pro práci s Datumem
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Cislo - upravený výchozí formát dotazu pro práci s Čísly
        ''' Testovaci - testovací formát dotazu.</param>
        ''' <returns>Vraci SQL WhereClase pro subreport</returns>
        Private Shared Function internal_GetSubReportSelectionFormula(ByVal ID_SubReport As Integer, _
                                                                      ByVal cQry As String, _
                                                                      ByVal cQryType As Enums.QryType) As String
            Dim Result As String = ""

            Dim crSQL As SqlClient.SqlCommand
            Dim crRead As SqlClient.SqlDataReader

            ' Reads the formula template of a single subreport, keyed by the subreport row's ID
            ' rather than the report ID.
            crSQL = New SqlClient.SqlCommand("SELECT Report_Qry from PRINT_Report_Subreports with (nolock) WHERE ID=" & ID_SubReport, Core.NETCore.Database.Connection)
            crRead = crSQL.ExecuteReader
            'Zaný formát
            If crRead.Read Then
                ' The quoting rules match the main report's formula. Here, however, there is no
                ' test-template branch.
                Select Case cQryType
                    Case Enums.QryType.Cislo
                        Result = "" & Trim(crRead("Report_Qry") & "") & " "
                    Case Enums.QryType.Vychozi
                        Result = "" & Trim(crRead("Report_Qry") & "") & " "
                    Case Enums.QryType.Datum
                        Result = "'" & Trim(crRead("Report_Qry") & "") & "' "
                    Case Enums.QryType.Text
                        Result = "'" & Trim(crRead("Report_Qry") & "") & "' "
                    ' Testovaci and any other type fall through to here and leave the subreport
                    ' formula empty.
                    Case Else
                End Select
            Else
                ' When no subreport row exists for the ID, the formula is empty. Only the single
                ' XQRY placeholder is substituted afterwards.
                Result = ""
            End If

            'Frmla pro tiskove omezovace
            Result = Replace(Result, "XQRY", cQry)

            Call Core.NETCore.Database.Close(crRead, crSQL)

            Return Result

        End Function

        ''' <summary>
        ''' Builds an eight-character code from two random letters, the two-digit month, a random
        ''' two-digit number and the two-digit year of the given date.
        ''' </summary>
        Public Shared Function GenerateLabelCode(ByVal datum As Date) As String

            Dim Pismeno1, Pismeno2, Mesic, Pismeno3 As String
            Dim Prvek As Integer
            Dim Cislo As Integer

            ' "MM" and "yy" give zero-padded two-digit month and year, for example "07" for July.
            Mesic = Format(datum, "MM")
            Pismeno3 = Format(datum, "yy")

            Pismeno1 = ""
            Pismeno2 = ""
            Cislo = 0


            Prvek = 0
            Do
                ' Int(Rnd()*100) gives 0 to 99. Only 66 to 89 is accepted, which maps through Chr
                ' to the letters 'B' to 'Y'. Other draws repeat the loop.
                Prvek = Int(Rnd() * 100)
                If Prvek < 90 And Prvek > 65 Then
                    Pismeno1 = Chr(Prvek)
                    Exit Do
                End If
            Loop

            Prvek = 0
            Do
                ' The second letter is drawn the same way and independently, so it may equal the
                ' first.
                Prvek = Int(Rnd() * 100)
                If Prvek < 90 And Prvek > 65 Then
                    Pismeno2 = Chr(Prvek)
                    Exit Do
                End If
            Loop


            Prvek = 0
            Do
                Prvek = Int(Rnd() * 100)
                ' Accepts 11 to 98, so the number always has exactly two digits and the code
                ' length stays fixed.
                If Prvek < 99 And Prvek > 10 Then
                    Cislo = Prvek
                    Exit Do
                End If
            Loop

            ' For a date in July with draws 'K', 'D' and 42, the code is "KD0742" followed by the
            ' two-digit year.
            GenerateLabelCode = Pismeno1 & Pismeno2 & Mesic & Cislo & Pismeno3

        End Function

#Region "FiskalPrinter"

        ''' <summary>
        ''' Vytiskne paragon dokladu přes fiskální modul FM520
        ''' </summary>
        ''' <param name="IDDoklad">ID dokladu</param>
        ''' <param name="ShowProgress">zobrazit průběh tisku</param>
        ''' <param name="FillHeader">vyplnit hlavičku paragonu</param>
        ''' <param name="PrintNazev2">tisknout i druhý název položky</param>
        ''' <returns>návratový stav fiskálního modulu</returns>
        Public Shared Function PrintParagonOnFiskal_FM520(ByVal IDDoklad As Integer, _
                                                          ByVal ShowProgress As Boolean, _
                                                          ByVal FillHeader As Boolean, _
                                                          ByVal PrintNazev2 As Boolean) As Core.hardware.FM520Control.NavratovyStav
            ' The progress window is opened with four named steps before the print. The steps are
            ' presumably advanced by the content and print routines that receive ShowProgress.
            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskShow(Nothing, False)
                NETCore.UserInterface.UI.MultitaskChange("Tisk paragonu", "Tisk paragonu přes fiskálni modul", "")
                NETCore.UserInterface.UI.Multitask.Add("1", "Načítání obsahu paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("2", "Načítání konfigurace fiskálního modulu", "")
                NETCore.UserInterface.UI.Multitask.Add("3", "Generování paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("4", "Tisk paragonu", "")
            End If

            ' Content is built in normal mode, with the storno flag and the storno-document flag
            ' both False. It is then passed to the print overload that takes the content.
            Dim Stav As Core.hardware.FM520Control.NavratovyStav = PrintParagonOnFiskal_FM520(GetParagonObsah_FM520(IDDoklad, False, ShowProgress, FillHeader, False, PrintNazev2), ShowProgress)

            ' A non-OK status is shown as a message even when ShowProgress is False. The status is
            ' still returned to the caller.
            If Stav <> Core.hardware.FM520Control.NavratovyStav.OK Then
                MsgBox(Core.hardware.FM520Control.GetErrorString(Stav))
            End If

            ' The progress window is hidden only when this method opened it.
            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskHide()
            End If

            Return Stav
        End Function

        ''' <summary>
        ''' Vytiskne kopii paragonu dokladu přes fiskální modul FM520
        ''' </summary>
        ''' <param name="IDDoklad">ID dokladu</param>
        ''' <param name="ShowProgress">zobrazit průběh tisku</param>
        ''' <param name="FillHeader">vyplnit hlavičku paragonu</param>
        ''' <param name="PrintNazev2">tisknout i druhý název položky</param>
        ''' <returns>návratový stav fiskálního modulu</returns>
        Public Shared Function PrintParagonKopieOnFiskal_FM520(ByVal IDDoklad As Integer, _
                                                               ByVal ShowProgress As Boolean, _
                                                               ByVal FillHeader As Boolean, _
                                                               ByVal PrintNazev2 As Boolean) As Core.hardware.FM520Control.NavratovyStav
            ' Same four progress steps as the normal receipt, under a copy-specific title.
            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskShow(Nothing, False)
                NETCore.UserInterface.UI.MultitaskChange("Tisk kopie paragonu", "Tisk kopie paragonu přes fiskálni modul", "")
                NETCore.UserInterface.UI.Multitask.Add("1", "Načítání obsahu paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("2", "Načítání konfigurace fiskálního modulu", "")
                NETCore.UserInterface.UI.Multitask.Add("3", "Generování paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("4", "Tisk paragonu", "")
            End If

            ' The content is built exactly as for the normal receipt. Only the print overload
            ' differs, producing a copy.
            Dim Stav As Core.hardware.FM520Control.NavratovyStav = PrintParagonKopieOnFiskal_FM520(GetParagonObsah_FM520(IDDoklad, False, ShowProgress, FillHeader, False, PrintNazev2), ShowProgress)

            ' The FM520 error text for the returned status is shown to the user, and the status is
            ' still returned.
            If Stav <> Core.hardware.FM520Control.NavratovyStav.OK Then
                MsgBox(Core.hardware.FM520Control.GetErrorString(Stav))
            End If

            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskHide()
            End If

            Return Stav
        End Function

        ''' <summary>
        ''' Vytiskne storno paragonu dokladu přes fiskální modul FM520
        ''' </summary>
        ''' <param name="IDDoklad">ID dokladu</param>
        ''' <param name="ShowProgress">zobrazit průběh tisku</param>
        ''' <param name="FillHeader">vyplnit hlavičku paragonu</param>
        ''' <param name="IsStornoDoklad">doklad je stornovací</param>
        ''' <param name="PrintNazev2">tisknout i druhý název položky</param>
        ''' <returns>návratový stav fiskálního modulu</returns>
        Public Shared Function PrintParagonStornoOnFiskal_FM520(ByVal IDDoklad As Integer, _
                                                                ByVal ShowProgress As Boolean, _
                                                                ByVal FillHeader As Boolean, _
                                                                ByVal IsStornoDoklad As Boolean, _
                                                                ByVal PrintNazev2 As Boolean) As Core.hardware.FM520Control.NavratovyStav
            ' Same four progress steps, under a storno-specific title.
            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskShow(Nothing, False)
                NETCore.UserInterface.UI.MultitaskChange("Tisk storna paragonu", "Tisk storna paragonu přes fiskálni modul", "")
                NETCore.UserInterface.UI.Multitask.Add("1", "Načítání obsahu paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("2", "Načítání konfigurace fiskálního modulu", "")
                NETCore.UserInterface.UI.Multitask.Add("3", "Generování paragonu", "")
                NETCore.UserInterface.UI.Multitask.Add("4", "Tisk paragonu", "")
            End If

            ' Content is built with the storno flag True, and IsStornoDoklad is passed both to the
            ' content builder and to the storno print overload.
            Dim Stav As Core.hardware.FM520Control.NavratovyStav = PrintParagonStornoOnFiskal_FM520(GetParagonObsah_FM520(IDDoklad, True, ShowProgress, FillHeader, IsStornoDoklad, PrintNazev2), ShowProgress, IsStornoDoklad)

            ' The FM520 error text is shown for any status other than OK. The progress window is
            ' still hidden afterwards.
            If Stav <> Core.hardware.FM520Control.NavratovyStav.OK Then
                MsgBox(Core.hardware.FM520Control.GetErrorString(Stav))
            End If

            If ShowProgress Then
                NETCore.UserInterface.UI.MultitaskHide()
            End If

            Return Stav
        End Function

#End Region

    End Class
End Namespace
