' Stores and reads per-computer printer choices and per-user last-used reports within report
' groups, queues print jobs into a server spool table, shows a report preview, and prints several
' kinds of label reports straight to a printer. SavePrintingCombination writes
' PRINT_PrintersSetting rows keyed by report and computer name, and LoadPrintingCombination reads
' them back. PRINT_ReportsGroupSettings, keyed by user and print group, is written and read only
' while the user's SaveReportGroupCombination setting is on. Each label routine opens a print log
' entry, gets the report, fills named text objects and often the CarKod formula, prints and
' closes, then ends the log entry and resets progress on both the success and failure paths.
' Caught errors go to a private event for Events-interface sessions and to a message box
' otherwise.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Core.NETCore.UserInterface

Namespace Printing
Partial Public Class Print
#Region "SavePrintingCombination"
    ''' <summary>
    ''' Upserts the printer for this report on this computer. The IF NOT EXISTS test chooses INSERT
    ''' on the first save and UPDATE afterwards, so repeated saves overwrite the stored printer
    ''' instead of adding rows. When the user setting allows it, a second upsert then records this
    ''' report as the user's last choice for its print group.
    ''' </summary>
    Public Shared Sub SavePrintingCombination(ByVal IDReport As Int32, ByVal PrinterName As String)
        Try
            ' The report ID is an Int32 turned into a numeric literal with CStr. The computer and
            ' printer names travel as NVarChar parameters of 50 and 120 characters.
            Dim l_cmd As New SqlCommand("DECLARE @IDReport int ; SET @IDReport=" & CStr(IDReport) & " IF NOT EXISTS (SELECT ID FROM PRINT_PrintersSetting WHERE IDReport = @IDReport AND ComputerName Like @ComputerName)             BEGIN " & vbTab & vbTab & "            INSERT INTO PRINT_PrintersSetting (IDReport, ComputerName, PrinterName) SELECT @IDReport, @ComputerName, @PrinterName             END             ELSE             BEGIN " & vbTab & vbTab & "            UPDATE PRINT_PrintersSetting SET PrinterName=@PrinterName WHERE IDReport=@IDReport AND ComputerName Like @ComputerName             END ", NETCore.Database.Connection)
            ' Concatenating with an empty string turns a Nothing name into an empty string, so the
            ' parameter always carries a string value.
            l_cmd.Parameters.Add("@ComputerName", SqlDbType.NVarChar, 50).Value = hardware.FiskalniModuly.GetComputerInfo.ComputerName & ""
            l_cmd.Parameters.Add("@PrinterName", SqlDbType.NVarChar, 120).Value = PrinterName & ""
            l_cmd.ExecuteNonQuery()
            NETCore.Database.Close(l_cmd)
            'uloz posledni pouzitou reportovy skupinu / report, aby se po otevreni tisku nastavila
            If Core.Settings.User.Print.SaveReportGroupCombination(CurrentConnection.mdCurrent.User.ID) Then
                ' Builds the key from the current user ID and the group value that
                ' Printing.UI.PrintReportGroup gives for this report. The ID_Report stored here is
                ' the value LoadPrintGroupCombination later returns for that user and group.
                Dim l_cmd2 As New SqlCommand("DECLARE @IDReport int ; SET @IDReport=" & CStr(IDReport) & " DECLARE @IDUser int ; SET @IDUser=" & CStr(CurrentConnection.mdCurrent.User.ID) & " DECLARE @IDReportGroup int ; SET @IDReportGroup=" & CStr(Printing.UI.PrintReportGroup(IDReport)) & " IF NOT EXISTS (SELECT ID FROM PRINT_ReportsGroupSettings WHERE ID_User=@IDuser AND ID_PrintGroup=@IDReportGroup)             BEGIN " & vbTab & vbTab & "            INSERT INTO PRINT_ReportsGroupSettings (ID_User,ID_PrintGroup,ID_Report) SELECT @IDuser, @IDReportGroup, @IDReport             END             ELSE             BEGIN " & vbTab & vbTab & "            UPDATE PRINT_ReportsGroupSettings SET ID_Report=@IDReport  WHERE ID_User=@IDUser AND ID_PrintGroup=@IDReportGroup             END ", NETCore.Database.Connection)
                l_cmd2.ExecuteNonQuery()
                NETCore.Database.Close(l_cmd2)
            End If
        Catch ex As Exception
            ' Events-interface sessions get the error as a private event, because a message box
            ' would block with nobody to close it. Other sessions get a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The text combines the method signature obtained by reflection with ex.ToString,
                ' which includes the exception type, message and stack trace.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
#End Region

#Region "LoadPrintingCombination"
    ''' <summary>
    ''' Returns the printer name saved for the report on the current computer, trimmed. When no row
    ''' matches, ExecuteScalar yields Nothing and the concatenation makes it an empty string. A
    ''' caught error also returns an empty string, so callers cannot tell the two cases apart by the
    ''' result.
    ''' </summary>
    Public Shared Function LoadPrintingCombination(ByVal IDReport As Int32) As String
        Dim l_cmd As New SqlCommand
        Try
            l_cmd.CommandText = "SELECT PrinterName FROM PRINT_PrintersSetting WHERE IDReport=" & CStr(IDReport) & " AND ComputerName Like @ComputerName "
            ' No size is given here, so the parameter length follows the value assigned to it.
            l_cmd.Parameters.Add("@ComputerName", SqlDbType.NVarChar).Value = hardware.FiskalniModuly.GetComputerInfo.ComputerName & ""
            l_cmd.Connection = NETCore.Database.Connection
            Return Trim(l_cmd.ExecuteScalar & "")
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return ""
        Finally
            ' Runs after both the Return in Try and the Return in Catch, so the command is closed
            ' on every path.
            NETCore.Database.Close(l_cmd)
        End Try
    End Function
#End Region

#Region "Funkce : LoadPrintGroupCombination"
    ''' <summary>
    ''' Returns the report last stored for this user and print group, or -1. The result is -1 when
    ''' the user setting is off, when no row exists, or when any exception occurs. Errors here are
    ''' swallowed without the event or message box the other methods use.
    ''' </summary>
    Public Shared Function LoadPrintGroupCombination(ByVal IDPrintGroup As Int32) As Integer
        Dim l_dr As SqlDataReader = Nothing
        ' This check comes before any command is created, so the early return has nothing to
        ' close.
        If Core.Settings.User.Print.SaveReportGroupCombination(CurrentConnection.mdCurrent.User.ID) = False Then Return -1
        Dim l_cmd As New SqlCommand
        Try
            l_cmd.CommandText = "SELECT ID_Report FROM PRINT_ReportsGroupSettings WHERE ID_PrintGroup=" & CStr(IDPrintGroup) & " AND ID_User=" & CStr(CurrentConnection.mdCurrent.User.ID) & " "
            l_cmd.Connection = NETCore.Database.Connection
            l_dr = l_cmd.ExecuteReader
            If l_dr.Read = True Then
                ' The column is read as text and passed through Val and then CInt. A stored 17
                ' gives "17" and then 17. A DBNull becomes an empty string, which Val turns into
                ' 0.
                Return CInt(Val(l_dr("ID_Report") & ""))
            Else
                Return -1
            End If
        Catch ex As Exception
            Return -1
        Finally
            ' Closes both the reader and the command after either Return in the Try block,
            ' including when the reader was never opened and is still Nothing.
            NETCore.Database.Close(l_dr, l_cmd)
        End Try
    End Function
#End Region

#Region "Spoolovani tisku na server"

    ''' <summary>
    ''' Instead of printing, inserts one job row into NETCOM_PrintSpooler with Printed set to '0'.
    ''' The row also gets the current user ID, the current IDStredisko, the server's GetDate() and
    ''' up to five query strings. Returns False when an exception is caught.
    ''' </summary>
    Public Shared Function PrintOnServer(ByVal cDocID As Integer, ByVal cDocName As String, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cPrinterQuality As String, ByVal cPrinterPaperSource As String) As Boolean

        Dim cSetting As Core.Setting.Structures.PrintDocumentSetting = Core.Setting.SettingForPrint.DocumentSetting(cDocID)
        ' When the document's print setting has UsePSDefaultPrinter set, the printer from that
        ' setting replaces the caller's cPrinter before the row is built.
        If cSetting.UsePSDefaultPrinter Then cPrinter = cSetting.Printer

        Try
            ' The numeric IDs are inlined as literals, and the document name is inlined in quotes
            ' after passing through CorrectSQLString. Every other value is bound as an NVarChar
            ' parameter.
            Dim l_cmd As New SqlCommand("INSERT INTO    NETCOM_PrintSpooler            (           ID_Report,            ReportName,            ReportQry,            ReportPrinter,            ReportCopies,            ReportQuality,            ReportPaperSource,            ID_Uzivatel,            Datum,           Printed,            ReportQry2,            ReportQry3,            ReportQry4,            ReportQry5,            ID_Stredisko            ) SELECT                      " & CStr(cDocID) & ",            '" & NETCore.Database.CorrectSQLString(cDocName, 80) & "',            @ReportQry,            @ReportPrinter,            @ReportCopies,            @ReportQuality,            @ReportPaperSource,            " & CStr(CurrentConnection.mdCurrent.User.ID) & ",            GetDate() ,           '0',            @ReportQry2,            @ReportQry3,            @ReportQry4,            @ReportQry5,            " & CStr(CurrentConnection.mdCurrent.IDStredisko) & " ", NETCore.Database.Connection)
            l_cmd.Parameters.Add("@ReportQry", SqlDbType.NVarChar).Value = cQry & ""
            l_cmd.Parameters.Add("@ReportPrinter", SqlDbType.NVarChar).Value = cPrinter & ""
            l_cmd.Parameters.Add("@ReportCopies", SqlDbType.NVarChar).Value = cPrinterCopies & ""
            l_cmd.Parameters.Add("@ReportQuality", SqlDbType.NVarChar).Value = cPrinterQuality & ""
            l_cmd.Parameters.Add("@ReportPaperSource", SqlDbType.NVarChar).Value = cPrinterPaperSource & ""
            l_cmd.Parameters.Add("@ReportQry2", SqlDbType.NVarChar).Value = cQry2 & ""
            l_cmd.Parameters.Add("@ReportQry3", SqlDbType.NVarChar).Value = cQry3 & ""
            l_cmd.Parameters.Add("@ReportQry4", SqlDbType.NVarChar).Value = cQry4 & ""
            l_cmd.Parameters.Add("@ReportQry5", SqlDbType.NVarChar).Value = cQry5 & ""
            If l_cmd.ExecuteNonQuery > 0 Then
                PrintOnServer = True
            Else
                PrintOnServer = False
            End If
            NETCore.Database.Close(l_cmd)
            ' Raises the spooled event after the command is closed, whatever row count the insert
            ' reported.
            NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPRINT_DocumnetSpooled)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Shows a Crystal Reports preview of the report, filtered by the selection formula built from
    ''' the up to five query strings and the query type. Progress advances through steps 1, 2, 4 and
    ''' 5 of 5.
    ''' </summary>
    Public Shared Sub NahledTisk(ByVal ID_Report As Integer, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal Printer As String, Optional ByVal cQryType As Printing.Enums.QryType = Enums.QryType.Vychozi, Optional ByVal cDocName As String = "")
        MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:994#>"))
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim i As Integer
        Dim objTableLogonInfo As TableLogOnInfo
        Dim l_Preview As Tisk_Nahled
        Try
            Report = IO.GetReport(ID_Report)
            ' Gives every table in the report the database, server, user and password from the
            ' current connection file, so the preview reads from the database this session is
            ' connected to.
            For i = 0 To Report.Database.Tables.Count - 1
                objTableLogonInfo = New TableLogOnInfo
                objTableLogonInfo.ConnectionInfo.DatabaseName = CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName
                objTableLogonInfo.ConnectionInfo.Password = CurrentConnection.mdCurrent.ConnectFile.DBUserPwd
                objTableLogonInfo.ConnectionInfo.ServerName = CurrentConnection.mdCurrent.ConnectFile.DBServerName
                objTableLogonInfo.ConnectionInfo.UserID = CurrentConnection.mdCurrent.ConnectFile.DBUserName
                Report.Database.Tables(i).ApplyLogOnInfo(objTableLogonInfo)
            Next
            MainForm.GetNew.RaiseProgress(5, 2, Translator.LocalizedStringByKey("<LS:991#>"))
            ' The formula is built from all five queries, but internal_ReportInitSubreport
            ' receives only the first query together with the query type.
            Report.RecordSelectionFormula = internal_GetReportSelectionFormula(ID_Report, cQry, cQry2, cQry3, cQry4, cQry5, cQryType)
            internal_ReportInitSubreport(ID_Report, Report, cQry, cQryType)
            MainForm.GetNew.RaiseProgress(5, 4, Translator.LocalizedStringByKey("<LS:991#>"))
            ' The printer and default paper size are set only when this check passes. Otherwise
            ' the report keeps the print options it was loaded with.
            If Printing.UI.PrinterExistOnLocal(Printer) Then
                Report.PrintOptions.PrinterName = Printer
                Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
            End If
            l_Preview = New Tisk_Nahled
            l_Preview.Text = Translator.LocalizedStringByKey("<LS:995#>") & cDocName
            l_Preview.CrystalReportViewer1.ReportSource = Report
            l_Preview.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            'zobraz report
            MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:991#>"))
            ' With a modal active form, the preview opens as a dialog owned by that form, and
            ' afterwards the preview is disposed and the report closed. With a modeless active
            ' form, Show returns at once while the viewer still uses the report, so neither the
            ' preview nor the report is released here. With no active form, the preview opens as
            ' an ownerless dialog and is then released.
            If System.Windows.Forms.Form.ActiveForm IsNot Nothing Then
                If System.Windows.Forms.Form.ActiveForm.Modal Then
                    l_Preview.ShowDialog(System.Windows.Forms.Form.ActiveForm)
                    l_Preview.Dispose()
                    Report.Close()
                Else
                    l_Preview.Show(System.Windows.Forms.Form.ActiveForm)
                End If
            Else
                l_Preview.ShowDialog()
                l_Preview.Dispose()
                Report.Close()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' This parameterless progress call runs on every path, and the same call follows after
            ' the Try, so it runs twice on each run.
            MainForm.GetNew.RaiseProgress()
        End Try
        MainForm.GetNew.RaiseProgress()
    End Sub
#End Region


#Region "Nova funkce pro tisk stitku ZVLASTNI"

    ''' <summary>
    ''' Prints a stock label by writing the ObsahStitku fields into named text objects and,
    ''' depending on a setting, a barcode formula. Returns False when any step throws, for example a
    ''' missing report object or a non-numeric copy count.
    ''' </summary>
    Public Shared Function PrintStitekOnLocal(ByVal ID_Report As Integer, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cDocName As String, ByVal ObsahStitku As ObsahStitku, ByVal SavePDFCopy As Boolean) As Boolean
        MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:991#>"))
        ' The log entry is opened before the report is loaded. Its ID is passed to SavePrintLogEnd
        ' on both the success and the failure path.
        Dim l_id As Integer = Logging.SavePrintLog(ID_Report, cPrinter, "", cDocName)

        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            Report = IO.GetReport(ID_Report)
            Dim KodCizi, Jednotky, TextKod, Nazev, KodNovy, KodStary, ZkratkaDod, Gener As TextObject
            MainForm.GetNew.RaiseProgress(5, 3, Translator.LocalizedStringByKey("<LS:991#>"))
            Jednotky = CType(Report.ReportDefinition.ReportObjects("jednotky"), TextObject)
            KodCizi = CType(Report.ReportDefinition.ReportObjects("Kod_Cizi"), TextObject)
            ' Only the name object is looked up in section index 1; every other object is looked
            ' up across the whole report definition.
            Nazev = CType(Report.ReportDefinition.Sections(1).ReportObjects("nazev"), TextObject)
            KodNovy = CType(Report.ReportDefinition.ReportObjects("Kod_Novy"), TextObject)
            KodStary = CType(Report.ReportDefinition.ReportObjects("Kod_Stary"), TextObject)
            ZkratkaDod = CType(Report.ReportDefinition.ReportObjects("ZkratkaDod"), TextObject)
            TextKod = CType(Report.ReportDefinition.ReportObjects("Car_Kod_Text"), TextObject)
            Gener = CType(Report.ReportDefinition.ReportObjects("Generate"), TextObject)
            Dim Umisteni1 As TextObject = CType(Report.ReportDefinition.ReportObjects("Umisteni_1"), TextObject)
            Dim Umisteni2 As TextObject = CType(Report.ReportDefinition.ReportObjects("Umisteni_2"), TextObject)
            Dim UmisteniX As TextObject = CType(Report.ReportDefinition.ReportObjects("Umisteni_X"), TextObject)

            ' Nothing values become empty strings before they are assigned to the text objects.
            ' UmisteniX is absent from this list because it is used as a flag below.
            If ObsahStitku.BarCode Is Nothing Then ObsahStitku.BarCode = ""
            If ObsahStitku.BarCodeText Is Nothing Then ObsahStitku.BarCodeText = ""
            If ObsahStitku.Datum Is Nothing Then ObsahStitku.Datum = ""
            If ObsahStitku.Jednotky Is Nothing Then ObsahStitku.Jednotky = ""
            If ObsahStitku.KodCizi Is Nothing Then ObsahStitku.KodCizi = ""
            If ObsahStitku.KodNovy Is Nothing Then ObsahStitku.KodNovy = ""
            If ObsahStitku.KodStary Is Nothing Then ObsahStitku.KodStary = ""
            If ObsahStitku.KodStaryDodavatel Is Nothing Then ObsahStitku.KodStaryDodavatel = ""
            If ObsahStitku.Nazev Is Nothing Then ObsahStitku.Nazev = ""
            If ObsahStitku.Umisteni1 Is Nothing Then ObsahStitku.Umisteni1 = ""
            If ObsahStitku.Umisteni2 Is Nothing Then ObsahStitku.Umisteni2 = ""

            Jednotky.Text = ObsahStitku.Jednotky
            KodCizi.Text = ObsahStitku.KodCizi
            Nazev.Text = ObsahStitku.Nazev
            KodNovy.Text = ObsahStitku.KodNovy
            KodStary.Text = ObsahStitku.KodStary
            ZkratkaDod.Text = ObsahStitku.KodStaryDodavatel
            TextKod.Text = ObsahStitku.BarCodeText
            Gener.Text = ObsahStitku.Datum
            Umisteni1.Text = ObsahStitku.Umisteni1
            Umisteni2.Text = ObsahStitku.Umisteni2
            ' The flag prints ">" when set and nothing when clear.
            UmisteniX.Text = CStr(IIf(ObsahStitku.UmisteniX, ">", ""))

            If Core.Setting.SettingForPrint.GenerateBarCodeOnStockLabel Then
                ' For a BarCode of 12345 the formula text becomes the barcode function applied to
                ' "12345", with the value inside double quotes. When the setting is off, the
                ' formula is emptied.
                Report.DataDefinition.FormulaFields("CarKod").Text = "IDAutomation_Code128 (""" & ObsahStitku.BarCode & """)"
            Else
                Report.DataDefinition.FormulaFields("CarKod").Text = ""
            End If

            Report.PrintOptions.PrinterName = cPrinter
            ' CInt converts the copy string, so "2" prints two copies, and a non-numeric value
            ' throws into the Catch. Collation is off, and the page range 0, 0 asks Crystal for
            ' all pages.
            Report.PrintToPrinter(CInt(cPrinterCopies), False, 0, 0)
            Report.Close()
            ' Setting Report to Nothing after Close keeps the Catch from closing it a second time
            ' if the progress call below throws.
            Report = Nothing
            MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:992#>"))
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Ends the log entry and resets progress before returning False, the same clean-up as
            ' the success path.
            Logging.SavePrintLogEnd(l_id)
            MainForm.GetNew.RaiseProgress()
            Return False
        End Try
        Logging.SavePrintLogEnd(l_id)
        MainForm.GetNew.RaiseProgress()
        Return True
    End Function


#End Region

#Region "Nova funkce pro tisk stitku NA Police"

    ''' <summary>
    ''' Prints a shelf label showing only a rack and a shelf value. The printer name is set
    ''' unconditionally, and no barcode formula is touched.
    ''' </summary>
    Public Shared Function PrintStitekNaPoliciOnLocal(ByVal ID_Report As Integer, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cDocName As String, ByVal ObsahPolice As StitekPolice, ByVal SavePDFCopy As Boolean) As Boolean
        Dim l_id As Integer = Logging.SavePrintLog(ID_Report, cPrinter, "", cDocName)

        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:991#>"))
            Dim TxtRegal, TxtPolice As TextObject


            Report = IO.GetReport(ID_Report)
            TxtRegal = CType(Report.ReportDefinition.ReportObjects("Regal"), TextObject)
            TxtPolice = CType(Report.ReportDefinition.ReportObjects("Police"), TextObject)

            TxtRegal.Text = ObsahPolice.Regal

            ' Left-pads the shelf value to at least two characters with zeros: 5 becomes "05",
            ' while 12 and 123 stay as they are.
            TxtPolice.Text = ObsahPolice.Police.ToString.PadLeft(2, "0"c)

            Report.PrintOptions.PrinterName = cPrinter
            Report.PrintToPrinter(CInt(cPrinterCopies), False, 0, 0)
            Report.Close()
            Report = Nothing
            MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:992#>"))
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Logging.SavePrintLogEnd(l_id)
            MainForm.GetNew.RaiseProgress()
            Return False
        End Try
        Logging.SavePrintLogEnd(l_id)
        MainForm.GetNew.RaiseProgress()
        Return True
    End Function


#End Region


#Region "Nova funkce pro tisk stitku Mezi stena"

    ''' <summary>
    ''' Prints a label showing a goods code, a name and a barcode. Unlike PrintStitekOnLocal, it
    ''' always sets the CarKod formula and does not replace Nothing values before assigning them.
    ''' </summary>
    Public Shared Function PrintStitekMeziStenaOnLocal(ByVal ID_Report As Integer, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cDocName As String, ByVal Stitek As StitekMeziStena, ByVal SavePDFCopy As Boolean) As Boolean
        Dim l_id As Integer = Logging.SavePrintLog(ID_Report, cPrinter, "", cDocName)
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:991#>"))
            Dim TxtKod, TxtNazev As TextObject
            Report = IO.GetReport(ID_Report)
            TxtKod = CType(Report.ReportDefinition.ReportObjects("Kod_Novy"), TextObject)
            TxtNazev = CType(Report.ReportDefinition.ReportObjects("nazev"), TextObject)

            TxtKod.Text = Stitek.KodZbozi
            TxtNazev.Text = Stitek.Nazev

            ' The CarKod value is placed inside double quotes as the argument of the barcode
            ' formula function.
            Report.DataDefinition.FormulaFields("CarKod").Text = "IDAutomation_Code128 (""" & Stitek.CarKod & """)"

            Report.PrintOptions.PrinterName = cPrinter
            Report.PrintToPrinter(CInt(cPrinterCopies), False, 0, 0)
            Report.Close()
            Report = Nothing
            MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:992#>"))
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Logging.SavePrintLogEnd(l_id)
            MainForm.GetNew.RaiseProgress()
            Return False
        End Try
        Logging.SavePrintLogEnd(l_id)
        MainForm.GetNew.RaiseProgress()
        Return True
    End Function


#End Region

#Region "Nova funkce pro tisk pozicniho stitku"

    ''' <summary>
    ''' Prints a position label made of three position-number parts and a shelf section, with a
    ''' barcode built from PozicniCisloCarKod.
    ''' </summary>
    Public Shared Function PrintPozicniStitekOnLocal(ByVal ID_Report As Integer, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cDocName As String, ByVal ObsahStitku As PozicniStitek, ByVal SavePDFCopy As Boolean) As Boolean
        MainForm.GetNew.RaiseProgress(5, 1, Translator.LocalizedStringByKey("<LS:991#>"))
        Dim l_id As Integer = Logging.SavePrintLog(ID_Report, cPrinter, "", cDocName)
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            Dim Part1, Part2, Part3, Police As TextObject
            Report = IO.GetReport(ID_Report)
            MainForm.GetNew.RaiseProgress(5, 3, Translator.LocalizedStringByKey("<LS:991#>"))
            Part1 = CType(Report.ReportDefinition.ReportObjects("Pozice_Part1"), TextObject)
            Part2 = CType(Report.ReportDefinition.ReportObjects("Pozice_Part2"), TextObject)
            Part3 = CType(Report.ReportDefinition.ReportObjects("Pozice_Part3"), TextObject)
            Police = CType(Report.ReportDefinition.ReportObjects("Pozice"), TextObject)
            Part1.Text = ObsahStitku.PozicniCisloPart1
            Part2.Text = ObsahStitku.PozicniCisloPart2
            Part3.Text = ObsahStitku.PozicniCisloPart3
            Police.Text = ObsahStitku.OddilPolice

            Report.DataDefinition.FormulaFields("CarKod").Text = "IDAutomation_Code128 (""" & ObsahStitku.PozicniCisloCarKod & """)"
            ' Printer, default paper size and automatic paper source are applied only when this
            ' check passes. Otherwise PrintToPrinter uses whatever printer the report was loaded
            ' with, unlike the other label routines, which set the printer name unconditionally.
            If Printing.UI.PrinterExistOnLocal(cPrinter) Then
                Report.PrintOptions.PrinterName = cPrinter
                Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
                Report.PrintOptions.PaperSource = CrystalDecisions.Shared.PaperSource.Auto
            End If
            Report.PrintToPrinter(CInt(cPrinterCopies), False, 0, 0)
            Report.Close()
            Report = Nothing
            MainForm.GetNew.RaiseProgress(5, 5, Translator.LocalizedStringByKey("<LS:992#>"))
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Logging.SavePrintLogEnd(l_id)
            MainForm.GetNew.RaiseProgress()
            Return False
        End Try
        Logging.SavePrintLogEnd(l_id)
        MainForm.GetNew.RaiseProgress()
        Return True
    End Function


#End Region


End Class
End Namespace
