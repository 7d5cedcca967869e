' Tests of 003 Core's printing jobs: a report printed to preview and exported to PDF with its data,
' a job queued for the print server, a report sent by e-mail, and a remark added to a missed call. They run
' through Printing/ (Print.*, UI) and frmAddMissedCallRemark.
Imports System.IO
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class PrintingIOTests

        ''' <summary>A report over two rows of FILES_Protokol (ID_File = fileId), restricted by XQRY.</summary>
        Private Shared Function NewReport(ByVal FileID As Integer) As Integer
            ' Each of the two protocol rows is created by NewID and then filled in by an UPDATE on
            ' that ID. Both rows share FileID and get ID_Akce 1 and 2, which the preview and PDF
            ' asserts later find as "| 9101 | 1" and "| 9101 | 2".
            Dim ID As Integer = Database.NewID("FILES_Protokol")
            Execute("UPDATE FILES_Protokol SET ID_File=@p0, ID_Akce=1 WHERE ID=@p1", FileID, ID)
            ' ID is reused for the second row because the first row's ID is not needed again.
            ID = Database.NewID("FILES_Protokol")
            Execute("UPDATE FILES_Protokol SET ID_File=@p0, ID_Akce=2 WHERE ID=@p1", FileID, ID)
            ' The report body is plain UTF-8 text naming the table and its fields. ID_File comes
            ' right before ID_Akce, the same order in which the asserts expect each row's values.
            Dim Rpt As Byte() = System.Text.Encoding.UTF8.GetBytes("CRYSTAL-STANDIN-REPORT" & vbLf & "Name=Protokol souboru" & vbLf & "Table=FILES_Protokol" & vbLf & "Fields=ID,ID_File,ID_Akce" & vbLf)
            Dim IDReport As Integer = Database.NewID("PRINT_Report")
            ' Report_Qry holds the selection formula with XQRY in place of the file number. The
            ' query value passed to CreatePDF and ReportToObject, for example "9101", is what
            ' limits the report to that file's two rows.
            Execute("UPDATE PRINT_Report SET Nazev='Protokol souboru', Report=@p0, Report_Qry='{FILES_Protokol.ID_File} = XQRY' WHERE ID=@p1", Rpt, IDReport)
            Return IDReport
        End Function

        <Fact>
        Public Sub PrintReport_PreviewAndPdfHoldItsData()
            ' Connect runs first in every test because the report, spooler and mail calls all need
            ' the database connection and output folders that it sets up.
            Connect()
            Dim IDReport As Integer = NewReport(9101)
            ' The four empty strings are further query values this report does not use. The call
            ' returns the path of the written PDF.
            Dim Pdf As String = Core.Printing.Print.CreatePDF(IDReport, "9101", "", "", "", "", Core.Printing.Enums.QryType.Vychozi, "Protokol 9101", False)
            Assert.True(File.Exists(Pdf))
            Dim Reader As New iTextSharp.text.pdf.PdfReader(Pdf)
            ' The report's rows are expected in the PDF's Keywords metadata, so they are read back
            ' with iTextSharp rather than by parsing page content.
            Dim Data As String = Reader.Info("Keywords")
            Assert.Contains("| 9101 | 1", Data)
            Assert.Contains("| 9101 | 2", Data)
            ' The same report and query, rendered to an object instead of a file, should show the
            ' same rows in the preview window.
            Dim Preview = Core.Printing.Print.ReportToObject(IDReport, "9101", "", "", "", "", Core.Printing.Enums.QryType.Vychozi)
            Dim Nahled As New Tisk_Nahled
            ' The viewer's DisplayedText is read only after its ReportSource is set.
            Nahled.CrystalReportViewer1.ReportSource = Preview
            Assert.Contains("| 9101 | 2", Nahled.CrystalReportViewer1.DisplayedText)
            ' A report that is not in PRINT_Report gives no file.
            Assert.Equal("", Core.Printing.Print.CreatePDF(-77, "1", "", "", "", "", Core.Printing.Enums.QryType.Vychozi, "x", False))
        End Sub

        <Fact>
        Public Sub PrintJob_IsQueuedForThePrintServer()
            Connect()
            Dim IDReport As Integer = NewReport(9102)
            ' The copy count is passed as the string "2", and the printer name is passed through
            ' as it stands.
            Assert.True(Core.Printing.Print.PrintOnServer(IDReport, "Protokol 9102", "9102", "", "", "", "", "Tiskarna C17", "2", "", ""))
            ' Reading the newest spooler row for this report with ORDER BY ID DESC picks up the
            ' job just queued, and CStr lets the copy count be compared as text.
            Assert.Equal("2", CStr(Scalar("SELECT TOP 1 ReportCopies FROM NETCOM_PrintSpooler WHERE ID_Report=@p0 AND ReportPrinter='Tiskarna C17' ORDER BY ID DESC", IDReport)))
            Assert.Equal("9102", CStr(Scalar("SELECT TOP 1 ReportQry FROM NETCOM_PrintSpooler WHERE ID_Report=@p0 ORDER BY ID DESC", IDReport)))
        End Sub

        <Fact>
        Public Sub SendReport_ByEmail_MessageInOutbox()
            Connect()
            Dim IDReport As Integer = NewReport(9106)
            ' The PDF is produced by the report path first, so the mail carries a real generated
            ' file rather than a hand-made one.
            Dim Pdf As String = Core.Printing.Print.CreatePDF(IDReport, "9106", "", "", "", "", Core.Printing.Enums.QryType.Vychozi, "Protokol 9106", False)
            Dim Smtp As New Settings.SMTPSetting With {.SMTPServer = "127.0.0.1", .SMTPServerPort = 25, .SMTPServerMailFrom = "ucetni@firma.cz"}
            Assert.True(Communication.Mail.MailServices.sendmail(Smtp, "zakaznik@example.cz", "Protokol 9106", "V příloze posíláme protokol.", Pdf, False))
            ' The newest message is taken as the last file name in the outbox. Its attachment
            ' header must name the generated PDF.
            Dim Eml As String = Directory.GetFiles(Chilkat.MailMan.OutboxFolder).OrderBy(Function(x) x).Last()
            Assert.Contains("filename=""" & Path.GetFileName(Pdf) & """", File.ReadAllText(Eml))
        End Sub

        <Fact>
        Public Sub ExportedItemsOfAnInvoice_NoFileNameWhenTheFileCannotBeWritten()
            Connect()
            ' Six characters of a fresh GUID keep the invoice numbers of separate runs apart.
            Dim t As String = Guid.NewGuid.ToString("N").Substring(0, 6)
            ' the items of an invoice exported to CSV in the temp folder
            Dim Csv As String = Core.Printing.Print.CreateExportItems(NewInvoice("FV-C17-" & t), Core.Printing.Print.ExportItemsType.VydaneDoklady, NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, False)
            ' The path is passed as the assert message, so a failure shows where the CSV was
            ' expected.
            Assert.True(File.Exists(Csv), Csv)
            ' a number with slashes puts the file into folders that are not there: no file, no name
            Assert.Equal("", Core.Printing.Print.CreateExportItems(NewInvoice("FV/C17/" & t), Core.Printing.Print.ExportItemsType.VydaneDoklady, NETCore.Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, False))
        End Sub

        <Fact>
        Public Sub MissedCall_GetsARemark()
            Connect()
            ' A fresh line is made for each run, so the MAX(ID) lookup below can only find this
            ' test's call.
            Dim IDLine As Integer = Database.NewID("NETCOM_PhoneLines")
            Execute("UPDATE NETCOM_PhoneLines SET Line_Num='218', Line_Name='Sklad', PBXType=1 WHERE ID=@p0", IDLine)
            ' ID_Vyhodnoceni 2 is the value both missed-call tests use. RingStart is set here,
            ' unlike in the next test.
            Execute("INSERT INTO NETCOM_PhoneLines_Log (ID_Line, ID_Vyhodnoceni, CallerID, RingStart, RingTimeSeconds) VALUES (@p0, 2, '601123456', GETDATE(), 12)", IDLine)
            ' The INSERT returns no key, so the log ID is read back by line.
            Dim IDLog As Integer = CInt(Scalar("SELECT MAX(ID) FROM NETCOM_PhoneLines_Log WHERE ID_Line=@p0", IDLine))
            Using f As New frmAddMissedCallRemark(IDLog)
                ' The form is shown before clicking because PerformClick does nothing on a button
                ' that cannot be selected, and a hidden form's button cannot be.
                f.Show()
                f.txtPoznamka.Text = "Zavolat zpět po 14:00"
                f.BtnOK.PerformClick()
            End Using
            Assert.Equal("Zavolat zpět po 14:00", CStr(Scalar("SELECT Poznamka FROM NETCOM_PhoneLines_Log WHERE ID=@p0", IDLog)))
        End Sub

        <Fact>
        Public Sub MissedCallWithoutRingTimeShowsItsStoredRemark()
            Connect()
            Dim IDLine As Integer = Database.NewID("NETCOM_PhoneLines")
            ' a handled missed call whose ring time was never recorded
            Execute("INSERT INTO NETCOM_PhoneLines_Log (ID_Line, ID_Vyhodnoceni, CallerID, RingTimeSeconds, Poznamka, MissedHiden) VALUES (@p0, 2, '601123457', 12, @p1, 1)", IDLine, "Volal dvakrát")
            Dim IDLog As Integer = CInt(Scalar("SELECT MAX(ID) FROM NETCOM_PhoneLines_Log WHERE ID_Line=@p0", IDLine))
            Using f As New frmAddMissedCallRemark(IDLog)
                f.Show()
                ' On opening, the form must load the stored remark and the hidden flag from the
                ' log row.
                Assert.Equal("Volal dvakrát", f.txtPoznamka.Text)
                Assert.True(f.chkHiddenCall.Checked)
                f.txtPoznamka.Text = "Volal dvakrát, zavolat zpět"
                f.BtnOK.PerformClick()
            End Using
            Assert.Equal("Volal dvakrát, zavolat zpět", CStr(Scalar("SELECT Poznamka FROM NETCOM_PhoneLines_Log WHERE ID=@p0", IDLog)))
            ' Saving a changed remark must not clear the hidden flag.
            Assert.Equal(1, CInt(Scalar("SELECT MissedHiden FROM NETCOM_PhoneLines_Log WHERE ID=@p0", IDLog)))
        End Sub

    End Class

End Namespace
