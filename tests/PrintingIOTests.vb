' Tests of 003 Core's printing, files, scanning, phone, mail and fiscal-template area, one per job,
' (the jobs that need Printing/ and the missed-call form are in PrintingIOTests.Printing.vb)
' through Core's own classes against the SQL Server stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB; login
' IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa). Outside products are the stand-ins in stubs/: the report
' renderer (CrystalDecisions: PDF via iTextSharp, "printing" into CRYSTAL_PRINT_FOLDER/<printer>), the WIA
' scanner (a blank page), Chilkat mail (an .eml in CHILKAT_MAIL_OUTBOX). Each test makes its own rows.
Imports System.IO
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class PrintingIOTests

        ''' <summary>
        ''' Lock and Connected make the extra setup in Connect run once per process, even when tests
        ''' call it from parallel test classes.
        ''' </summary>
        Private Shared ReadOnly Lock As New Object
        Private Shared Connected As Boolean = False
        ''' <summary>
        ''' Every test writes its files under this one temp folder, and the print and mail output
        ''' folders sit beneath it.
        ''' </summary>
        Private Shared ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "ixleza-c17-tests")

        ''' <summary>
        ''' CoreTests.Connect runs on every call, outside the lock. Only the files connection, user,
        ''' folders and main window below are guarded by Connected.
        ''' </summary>
        Private Shared Sub Connect()
            CoreTests.Connect()
            SyncLock Lock
                If Connected Then Return
                ' If with two arguments uses the environment value when it is set and the default
                ' only when it is Nothing.
                Dim Server As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
                Dim Db As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA")
                Dim User As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_USER"), "sa")
                Dim Pwd As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_PWD"), "sa")
                ' The attachments' files database is the same database here.
                Dim AdoFiles As New ADODB.Connection
                ' The same server and database are opened twice, once over OLE DB (ADODB) and once
                ' over SqlClient, because SetConnectionFiles takes both connections.
                AdoFiles.Open("Provider=SQLOLEDB;Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd)
                CurrentConnection.mdCurrent.SetConnectionFiles(AdoFiles, New SqlClient.SqlConnection("Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd))
                ' An admin user is set as the current user, logging in by name and password, for
                ' the Core calls that read the current user.
                CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 1, 1, "admin", "admin", True, "", 0, 10, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Events, New Collection)
                Directory.CreateDirectory(Work)
                ' These variables are set only inside the once-only block, so they stay set for
                ' the whole process and every later test writes to the same folders.
                Environment.SetEnvironmentVariable("CRYSTAL_PRINT_FOLDER", Path.Combine(Work, "printed"))
                Environment.SetEnvironmentVariable("CHILKAT_MAIL_OUTBOX", Path.Combine(Work, "outbox"))
                ' The host's main window gets the progress of report loading (ProgressHost, AccountingTests.vb).
                NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
                ' Connected is set last, so if any step above throws, the next call retries the
                ' whole setup.
                Connected = True
            End SyncLock
        End Sub

        ' the SQL helpers of AccountingTests
        Private Shared Function Scalar(ByVal Sql As String, ParamArray Values() As Object) As Object
            ' The ParamArray is handed on as one array, keeping @p0, @p1 in the order given.
            Return AccountingTests.Scalar(Sql, Values)
        End Function

        Private Shared Sub Execute(ByVal Sql As String, ParamArray Values() As Object)
            AccountingTests.Execute(Sql, Values)
        End Sub

        <Fact>
        Public Sub AttachFile_AndOpenItBack()
            Connect()
            Dim Src As String = Path.Combine(Work, "priloha-c17.txt")
            File.WriteAllText(Src, "Obsah přílohy 9103")
            Dim Files As New IO.Files.File
            ' After Insert with False, the test still expects the source file to be in place.
            Files.Insert(Src, 1, IO.Files.Enums.AttachDocType.DOKLAD, 9103, False)
            Dim IDFile As Integer = CInt(Scalar("SELECT MAX(ID) FROM FILES WHERE AttachDocID=9103 AND AttachDocType=@p0", CInt(IO.Files.Enums.AttachDocType.DOKLAD)))
            ' The content read back must match the source byte for byte.
            Dim Back As MemoryStream = Files.LoadStream(IDFile)
            Assert.Equal(File.ReadAllBytes(Src), Back.ToArray())
            Assert.True(File.Exists(Src))
            ' The attachments screen of the document lists it (its ImageLists load from the resx).
            Using Host As New System.Windows.Forms.Form
                ' The view is added to a host form before Nacist, so it loads its list inside a
                ' parent.
                Dim View As New FilesView
                Host.Controls.Add(View)
                View.Nacist(9103, IO.Files.Enums.AttachDocType.DOKLAD)
                ' LstFiles is found by name, searching child controls recursively. Items are
                ' matched by their text, the file name without its extension.
                Dim Lst = CType(View.Controls.Find("LstFiles", True)(0), System.Windows.Forms.ListView)
                Assert.Contains("priloha-c17", Lst.Items.Cast(Of System.Windows.Forms.ListViewItem).Select(Function(x) x.Text))
            End Using
        End Sub

        <Fact>
        Public Sub ScanPage_IntoPdfAttachment()
            Connect()
            ' The scan result carries a success flag and an image, which is compressed before it
            ' is written into the PDF.
            Dim Scan = WiaScan.WiaScancl.ScanImageviaWIA(WIA.Scanner.StandInID, 100, WiaScan.colormode.ScanGray)
            Assert.True(Scan.success)
            Dim Doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
            Dim Ms As New MemoryStream
            ' The PDF is built in memory, and the writer is tied to Ms before Doc.Open.
            Dim Writer = iTextSharp.text.pdf.PdfWriter.GetInstance(Doc, Ms)
            Doc.Open()
            WiaScan.WiaScancl.SaveToPDF(WiaScan.WiaScancl.ConvertAndCompressBitmap(Scan.img, 75), Doc)
            Doc.Close()
            ' Closing the document also closes Ms by iTextSharp's default. ToArray still works on
            ' a closed MemoryStream, so its bytes are copied into a new stream for Insert.
            Dim Pdf As New MemoryStream(Ms.ToArray())
            Dim Files As New IO.Files.File
            ' This Insert overload takes a stream plus a display name and an extension instead of
            ' a path on disk.
            Files.Insert(Pdf, "Sken 9104", "pdf", 1, IO.Files.Enums.AttachDocType.DOKLAD, 9104)
            Dim IDFile As Integer = CInt(Scalar("SELECT MAX(ID) FROM FILES WHERE AttachDocID=9104"))
            Dim Back As Byte() = Files.LoadStream(IDFile).ToArray()
            ' The stored attachment must start with the PDF header and hold exactly the one
            ' scanned page.
            Assert.Equal("%PDF", System.Text.Encoding.ASCII.GetString(Back, 0, 4))
            Assert.Equal(1, New iTextSharp.text.pdf.PdfReader(Back).NumberOfPages)
            ' A scanner that is not there gives no image.
            Assert.False(WiaScan.WiaScancl.ScanImageviaWIA("{neni}\0009", 100, WiaScan.colormode.ScanGray).success)
        End Sub

        <Fact>
        Public Sub DialRequest_OnPhoneLine()
            Connect()
            Dim IDLine As Integer = Database.NewID("NETCOM_PhoneLines")
            Execute("UPDATE NETCOM_PhoneLines SET Line_Num='217', Line_Name='Recepce', PBXType=1 WHERE ID=@p0", IDLine)
            ' The number is passed with a plus sign and spaces, and RequestData must keep it
            ' exactly as typed.
            Phone.UI.RequestDialNumber(IDLine, "+420 601 123 456")
            Assert.Equal("+420 601 123 456", CStr(Scalar("SELECT RequestData FROM NETCOM_PhoneLines WHERE ID=@p0", IDLine)))
            ' Besides the number, the request code on the line row is set to MakeCall.
            Assert.Equal(CInt(Phone.Enums.PBXRequest.MakeCall), CInt(Scalar("SELECT Request FROM NETCOM_PhoneLines WHERE ID=@p0", IDLine)))
            ' A line that is not there: nothing is written.
            Phone.UI.RequestDialNumber(-5, "111")
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM NETCOM_PhoneLines WHERE RequestData='111'")))
        End Sub

        <Fact>
        Public Sub PbxPasswordWithSpacesIsKeptByThe3CXDialog()
            Connect()
            ' The stored password is saved here and restored in Finally, so the other tests see
            ' the original value.
            Dim Puvodni As String = Setting.SettingForPBX.ThreeCX_ConfPassword
            Try
                ' typed with a leading and a trailing space, OK
                Using f As New Setting.Forms.set_3CX
                    f.txtConfPassword.Text = " tajne heslo "
                    ' Ulozit is called directly without showing the form. The leading and trailing
                    ' spaces must not be trimmed on saving.
                    f.Ulozit()
                End Using
                Assert.Equal(" tajne heslo ", Setting.SettingForPBX.ThreeCX_ConfPassword)
                ' opened again and confirmed unchanged, it stays as typed
                Using f As New Setting.Forms.set_3CX
                    ' A second form loads the stored value and saves it again unchanged, which
                    ' checks that neither loading nor saving trims.
                    f.Ulozit()
                End Using
                ' This time the value is read straight from the global settings row rather than
                ' through the property.
                Assert.Equal(" tajne heslo ", CStr(Scalar("SELECT SET_VALUE FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=30000022")))
            Finally
                Setting.SettingForPBX.ThreeCX_ConfPassword = Puvodni
            End Try
        End Sub

        <Fact>
        Public Sub SendMail_WithAttachment_MessageInOutbox()
            Connect()
            Dim Pdf As String = Path.Combine(Work, "doklad-9106.pdf")
            ' The attachment is a small text file with a .pdf name. Only its file name is checked
            ' in the message.
            File.WriteAllText(Pdf, "%PDF-1.4 doklad 9106")
            Dim Smtp As New Settings.SMTPSetting With {.SMTPServer = "127.0.0.1", .SMTPServerPort = 25, .SMTPServerMailFrom = "ucetni@firma.cz"}
            ' The count before sending is 0 when the outbox folder does not exist yet.
            Dim Before As Integer = If(Directory.Exists(Chilkat.MailMan.OutboxFolder), Directory.GetFiles(Chilkat.MailMan.OutboxFolder).Length, 0)
            Assert.True(Communication.Mail.MailServices.sendmail(Smtp, "zakaznik@example.cz", "Protokol 9106", "V příloze posíláme protokol.", Pdf, False))
            Dim Eml As String = Directory.GetFiles(Chilkat.MailMan.OutboxFolder).OrderBy(Function(x) x).Last()
            ' Exactly one new message file must appear for one send.
            Assert.Equal(Before + 1, Directory.GetFiles(Chilkat.MailMan.OutboxFolder).Length)
            Dim Text As String = File.ReadAllText(Eml)
            Assert.Contains("To: zakaznik@example.cz", Text)
            Assert.Contains("filename=""" & Path.GetFileName(Pdf) & """", Text)
            ' No recipient: nothing is sent.
            Assert.False(Communication.Mail.MailServices.sendmail(Smtp, "", "x", "y", "none", False))
        End Sub

        <Fact>
        Public Sub FiscalReceiptTemplate_EditAndSave()
            Connect()
            Dim Navrh = hardware.FM520_ParagonNavrh.LoadParagonDesign()
            Navrh.Zahlavi_Text = "PRODEJNA C17<LF><CisloDokladu><LF>"
            Navrh.DelkaNazvuPolozky = 18
            ' The header text keeps its <LF> and <CisloDokladu> markers literally through a save
            ' and load.
            hardware.FM520_ParagonNavrh.SaveParagonDesign(Navrh)
            Dim Znovu = hardware.FM520_ParagonNavrh.LoadParagonDesign()
            Assert.Equal("PRODEJNA C17<LF><CisloDokladu><LF>", Znovu.Zahlavi_Text)
            Assert.Equal(18, Znovu.DelkaNazvuPolozky)
            ' A negative width is refused and the saved template stays.
            Znovu.ZarovnavatCastkyNaPocetZnaku = -1
            ' Saving with a negative alignment must throw ArgumentException.
            Assert.Throws(Of ArgumentException)(Sub() hardware.FM520_ParagonNavrh.SaveParagonDesign(Znovu))
            ' The 10 expected here is not set by this test. It is the value the stored template
            ' holds before, so the refused save must have written nothing.
            Assert.Equal(10, hardware.FM520_ParagonNavrh.LoadParagonDesign().ZarovnavatCastkyNaPocetZnaku)
            ' The FT4000 module's deposit slip is kept the same way.
            Dim Vklad = hardware.FT4000_VkladDoPokladnyNavrh.LoadVkladDesign()
            Vklad.DelkaNazvuUcelu = 24
            ' The deposit slip template is saved and reloaded separately from the receipt
            ' template.
            hardware.FT4000_VkladDoPokladnyNavrh.SaveVkladDesign(Vklad)
            Assert.Equal(24, hardware.FT4000_VkladDoPokladnyNavrh.LoadVkladDesign().DelkaNazvuUcelu)
        End Sub

        <Fact>
        Public Sub FiscalReceiptTemplate_CzechLettersSurviveTheEditor()
            Connect()
            ' The Czech letters with diacritics must come back unchanged from storage and from the
            ' editor.
            Dim Typed As String = "PRODEJNA U NÁDRAŽÍ ŘEČICE<LF><CisloDokladu><LF>"
            Using Frm As New Setting.Forms.FrmSetFM520
                Frm.Show()
                ' The header box sits somewhere inside ctlNastaveni, so it is found by name with a
                ' recursive search.
                CType(Frm.ctlNastaveni.Controls.Find("richZahlavi", True)(0), System.Windows.Forms.RichTextBox).Text = Typed
                Frm.btnUlozit.PerformClick()
            End Using
            Assert.Equal(Typed, hardware.FM520_ParagonNavrh.LoadParagonDesign().Zahlavi_Text)
            Using Frm As New Setting.Forms.FrmSetFM520
                Frm.Show()
                Dim Shown As String = CType(Frm.ctlNastaveni.Controls.Find("richZahlavi", True)(0), System.Windows.Forms.RichTextBox).Text
                ' Trailing line feeds are trimmed before comparing, so only a newline the editor
                ' may add at the end is ignored.
                Assert.Equal(Typed, Shown.TrimEnd(ChrW(10)))
            End Using
        End Sub

        <Fact>
        Public Sub FiscalReceiptTemplate_FT4000PiecesAlignmentSurvivesTheEditor()
            Connect()
            Dim Navrh = hardware.FT4000_ParagonNavrh.LoadParagonDesign()
            ' The receipt and the storno receipt get different values, 7 and 8, so the check below
            ' would catch one value being saved into the other.
            Navrh.ZarovnavatKusyNaPocetZnaku = 7
            hardware.FT4000_ParagonNavrh.SaveParagonDesign(Navrh)
            Dim Storno = hardware.FT4000_ParagonStornoNavrh.LoadParagonDesign()
            Storno.ZarovnavatKusyNaPocetZnaku = 8
            hardware.FT4000_ParagonStornoNavrh.SaveParagonDesign(Storno)
            ' opened and saved without touching the pieces alignment
            Using Frm As New Setting.Forms.FrmSetFT4000
                Frm.Show()
                ' The form is saved without any edits, so both alignments must stay as set above.
                Frm.btnUlozit.PerformClick()
            End Using
            Assert.Equal(7, hardware.FT4000_ParagonNavrh.LoadParagonDesign().ZarovnavatKusyNaPocetZnaku)
            Assert.Equal(8, hardware.FT4000_ParagonStornoNavrh.LoadParagonDesign().ZarovnavatKusyNaPocetZnaku)
        End Sub

        <Fact>
        Public Sub ReaderPortSettings_SavedAfterAnEmptyFileAreReadBack()
            ' This test does not call Connect. It points Cfile at a unique temp file and restores
            ' the old path in Finally.
            Dim Old As String = hardware.SerialPortCtecka.Cfile
            Directory.CreateDirectory(Work)
            hardware.SerialPortCtecka.Cfile = Path.Combine(Work, "hardware-" & Guid.NewGuid.ToString("N") & ".ns")
            Try
                ' An empty settings file gives the defaults.
                File.WriteAllText(hardware.SerialPortCtecka.Cfile, "")
                Dim Nastaveni = hardware.SerialPortCtecka.LoadSerPortSettings()
                ' An empty file gives defaults with SavedSetting False. After a save, the reload
                ' must report True along with the saved port and baud.
                Assert.False(Nastaveni.SavedSetting)
                Nastaveni.Port = "COM3"
                Nastaveni.Baud = 19200
                hardware.SerialPortCtecka.SaveSerPortSettings(Nastaveni)
                Dim Znovu = hardware.SerialPortCtecka.LoadSerPortSettings()
                Assert.True(Znovu.SavedSetting)
                Assert.Equal("COM3", Znovu.Port)
                Assert.Equal(19200, Znovu.Baud)
            Finally
                hardware.SerialPortCtecka.Cfile = Old
            End Try
        End Sub

        <Fact>
        Public Sub FolderDeletedForGood_TakesItsWholeSubtreeWithTheFiles()
            Connect()
            ' A three-level tree is built under folder 1, with each AddNew returning the new
            ' folder's ID for the next level.
            Dim Archiv As Integer = IO.Folders.Folder.AddNew("Archiv C17", 1)
            Dim Rok As Integer = IO.Folders.Folder.AddNew("Rok 2024", Archiv)
            Dim Leden As Integer = IO.Folders.Folder.AddNew("Leden", Rok)
            Dim Src As String = Path.Combine(Work, "c17-leden.txt")
            File.WriteAllText(Src, "Faktury za leden")
            Dim Files As New IO.Files.File
            ' The file goes into the deepest folder, so deleting the top folder must reach it
            ' through the subtree.
            Files.Insert(Src, Leden, False)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM FILES WHERE ID_Folder=@p0", Leden)))
            ' The second argument is what this test and the next differ in. Here it is True, and
            ' all three folders and the file must be gone.
            IO.Folders.Folder.DeleteFolder(Archiv, True, True)
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM FILES_Slozky WHERE ID IN (@p0, @p1, @p2)", Archiv, Rok, Leden)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM FILES WHERE ID_Folder=@p0", Leden)))
        End Sub

        <Fact>
        Public Sub FolderDeletedForGoodWithoutItsFiles_KeepsTheChildFoldersFiles()
            Connect()
            Dim Archiv As Integer = IO.Folders.Folder.AddNew("Archiv C17 bez souborů", 1)
            Dim Rok As Integer = IO.Folders.Folder.AddNew("Rok 2025", Archiv)
            Dim Src As String = Path.Combine(Work, "c17-rok2025.txt")
            File.WriteAllText(Src, "Faktury za rok 2025")
            Dim Files As New IO.Files.File
            Files.Insert(Src, Rok, False)
            ' deleted for good, but without the files
            IO.Folders.Folder.DeleteFolder(Archiv, False, True)
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM FILES_Slozky WHERE ID IN (@p0, @p1)", Archiv, Rok)))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM FILES WHERE ID_Folder=@p0", Rok)))
        End Sub

    End Class

End Namespace
