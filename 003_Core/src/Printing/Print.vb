' Runs Crystal Reports documents against the current database connection to count pages, print on
' a local printer, export to PDF or queue a job for a virtual printer, and exports a document's
' items from an off-screen grid to Excel or CSV. Each Crystal path follows the same order: load
' the report with IO.GetReport, apply the current connection's logon to every table, set the
' record selection formula from internal_GetReportSelectionFormula, prepare subreports with
' internal_ReportInitSubreport, then format, print or export, and close the document on both
' success and failure. PrintByServerSetting picks PrintOnServer or PrintOnLocal, and every
' PrintOnLocal overload ends in the thirteen-argument one. That method sends two printer names to
' PrintOnVirtualPrinter, which writes a row into a spooler table instead of printing. Progress
' goes through the main form's RaiseProgress, with a parameterless call when a job ends.
Option Strict Off
Option Explicit On

Imports Core.NETCore
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.Exporting

Namespace Printing
    Partial Public Class Print
        ''' <summary>
        ''' Returns the page count for the given query values by loading and filtering the report
        ''' exactly as printing does, then asking the format engine for its last page number. On any
        ''' exception the error is shown or logged as an event, and the function falls out of the
        ''' Try and returns 0, the default Integer value.
        ''' </summary>
        Public Shared Function GetReportTotalPageCount(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cQryType As Enums.QryType) As Integer

            UserInterface.MainForm.GetNew.RaiseProgress(2, 1, Translator.LocalizedStringByKey("<LS:990#>"))

            ' Declared outside the Try so the Catch block can close a report that was already
            ' loaded when the failure happened.
            Dim se As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            Try
                se = IO.GetReport(ID_Report)


                Dim tableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                Dim t As Integer
                ' Each table of the loaded report gets the database, server, user and password of
                ' the current connection, so the report reads from the database this session is
                ' connected to rather than the one saved in the report file.
                For t = 0 To se.Database.Tables.Count - 1
                    tableLogOnInfo = New CrystalDecisions.Shared.TableLogOnInfo
                    tableLogOnInfo.ConnectionInfo.DatabaseName = Core.CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                    tableLogOnInfo.ConnectionInfo.Password = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                    tableLogOnInfo.ConnectionInfo.ServerName = Core.CurrentConnection.mdCurrent.ConnectFile.DBServerName
                    tableLogOnInfo.ConnectionInfo.UserID = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserName
                    se.Database.Tables(t).ApplyLogOnInfo(tableLogOnInfo)
                Next t

                UserInterface.MainForm.GetNew.RaiseProgress(5, 2, Translator.LocalizedStringByKey("<LS:991#>"))

                ' The selection formula is set before the page count is requested, because the
                ' count depends on which records the formula lets through. The same query
                ' arguments and query type feed both the formula and the subreport setup.
                se.RecordSelectionFormula = internal_GetReportSelectionFormula(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cQryType)
                internal_ReportInitSubreport(ID_Report, se, cQry, cQryType)

                Dim iPages As Integer = se.FormatEngine.GetLastPageNumber(New CrystalDecisions.Shared.ReportPageRequestContext)

                se.Close()
                UserInterface.MainForm.GetNew.RaiseProgress()
                Return iPages

            Catch ex As Exception
                ' The report is closed here only if IO.GetReport had already returned a document
                ' before the exception.
                If se IsNot Nothing Then se.Close()
                ' Events-interface users get no message box. The error is recorded as a private event, so
                ' nothing waits on user input.
                If (Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString)
                Else
                    ' Other interface types get the method signature and the full exception text
                    ' in a modal message box, which blocks until the user dismisses it.
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
            ' Reached only after a caught exception, because the success path returns inside the
            ' Try after making the same parameterless progress call.
            UserInterface.MainForm.GetNew.RaiseProgress()

        End Function

        ''' <summary>
        ''' uTrue always goes to PrintOnServer, uFalse always goes to PrintOnLocal, and uDefault
        ''' defers to the PouzivatTiskovyServer print setting. The local path always uses the
        ''' Vychozi query type. Only PrintOnServer receives the quality and paper-source arguments.
        ''' </summary>
        Public Shared Function PrintByServerSetting(ByVal cDocID As Integer, ByVal cDocName As String, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cUser As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cPrinterQuality As String, ByVal cPrinterPaperSource As String, Optional ByVal UsePrintServer As Core.Enums.PrinterUseTCPServer = Core.Enums.PrinterUseTCPServer.uDefault) As Boolean
            Select Case (UsePrintServer)
                Case Core.Enums.PrinterUseTCPServer.uTrue
                    Return (PrintOnServer(cDocID, cDocName, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, cPrinterQuality, cPrinterPaperSource))
                Case Core.Enums.PrinterUseTCPServer.uFalse
                    Return (PrintOnLocal(cDocID, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, Printing.Enums.QryType.Vychozi, cDocName))
                Case Core.Enums.PrinterUseTCPServer.uDefault
                    Select Case (Setting.SettingForPrint.PouzivatTiskovyServer)
                        Case False
                            Return (PrintOnLocal(cDocID, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, Printing.Enums.QryType.Vychozi, cDocName))
                        Case True
                            Return (PrintOnServer(cDocID, cDocName, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, cPrinterQuality, cPrinterPaperSource))
                    End Select
            End Select
            ' Reached only for a UsePrintServer value outside the three handled cases, so such a
            ' value prints nothing and reports False.
            Return False

        End Function

        ''' <summary>
        ''' Shortest overload: forwards with Startpage and EndPage both 0 and with progress shown.
        ''' </summary>
        Public Shared Function PrintOnLocal(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cQryType As Enums.QryType, ByVal cDocName As String) As Boolean
            Return PrintOnLocal(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, cQryType, cDocName, 0, 0, True)
        End Function
        ''' <summary>
        ''' Same forwarding as the shortest PrintOnLocal but with ShowProgress False, so the full
        ''' overload skips every RaiseProgress call for this job.
        ''' </summary>
        Public Shared Function PrintOnLocalBezProgressu(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cQryType As Enums.QryType, ByVal cDocName As String) As Boolean
            Return PrintOnLocal(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, cQryType, cDocName, 0, 0, False)
        End Function

        ''' <summary>
        ''' Keeps the caller's page range and shows progress.
        ''' </summary>
        Public Shared Function PrintOnLocal(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cQryType As Enums.QryType, ByVal cDocName As String, ByVal Startpage As Integer, ByVal EndPage As Short) As Boolean
            Return PrintOnLocal(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cPrinter, cPrinterCopies, cQryType, cDocName, Startpage, EndPage, True)
        End Function

        ''' <summary>
        ''' Instead of printing, queues the job as one row in NETCOM_PrintSpooler_Virtual: report ID
        ''' and name, the five query strings, copies, query type, page range and a target machine
        ''' name. Nothing is queued when the user cancels the target dialog. Any exception is caught
        ''' without being reported, so the caller gets no indication of whether the row was written.
        ''' </summary>
        Public Shared Sub PrintOnVirtualPrinter(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal Copies As String, ByVal QryType As Enums.QryType, ByVal Startpage As Integer, ByVal EndPage As Integer, ByVal Redirect As Boolean)
            Dim cmd As New SqlClient.SqlCommand
            Try
                Dim SQL As String
                Dim cTarget As String = ""

                ' With Redirect True the job targets the virtual server configured for this
                ' report, and the user is asked for one when none is set. With False it targets
                ' the computer running this code.
                Select Case (Redirect)
                    Case True
                        Dim cTS As String = UI.TargetVirtualServer(ID_Report)
                        ' Trim turns Nothing into an empty string, so both a missing and a blank
                        ' configured target lead to the dialog.
                        If Trim(cTS).Length = 0 Then
                            Dim f As New frmPrintAddTargetVS(ID_Report)
                            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                                cTarget = f.TargetVS
                            Else
                                ' Cancelling the dialog leaves the sub before the insert, so the
                                ' job is dropped. The Finally block still runs.
                                Exit Sub
                            End If
                        Else
                            cTarget = cTS
                        End If
                    Case False
                        Dim c As Core.hardware.FiskalniModuly.ComputerInfo = Core.hardware.FiskalniModuly.GetComputerInfo
                        cTarget = c.ComputerName
                End Select

                ' Text values pass through Database.CorrectSQLString before they are quoted.
                ' Copies, Startpage and EndPage go through Val, so a copies string "2" is stored
                ' as 2 and "abc" as 0. QryType is concatenated as its numeric enum value.
                SQL = "INSERT INTO NETCOM_PrintSpooler_Virtual (IDReport,Name,Qry,Qry2,Qry3,Qry4,Qry5,Copies,QryType,StartPage,EndPage,VirtualServer ) VALUES (" & _
                      ID_Report & ", '" & Database.CorrectSQLString(UI.GetTiskopisNazev(ID_Report)) & "',  '" & _
                      Database.CorrectSQLString(cQry) & "',  '" & _
                      Database.CorrectSQLString(cQry2) & "',  '" & _
                      Database.CorrectSQLString(cQry3) & "',  '" & _
                      Database.CorrectSQLString(cQry4) & "',  '" & _
                      Database.CorrectSQLString(cQry5) & "',  " & _
                      Val(Copies) & ",  " & _
                      QryType & ", " & Val(Startpage) & ",  " & Val(EndPage) & ",  '" & Database.CorrectSQLString(Trim(cTarget)) & "' )"

                cmd.CommandText = SQL
                cmd.Connection = Database.Connection
                cmd.ExecuteNonQuery()
            Catch
            Finally
                ' The command is closed whether the insert ran, failed or was never tried,
                ' including the early exit after a cancelled dialog.
                Database.Close(cmd)
            End Try
        End Sub

        ''' <summary>
        ''' Full local print. It records the report and printer pairing, sends the two virtual
        ''' printer names elsewhere, and otherwise loads and filters the report, prints it and
        ''' optionally archives a PDF copy, with a print log entry around the job. It returns False
        ''' only when an exception escapes the print steps; the virtual paths always return True.
        ''' </summary>
        Public Shared Function PrintOnLocal(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cQryType As Enums.QryType, ByVal cDocName As String, ByVal Startpage As Integer, ByVal EndPage As Short, ByVal ShowProgress As Boolean) As Boolean

            ' Saved before any other check, so the pairing is stored even when the job goes to a
            ' virtual printer or fails later.
            SavePrintingCombination(ID_Report, cPrinter)


            ' The plain virtual printer name, after trimming, queues the job for this computer.
            ' The method then returns without a log entry, progress or a Crystal report.
            If Trim(cPrinter) = "Ixleza Virtual Printer" Then
                PrintOnVirtualPrinter(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cPrinterCopies, cQryType, Startpage, EndPage, False)
                Return True
            End If

            ' The Redirect variant of that name queues the job for the report's virtual server
            ' instead, which may first ask the user for a target.
            If Trim(cPrinter) = "Ixleza Virtual Printer Redirect" Then
                PrintOnVirtualPrinter(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cPrinterCopies, cQryType, Startpage, EndPage, True)
                Return True
            End If

            If ShowProgress Then
                UserInterface.MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:991#>"))
            End If

            ' The log row is opened before the report is loaded. Its ID is later used to attach
            ' the archive file path and is passed to SavePrintLogEnd on both the success and the
            ' failure path.
            Dim IDLogPrint As Integer = Logging.SavePrintLog(ID_Report, cPrinter, cQry, cDocName)
            Dim se As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

            Try
                se = IO.GetReport(ID_Report)


                Dim tableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                Dim t As Integer
                For t = 0 To se.Database.Tables.Count - 1
                    tableLogOnInfo = New CrystalDecisions.Shared.TableLogOnInfo
                    tableLogOnInfo.ConnectionInfo.DatabaseName = Core.CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                    tableLogOnInfo.ConnectionInfo.Password = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                    tableLogOnInfo.ConnectionInfo.ServerName = Core.CurrentConnection.mdCurrent.ConnectFile.DBServerName
                    tableLogOnInfo.ConnectionInfo.UserID = Core.CurrentConnection.mdCurrent.ConnectFile.DBUserName
                    se.Database.Tables(t).ApplyLogOnInfo(tableLogOnInfo)
                Next t

                If ShowProgress Then
                    UserInterface.MainForm.GetNew.RaiseProgress(5, 3, Translator.LocalizedStringByKey("<LS:991#>"))
                End If
                se.RecordSelectionFormula = internal_GetReportSelectionFormula(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cQryType)
                internal_ReportInitSubreport(ID_Report, se, cQry, cQryType)

                '+++ Set Printer Settings 
                If UI.PrinterExistOnLocal(cPrinter) Then
                    ' Printer name, default paper size and automatic paper source are set only
                    ' when the named printer exists on this machine. Otherwise the print options
                    ' already stored in the loaded report are kept.
                    se.PrintOptions.PrinterName = cPrinter
                    se.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
                    se.PrintOptions.PaperSource = CrystalDecisions.Shared.PaperSource.Auto
                End If
                '+++ Printing 
                se.PrintToPrinter(CInt(cPrinterCopies), False, CInt(Startpage), EndPage)

                ' By this point the print call has returned. A copies string that CInt cannot
                ' convert, such as an empty one, throws there instead, and the job ends in the
                ' Catch with False.
                If ShowProgress Then
                    UserInterface.MainForm.GetNew.RaiseProgress(5, 4, Translator.LocalizedStringByKey("<LS:993#>"))
                End If


                If Setting.SettingForPrint.UkladatKopieTisku Then
                    ' For example, report 12, document FV001 and user 7 give
                    ' 12_FV001_7_<ddMMyyyyHHmmss>.pdf in AdresarArchivuDokumentu. Slashes,
                    ' backslashes and colons in cDocName become underscores.
                    Dim cPDF As String = ID_Report & "_" & Replace(Replace(Replace(cDocName & "", "\", "_"), "/", "_"), ":", "_") & "_" & CurrentConnection.mdCurrent.User.ID & "_" & Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyHHmmss")
                    cPDF = Setting.SettingForPrint.AdresarArchivuDokumentu & "\" & cPDF & ".pdf"


                    ' The file path is logged against the print log entry before the export is
                    ' tried, so the log names the file even if the export below fails.
                    Logging.SavePrintLogFile(IDLogPrint, cPDF)

                    ' A failed PDF export is caught and ignored. The paper print has already
                    ' happened, and the method still returns True.
                    Try
                        se.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, cPDF)
                    Catch
                    End Try
                End If

                se.Close()
                se = Nothing

                If ShowProgress Then
                    UserInterface.MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:992#>"))
                End If

            Catch ex As Exception
                ' On failure the report is closed if it was loaded, the log entry is still ended,
                ' and the final progress call is made before the method returns False.
                If se IsNot Nothing Then se.Close()
                Logging.SavePrintLogEnd(IDLogPrint)
                If ShowProgress Then
                    UserInterface.MainForm.GetNew.RaiseProgress()
                End If
                Return False
            End Try

            ' The success path ends the log entry and makes the final progress call, the same as
            ' the Catch.
            Logging.SavePrintLogEnd(IDLogPrint)
            If ShowProgress Then
                UserInterface.MainForm.GetNew.RaiseProgress()
            End If
            Return True

        End Function

        ''' <summary>
        ''' Exports the filtered report to a PDF in the user's temp folder and returns its full
        ''' path, or an empty string if any step throws. When ShowProgress is set, the Finally block
        ''' makes the closing progress call on both outcomes.
        ''' </summary>
        Public Shared Function CreatePDF(ByVal IDReport As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cQryType As Enums.QryType, ByVal DocName As String, ByVal ShowProgress As Boolean) As String

            Dim mhmReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            Try
                If ShowProgress Then
                    UserInterface.MainForm.GetNew().RaiseProgress(1, 1, "Generování Adobe PDF")
                End If

                Dim cFileName As String = ""
                ' Without a document name, the file name is the report name followed directly by
                ' the server timestamp. With a name, it is the name, an underscore and the
                ' timestamp.
                If Trim(DocName & "") = "" Then
                    cFileName = UI.GetTiskopisNazev(IDReport) & Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyHHmmss")
                Else
                    cFileName = DocName & "_" & Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyHHmmss")
                End If

                ' Backslash, slash, dot and colon become spaces, and every space then becomes an
                ' underscore. So "FV 12/3.A" gives "FV_12_3_A_<ddMMyyyyHHmmss>.pdf". Unlike the
                ' print archive name, dots are replaced too.
                cFileName = Replace(Replace(Replace(Replace(cFileName, "\", " "), "/", " "), ".", " "), ":", " ")
                cFileName = Replace(cFileName, " ", "_")
                cFileName = cFileName & ".pdf"

                mhmReport = IO.GetReport(IDReport)

                Dim tableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                Dim t As Integer
                ' Same logon setup as the print path, applied before the selection formula and the
                ' subreports.
                For t = 0 To mhmReport.Database.Tables.Count - 1
                    tableLogOnInfo = New CrystalDecisions.Shared.TableLogOnInfo
                    tableLogOnInfo.ConnectionInfo.DatabaseName = CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                    tableLogOnInfo.ConnectionInfo.Password = CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                    tableLogOnInfo.ConnectionInfo.ServerName = CurrentConnection.mdCurrent.ConnectFile.DBServerName
                    tableLogOnInfo.ConnectionInfo.UserID = CurrentConnection.mdCurrent.ConnectFile.DBUserName
                    mhmReport.Database.Tables(t).ApplyLogOnInfo(tableLogOnInfo)
                Next t
                mhmReport.RecordSelectionFormula = internal_GetReportSelectionFormula(IDReport, cQry, cQry2, cQry3, cQry4, cQry5, cQryType)
                internal_ReportInitSubreport(IDReport, mhmReport, cQry, cQryType)

                ' The export target and the returned value are built from the same temp folder and
                ' file name, so the caller receives the path that was written.
                mhmReport.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, My.Computer.FileSystem.SpecialDirectories.Temp & "\" & cFileName)

                mhmReport.Close()
                mhmReport = Nothing

                Return My.Computer.FileSystem.SpecialDirectories.Temp & "\" & cFileName
            Catch ex As Exception
                ' A report that was loaded is closed on failure, and the empty string tells the
                ' caller that no file was made.
                If mhmReport IsNot Nothing Then mhmReport.Close()
                Return ""
            Finally
                If ShowProgress Then
                    UserInterface.MainForm.GetNew.RaiseProgress()
                End If

            End Try

        End Function

        ''' <summary>
        ''' Runs a fixed item query for one document, binds the result to an UltraGrid that is never
        ''' shown, and lets DataExporter write it to a timestamped file in the temp folder. It
        ''' returns that path, or an empty string on any exception. The grid is disposed and the
        ''' closing progress call is made in Finally on both outcomes.
        ''' </summary>
        Public Shared Function CreateExportItems(ByVal IDDoklad As Integer, ByVal ItemsType As ExportItemsType, ByVal ExportType As DataExporter.ExportType, ByVal showprogress As Boolean) As String
            Dim ugrid As Infragistics.Win.UltraWinGrid.UltraGrid = New Infragistics.Win.UltraWinGrid.UltraGrid
            Dim qry As String = ""
            Dim cFN As String = ""

            Try
                If showprogress Then
                    UserInterface.MainForm.GetNew().RaiseProgress(1, 1, "Generování exportu položek dokladu")
                End If
                ' Both item types select the same columns. They differ only in the filter column,
                ' ID_Doklad for VydaneDoklady and ID_Prijemka for DodaciListy, and in the
                ' VD_Items_ or DL_Items_ file prefix. Any other ItemsType leaves the query empty,
                ' so the fill below throws and the method returns an empty string.
                Select Case (ItemsType)
                    Case ExportItemsType.VydaneDoklady
                        ' Nulls are mapped to empty text or zero. The total with VAT adds the
                        ' item's VAT amount to its discounted total, so 200 and 42 give 242. The
                        ' unit price with VAT multiplies the discounted unit price by one plus the
                        ' rate divided by 100.
                        qry = " select ISNULL(Skupiny.Kod_Zbozi,'') as GroupKey, ISNULL(Produkty.Kod_Zbozi,'') as ProductKey, ISNULL(Skupiny.TecDoc_BrandName,'') as Mark, ISNULL(DOKLADY_Polozky.Mnozstvi_Vydej,0) as Quantity, ISNULL(DOKLADY_Polozky.Sleva_Procenta,0) as DiscountPercent, ISNULL(DOKLADY_Polozky.Cena_MJ_PoSleve ,0) as UnitPriceAfterDiscount, ISNULL(DOKLADY_Polozky.Cena_MJ_PoSleve ,0) * ( 1 + (ISNULL(DOKLADY_Polozky.DPHSazba,0)/100 )) as UnitPriceAfterDiscountWithVAT, ISNULL(DOKLADY_Polozky.Cena_Celkem_PoSleve,0) as TotalPriceAfterDiscount, ISNULL(DOKLADY_Polozky.Cena_Celkem_PoSleve,0) + ISNULL(DOKLADY_Polozky.Cena_Celkem_DPH,0) as TotalPriceAfterDiscountWithVAT, ISNULL(DOKLADY_Polozky.Cena_Celkem,0)  as TotalPriceMC, ISNULL(MJednotka.Val_3,'') as Unit, ISNULL(TypPolozky.Nazev ,'') as ItemType, ISNULL(DOKLADY_Polozky.DPHSazba,0) as VAT " &
                                       "FROM DOKLADY_Polozky with (nolock)  " &
                                       "LEFT JOIN SKLAD_Produkty Produkty with (nolock) ON Produkty.ID = DOKLADY_Polozky .ID_Produkt  " &
                                       "LEFT JOIN SKLAD_Produkty Skupiny with (nolock) ON Skupiny.ID = Produkty.id_Parent " &
                                       "LEFT JOIN a_Ciselnik MJednotka  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = MJednotka.ID  " &
                                       "LEFT JOIN DOKLADY_Polozky_Typy TypPolozky with (nolock) ON DOKLADY_Polozky.ID_Typ = TypPolozky.ID " &
                                       "WHERE DOKLADY_Polozky.ID_Doklad = " & IDDoklad

                        ' The file name uses the document number from CisloDokladu and the local
                        ' clock through Now, not the server time used for PDF names. Both CSV
                        ' variants get a .csv extension. An export type outside these four leaves
                        ' the name empty.
                        Select Case (ExportType)
                            Case DataExporter.ExportType.InfragisticsExcel2003
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "VD_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".xls"
                            Case DataExporter.ExportType.InfragisticsExcel2007
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "VD_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".xlsx"
                            Case DataExporter.ExportType.CSVSemiColonDelimiter
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "VD_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".csv"
                            Case DataExporter.ExportType.CSVTabDelimiter
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "VD_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".csv"
                        End Select

                    Case ExportItemsType.DodaciListy
                        qry = " select ISNULL(Skupiny.Kod_Zbozi,'') as GroupKey, ISNULL(Produkty.Kod_Zbozi,'') as ProductKey, ISNULL(Skupiny.TecDoc_BrandName,'') as Mark, ISNULL(DOKLADY_Polozky.Mnozstvi_Vydej,0) as Quantity, ISNULL(DOKLADY_Polozky.Sleva_Procenta,0) as DiscountPercent, ISNULL(DOKLADY_Polozky.Cena_MJ_PoSleve ,0) as UnitPriceAfterDiscount, ISNULL(DOKLADY_Polozky.Cena_MJ_PoSleve ,0) * ( 1 + (ISNULL(DOKLADY_Polozky.DPHSazba,0)/100 )) as UnitPriceAfterDiscountWithVAT, ISNULL(DOKLADY_Polozky.Cena_Celkem_PoSleve,0) as TotalPriceAfterDiscount, ISNULL(DOKLADY_Polozky.Cena_Celkem_PoSleve,0) + ISNULL(DOKLADY_Polozky.Cena_Celkem_DPH,0) as TotalPriceAfterDiscountWithVAT, ISNULL(DOKLADY_Polozky.Cena_Celkem,0)  as TotalPriceMC, ISNULL(MJednotka.Val_3,'') as Unit, ISNULL(TypPolozky.Nazev ,'') as ItemType, ISNULL(DOKLADY_Polozky.DPHSazba,0) as VAT " &
                                       "FROM DOKLADY_Polozky with (nolock)  " &
                                       "LEFT JOIN SKLAD_Produkty Produkty with (nolock) ON Produkty.ID = DOKLADY_Polozky .ID_Produkt  " &
                                       "LEFT JOIN SKLAD_Produkty Skupiny with (nolock) ON Skupiny.ID = Produkty.id_Parent " &
                                       "LEFT JOIN a_Ciselnik MJednotka  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = MJednotka.ID  " &
                                       "LEFT JOIN DOKLADY_Polozky_Typy TypPolozky with (nolock) ON DOKLADY_Polozky.ID_Typ = TypPolozky.ID " &
                                       "WHERE DOKLADY_Polozky.ID_Prijemka = " & IDDoklad

                        Select Case (ExportType)
                            Case DataExporter.ExportType.InfragisticsExcel2003
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DL_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".xls"
                            Case DataExporter.ExportType.InfragisticsExcel2007
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DL_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".xlsx"
                            Case DataExporter.ExportType.CSVSemiColonDelimiter
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DL_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".csv"
                            Case DataExporter.ExportType.CSVTabDelimiter
                                cFN = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DL_Items_" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & "_" & Format(Now, "ddMMyyyyHHmmss") & ".csv"
                        End Select

                End Select


                Dim ug As Infragistics.Win.UltraWinGrid.UltraGrid = ugrid

                ' The grid is never placed on a form, so it is given its own BindingContext, which
                ' DataBind needs to fill it from the table.
                ug.BindingContext = New BindingContext


                Dim ds As New DataSet
                Dim sda As New SqlClient.SqlDataAdapter(qry, Database.Connection)
                ' The query result is loaded into a table named Tbl, and the first table of the
                ' set is bound to the grid.
                sda.Fill(ds, "Tbl")
                ug.DataSource = ds.Tables(0)
                ug.DataBind()

                ' The adapter is closed only on the success path, before the export. The export
                ' then works from the rows already bound to the grid.
                Database.Close(sda)

                DataExporter.ExportGrid(ug, cFN, ExportType, Core.Enums.ExportVyber.Vse)

                Return cFN
            Catch
                Return ""
            Finally
                ' Disposal also runs after the Return inside the Try, so the grid is released on
                ' both outcomes.
                ugrid.Dispose()
                qry = Nothing
                cFN = Nothing
                If showprogress Then
                    UserInterface.MainForm.GetNew().RaiseProgress()
                End If
            End Try

        End Function


    End Class
End Namespace
