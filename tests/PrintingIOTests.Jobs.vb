' Tests of 003 Core's printing, files, process-manager and archiving screens, one per job, driven
' through the screens as a user would (buttons, toolbar tools, a file dropped on the list); modal dialogs the
' screens open are answered by a timer (WhenShown). Connection and SQL helpers: PrintingIOTests.vb.
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Partial Public Class PrintingIOTests

        ''' <summary>Answers the next form of type T that is shown (e.g. a dialog opened with ShowDialog).</summary>
        Private Shared Function WhenShown(Of T As Form)(ByVal Answer As Action(Of T)) As Timer
            ' This is a WinForms timer, so Tick runs on the UI thread; it still fires while a
            ' modal ShowDialog pumps its own message loop, polling every 150 ms.
            Dim Tmr As New Timer With {.Interval = 150}
            AddHandler Tmr.Tick, Sub()
                                     ' Takes the first open form of type T that is visible, so a
                                     ' form that is created but not yet shown is skipped.
                                     Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                     If f Is Nothing Then Return
                                     ' Stopping before answering makes each timer answer at most
                                     ' one form.
                                     Tmr.Stop()
                                     ' BeginInvoke posts the answer so that it runs after Tick
                                     ' returns, from the dialog's loop; callers must set this up
                                     ' before the action that opens the dialog, because ShowDialog
                                     ' blocks.
                                     f.BeginInvoke(New MethodInvoker(Sub() Answer(f)))
                                 End Sub
            Tmr.Start()
            Return Tmr
        End Function

        ''' <summary>Lets the screen handle what is queued (selection changes are settled after the click).</summary>
        Private Shared Sub Settle()
            ' Ten rounds of DoEvents with 20 ms sleeps, about 200 ms, so handlers posted after a
            ' selection change get to run.
            For i As Integer = 1 To 10
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
        End Sub

        Private Shared Function NewInvoice(ByVal Cislo As String) As Integer
            ' NewID returns the ID of a new row, which the UPDATE then fills; @p0, @p1 take the
            ' following arguments in order.
            Dim ID As Integer = Database.NewID("DOKLADY")
            Execute("UPDATE DOKLADY SET Cislo_Dokladu=@p0, Adresa_ODB_Nazev=N'Autodíly Novák', Castka_Celkem=1210 WHERE ID=@p1", Cislo, ID)
            Return ID
        End Function

        Private Shared Function NewInvoiceReport(ByVal Nazev As String, ByVal Skupina As Integer) As Integer
            ' The template is UTF-8 text, one key=value per line: its name, the table, and the
            ' fields whose values appear in the printed PDF's Keywords.
            Dim Rpt As Byte() = System.Text.Encoding.UTF8.GetBytes("CRYSTAL-STANDIN-REPORT" & vbLf & "Name=" & Nazev & vbLf & "Table=DOKLADY" & vbLf & "Fields=Cislo_Dokladu,Adresa_ODB_Nazev" & vbLf)
            Dim ID As Integer = Database.NewID("PRINT_Report")
            ' Report_Qry ties the template to DOKLADY.ID; SortIndex 0 and Default_Copies 1 set its
            ' place in the list and its default number of copies.
            Execute("UPDATE PRINT_Report SET ID_Skupina=@p0, Nazev=@p1, Report=@p2, Report_Qry='{DOKLADY.ID} = XQRY', SortIndex=0, Default_Copies=1 WHERE ID=@p3", Skupina, Nazev, Rpt, ID)
            Return ID
        End Function

        Private Shared Function Printed() As String()
            ' When the variable is unset or the folder does not exist, there are no files; the
            ' tests compare snapshots taken before and after a print.
            Dim Dir As String = Environment.GetEnvironmentVariable("CRYSTAL_PRINT_FOLDER")
            If Not Directory.Exists(Dir) Then Return New String() {}
            Return Directory.GetFiles(Dir, "*.pdf", SearchOption.AllDirectories)
        End Function

        <Fact>
        Public Sub PrintDialog_PrintsTheInvoiceAndMarksItPrinted()
            Connect()
            ' WHERE NOT EXISTS makes the insert a no-op when group 1709 is already there from an
            ' earlier test or run.
            Execute("INSERT INTO PRINT_Report_Skupiny (ID, Nazev) SELECT 1709, N'Faktury c17' WHERE NOT EXISTS (SELECT 1 FROM PRINT_Report_Skupiny WHERE ID=1709)")
            Dim IDDoklad As Integer = NewInvoice("FV-C17-1")
            NewInvoiceReport("Faktura C17", 1709)
            Dim Before As String() = Printed()
            Using f As New FrmTisk(1709, CStr(IDDoklad), "Faktura FV-C17-1", Core.Printing.UI.PrintedDocumentType.Doklad, IDDoklad, -1)
                f.Show()
                ' Opened for group 1709, the dialog preselects the group's template by its name.
                Assert.Equal("Faktura C17", f.CboDokument.Text)
                f.BtnTisk.PerformClick()
                Assert.Equal(DialogResult.OK, f.DialogResult)
            End Using
            Assert.Equal(1, CInt(Scalar("SELECT Printed FROM DOKLADY WHERE ID=@p0", IDDoklad)))
            ' Single requires exactly one new PDF from the one copy printed.
            Dim Pdf As String = Printed().Except(Before).Single()
            ' The Keywords hold the template's field values, number and customer, joined by " | ".
            Assert.Contains("FV-C17-1 | Autodíly Novák", New iTextSharp.text.pdf.PdfReader(Pdf).Info("Keywords"))
            ' A document of a group without templates cannot be printed: both buttons stay off.
            Using f As New FrmTisk(-1709, CStr(IDDoklad), "Faktura", -1)
                f.Show()
                Assert.False(f.BtnTisk.Enabled)
                Assert.False(f.BtnNahled.Enabled)
            End Using
        End Sub

        <Fact>
        Public Sub ReportLibrary_RunShowsTheChosenTemplate()
            Connect()
            Execute("INSERT INTO PRINT_Report_Skupiny (ID, Nazev) SELECT 1710, N'Knihovna c17' WHERE NOT EXISTS (SELECT 1 FROM PRINT_Report_Skupiny WHERE ID=1710)")
            NewInvoiceReport("Knihovní faktura C17", 1710)
            Using f As New FrmPrintLibrary
                f.Show()
                ' Finds the group row by its name; the group's templates are rows of its first
                ' child band.
                Dim Skupina = f.Grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("Nazev").Value) = "Knihovna c17")
                f.Grd.Selected.Rows.Clear()
                Skupina.ChildBands(0).Rows(0).Selected = True
                ' Selecting a row from code raises no mouse event, so the private Grd_MouseUp
                ' handler is called by reflection to make the form take up the selection as after
                ' a left click.
                f.GetType().GetMethod("Grd_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f.Grd, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                f.UltraToolbarsManager1.Tools("Run").PerformClick()
                ' StartsWith, because the shown text begins with the template's Name line.
                Assert.StartsWith("Knihovní faktura C17", f.CrystalReportViewer1.DisplayedText)
                ' Searching for a name no template has leaves no group.
                f.AxFindBar1.FindedText = "Nic takového C17"
                ' Nacist is public, so GetMethod finds it without binding flags; it reloads the
                ' grid with the find-bar text as the filter.
                f.GetType().GetMethod("Nacist").Invoke(f, Nothing)
                Assert.Equal(0, f.Grd.Rows.Count)
            End Using
        End Sub

        <Fact>
        Public Sub ReportLibrary_SearchFindsAWordInsideTheName()
            Connect()
            Execute("INSERT INTO PRINT_Report_Skupiny (ID, Nazev) SELECT 1710, N'Knihovna c17' WHERE NOT EXISTS (SELECT 1 FROM PRINT_Report_Skupiny WHERE ID=1710)")
            NewInvoiceReport("Knihovní dobropis C17", 1710)
            Using f As New FrmPrintLibrary
                f.Show()
                ' The text is in the middle of the name: the group and the report under it are both listed.
                f.AxFindBar1.FindedText = "dobropis C17"
                f.GetType().GetMethod("Nacist").Invoke(f, Nothing)
                Dim Skupina = f.Grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("Nazev").Value) = "Knihovna c17")
                Assert.Contains(Skupina.ChildBands(0).Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow), Function(r) CStr(r.Cells("Nazev").Value) = "Knihovní dobropis C17")
            End Using
        End Sub

        <Fact>
        Public Sub ReportTemplate_NewOneIsSavedWithoutAGroupPicked()
            Connect()
            ' a new template as the template list opens it: named, no group picked, OK
            Dim ID As Integer = Database.NewID("PRINT_Report")
            ' True opens the form for a new template under the ID reserved above.
            Using f As New Setting.ActiveXControls.EditForms.Add_Report(ID, True)
                f.Show()
                f.TxtNazev.Text = "Šablona bez skupiny C17"
                f.BtnOk.PerformClick()
            End Using
            ' The row is saved under the reserved ID with the typed name even though no group was
            ' picked.
            Assert.Equal("Šablona bez skupiny C17", CStr(Scalar("SELECT Nazev FROM PRINT_Report WHERE ID=@p0", ID)))
        End Sub

        <Fact>
        Public Sub StockLabel_IsPrintedWithItsTexts()
            Connect()
            ' Each label field appears as an empty Text.name= line plus a CarKod formula, and the
            ' print fills them from the label contents.
            Dim Rpt As Byte() = System.Text.Encoding.UTF8.GetBytes("CRYSTAL-STANDIN-REPORT" & vbLf & "Name=Štítek C17" & vbLf &
                String.Join(vbLf, {"jednotky", "Kod_Cizi", "nazev", "Kod_Novy", "Kod_Stary", "ZkratkaDod", "Car_Kod_Text", "Generate", "Umisteni_1", "Umisteni_2", "Umisteni_X"}.Select(Function(x) "Text." & x & "=")) & vbLf & "Formula.CarKod=" & vbLf)
            Dim IDReport As Integer = Database.NewID("PRINT_Report")
            Execute("UPDATE PRINT_Report SET ID_Skupina=5, Nazev=N'Štítek C17', Report=@p0 WHERE ID=@p1", Rpt, IDReport)
            Dim Obsah As New Core.Printing.ObsahStitku With {.Nazev = "Brzdové destičky", .KodNovy = "BD-17", .Jednotky = "ks", .Umisteni1 = "A-03-2", .UmisteniX = True}
            Dim Before As Integer = Printed().Length
            ' Copies are passed as the text "2", so two PDFs are expected.
            Assert.True(Core.Printing.Print.PrintStitekOnLocal(IDReport, "Zebra C17", "2", "Štítek BD-17", Obsah, False))
            Dim Files = Printed()
            Assert.Equal(Before + 2, Files.Length)
            ' The newest PDF by write time is the label just printed.
            Dim Text As String = New iTextSharp.text.pdf.PdfReader(Files.OrderBy(Function(x) File.GetLastWriteTime(x)).Last()).Info("Keywords")
            Assert.Contains("nazev: Brzdové destičky", Text)
            ' UmisteniX = True is printed as ">" in the Umisteni_X field.
            Assert.Contains("Umisteni_X: >", Text)
            ' Copies typed as a word: the label is not printed.
            Assert.False(Core.Printing.Print.PrintStitekOnLocal(IDReport, "Zebra C17", "dva", "Štítek BD-17", Obsah, False))
            Assert.Equal(Before + 2, Printed().Length)
        End Sub

        <Fact>
        Public Sub Attachments_DroppedFilesAreListedAndOneDeleted()
            Connect()
            Dim IDDoklad As Integer = NewInvoice("FV-C17-P")
            Dim A As String = Path.Combine(Work, "c17-objednavka.txt"), B As String = Path.Combine(Work, "c17-protokol.txt")
            File.WriteAllText(A, "Objednávka 55")
            File.WriteAllText(B, "Předávací protokol")
            Using Host As New Form
                Dim View As New FilesView
                Host.Controls.Add(View)
                Host.Show()
                View.Nacist(IDDoklad, IO.Files.Enums.AttachDocType.DOKLAD)
                ' Drag-and-drop is simulated by calling the private Grd_DragDrop handler with a
                ' FileDrop object holding both paths; Copy is both the allowed and the chosen
                ' effect.
                View.GetType().GetMethod("Grd_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(View, New Object() {View, New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {A, B}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
                Dim Lst = CType(View.Controls.Find("LstFiles", True)(0), Infragistics.Win.UltraWinListView.UltraListView)
                ' Items show file names without extensions, sorted here because the insert order
                ' is not asserted.
                Assert.Equal({"c17-objednavka", "c17-protokol"}, Lst.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem).Select(Function(x) x.Text).OrderBy(Function(x) x).ToArray())
                For Each It As Infragistics.Win.UltraWinListView.UltraListViewItem In Lst.Items
                    It.IsSelected = (It.Text = "c17-protokol")
                Next
                ' Lets the selection-change handling finish before the tool runs, so Delete sees
                ' only "c17-protokol" as selected.
                Settle()
                View.UltraToolbarsManager1.Tools("Odstranit").PerformClick()
                Assert.Equal({"c17-objednavka"}, Lst.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem).Select(Function(x) x.Text).ToArray())
                ' The file row stays in FILES with Deleted set to 1; it only leaves the list.
                Assert.Equal(1, CInt(Scalar("SELECT Deleted FROM FILES WHERE AttachDocID=@p0 AND F_Nazev='c17-protokol'", IDDoklad)))
                ' Delete with nothing selected removes nothing.
                For Each It As Infragistics.Win.UltraWinListView.UltraListViewItem In Lst.Items
                    It.IsSelected = False
                Next
                Settle()
                View.UltraToolbarsManager1.Tools("Odstranit").PerformClick()
                Assert.Equal(1, Lst.Items.Count)
            End Using
        End Sub

        <Fact>
        Public Sub Attachments_BackFromAFolderShowsTheDocumentsAttachmentsAgain()
            Connect()
            Dim IDDoklad As Integer = NewInvoice("FV-C17-Z")
            Dim A As String = Path.Combine(Work, "c17-zpet.txt"), B As String = Path.Combine(Work, "c17-ve-slozce.txt")
            File.WriteAllText(A, "Dodací list")
            File.WriteAllText(B, "Ceník")
            ' Attached to the document, with -1 as the folder; the second file goes into folder 1
            ' without a document.
            Call New IO.Files.File().Insert(A, -1, IO.Files.Enums.AttachDocType.DOKLAD, IDDoklad, False)
            Call New IO.Files.File().Insert(B, 1, False)
            Using Host As New Form
                Dim View As New FilesView
                Host.Controls.Add(View)
                Host.Show()
                View.Nacist(IDDoklad, IO.Files.Enums.AttachDocType.DOKLAD)
                ' a folder opened from the document's view, then Back
                View.Nacist(1)
                View.UltraToolbarsManager1.Tools("GoBack").PerformClick()
                Dim Lst = CType(View.Controls.Find("LstFiles", True)(0), Infragistics.Win.UltraWinListView.UltraListView)
                Assert.Equal({"c17-zpet"}, Lst.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem).Select(Function(x) x.Text).ToArray())
            End Using
        End Sub

        <Fact>
        Public Sub Folder_DeletedSubfolderIsNotListedInItsParent()
            Connect()
            ' AddNew takes the name and the parent folder ID and returns the new folder's ID,
            ' which is the parent of the next two.
            Dim IDRodic As Integer = IO.Folders.Folder.AddNew("C17 rodič", 1)
            IO.Folders.Folder.AddNew("C17 živá", IDRodic)
            ' The folder is created and deleted at once; the assertion shows that only the living
            ' subfolder is listed.
            IO.Folders.Folder.DeleteFolder(IO.Folders.Folder.AddNew("C17 smazaná", IDRodic), False, False)
            Using Host As New Form
                Dim View As New FilesView
                Host.Controls.Add(View)
                View.Nacist(IDRodic)
                Dim Lst = CType(View.Controls.Find("LstFiles", True)(0), Infragistics.Win.UltraWinListView.UltraListView)
                Assert.Equal({"C17 živá"}, Lst.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem).Select(Function(x) x.Text).ToArray())
            End Using
        End Sub

        <Fact>
        Public Sub File_EncryptedWithDesAndATenCharacterKey_DecryptsBack()
            Connect()
            Dim IDSlozka As Integer = IO.Folders.Folder.AddNew("C17 šifry", 1)
            Dim Src As String = Path.Combine(Work, "c17-tajne.txt")
            File.WriteAllText(Src, "Tajná smlouva 17")
            Call New IO.Files.File().Insert(Src, IDSlozka, False)
            ' The folder is new, so the largest ID in it is the file just inserted.
            Dim IDFile As Integer = CInt(Scalar("SELECT MAX(ID) FROM FILES WHERE ID_Folder=@p0", IDSlozka))
            Using Host As New Form
                Dim View As New FilesView
                Host.Controls.Add(View)
                Host.Show()
                View.Nacist(IDSlozka)
                CType(View.Controls.Find("LstFiles", True)(0), Infragistics.Win.UltraWinListView.UltraListView).Items(0).IsSelected = True
                Settle()
                ' Set up before the Encrypt click, because the key dialog is modal and would block
                ' the test.
                WhenShown(Of FrmEncrypt)(Sub(d)
                                             d.TxtKlic.Text = "desetiznak"
                                             d.TxtKlic2.Text = "desetiznak"
                                             d.CboAlgoritmus.SelectedIndex = 2 ' DES_CryptoService
                                             d.BtnOK.PerformClick()
                                         End Sub)
                View.UltraToolbarsManager1.Tools("Encrypt").PerformClick()
                Assert.Equal(1, CInt(Scalar("SELECT Encrypted FROM FILES WHERE ID=@p0", IDFile)))
                ' The stored bytes must differ from the source once encrypted, and match it again
                ' after decryption with the same ten-character key.
                Assert.NotEqual(File.ReadAllBytes(Src), CType(Scalar("SELECT Soubor FROM FILES WHERE ID=@p0", IDFile), Byte()))
                WhenShown(Of FrmGetKey)(Sub(d)
                                            d.TxtKlic.Text = "desetiznak"
                                            d.BtnOK.PerformClick()
                                        End Sub)
                View.UltraToolbarsManager1.Tools("Decrypt").PerformClick()
                Assert.Equal(File.ReadAllBytes(Src), CType(Scalar("SELECT Soubor FROM FILES WHERE ID=@p0", IDFile), Byte()))
            End Using
        End Sub

        <Fact>
        Public Sub ProcessManager_ListsARunningProcessUntilItEnds()
            Connect()
            ' The DoWork handler below keeps the process running for up to 10 s, until Release is
            ' set, so it is still listed when the manager opens.
            Dim Proc As New ThreadProcessing.LocalProcess("", 30, ThreadProcessing.LocalProcess.ResultTypes.JustDoWork, True, True, ThreadProcessing.Enums.ProcessExpensiveLevels.high, "Export C17")
            Dim Release As New Threading.ManualResetEventSlim(False)
            AddHandler Proc.DoWork, Sub(s, e) Release.Wait(10000)
            Proc.Start()
            Using f As New frmProcessManager
                ' Select is lazy; it is evaluated by Assert.Contains while the form is still open.
                Dim Names = f.CtlProcessManagerLocal1.Controls.OfType(Of ctlLocalProcess)().Select(Function(c) c.Controls.Find("lblName", True)(0).Text)
                Assert.Contains("Export C17", Names)
            End Using
            ' A running process has one row in _Sysevents_Processes, which is removed when it
            ' ends.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM _Sysevents_Processes WHERE ProcessName='Export C17'")))
            Release.Set()
            ' Waits at most 10 s, pumping messages, for the process to finish.
            Dim Until As Date = Date.Now.AddSeconds(10)
            While Proc.IsWorking AndAlso Date.Now < Until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM _Sysevents_Processes WHERE ProcessName='Export C17'")))
        End Sub

        <Fact>
        Public Sub ArchiveUser_KeepsTheTypedReason()
            Connect()
            Dim IDUser As Integer = Database.NewID("UZIVATELE")
            Execute("UPDATE UZIVATELE SET Jmeno=N'Jana', Prijmeni=N'Malá', Archivace=0 WHERE ID=@p0", IDUser)
            ' The current account's password is set so that the confirmation dialog accepts
            ' "c17heslo".
            Execute("UPDATE UZIVATELE_Ucty SET Heslo_2='c17heslo' WHERE ID=@p0", CurrentConnection.mdCurrent.User.IDAccount)
            Using f As New Frm_Archivace(IDUser)
                f.Nacist()
                f.Show()
                ' The reason dialog gets a typed text (the form used to read it as a code-list ID and fail).
                WhenShown(Of FrmArchivaceDuvod)(Sub(d)
                                                    d.txtDuvod.Text = "Mateřská dovolená"
                                                    d.BtnOK.PerformClick()
                                                End Sub)
                ' Each timer waits for its own dialog type, so both can be set up before the click
                ' opens them one after the other.
                WhenShown(Of FrmHesloPotvrzeni)(Sub(h)
                                                    h.TxtHeslo.Text = "c17heslo"
                                                    h.BtnOK.PerformClick()
                                                End Sub)
                f.BtnArchivace.PerformClick()
            End Using
            Assert.Equal(1, CInt(Scalar("SELECT Archivace FROM UZIVATELE WHERE ID=@p0", IDUser)))
            ' The typed reason is stored as an item ID in the reasons code list, and the item text
            ' reads back as typed.
            Dim IDDuvod As Integer = CInt(Scalar("SELECT Archivace_IDDuvod FROM UZIVATELE WHERE ID=@p0", IDUser))
            Assert.Equal("Mateřská dovolená", Ciselniky.Ciselnik.GetItem(IDDuvod, Ciselniky.Table.UZIVATELE_ARCH_DUVODY))
            ' The same reason typed again is the same item of the list; a blank reason is none.
            Assert.Equal(IDDuvod, Archivace.DuvodArchivace.IDDuvodu("  Mateřská dovolená "))
            Assert.Equal(-1, Archivace.DuvodArchivace.IDDuvodu(""))
        End Sub

        <Fact>
        Public Sub PrintServer_PrintsTheQueuedJobAndMarksIt()
            Connect()
            Execute("INSERT INTO PRINT_Report_Skupiny (ID, Nazev) SELECT 1709, N'Faktury c17' WHERE NOT EXISTS (SELECT 1 FROM PRINT_Report_Skupiny WHERE ID=1709)")
            Dim IDDoklad As Integer = NewInvoice("FV-C17-S")
            Dim IDReport As Integer = NewInvoiceReport("Faktura C17 server", 1709)
            ' PrintOnServer only queues the job: its spooler row starts with Printed 0 until the
            ' queue is processed.
            Assert.True(Core.Printing.Print.PrintOnServer(IDReport, "Faktura FV-C17-S", CStr(IDDoklad), "", "", "", "", "Server Kyocera C17", "2", "", ""))
            Dim IDJob As Integer = CInt(Scalar("SELECT MAX(ID) FROM NETCOM_PrintSpooler WHERE ID_Report=@p0", IDReport))
            Assert.Equal("0", CStr(Scalar("SELECT Printed FROM NETCOM_PrintSpooler WHERE ID=@p0", IDJob)))
            ' A job whose template is gone cannot be printed: it is marked failed, the good one printed.
            Assert.True(Core.Printing.Print.PrintOnServer(-1709, "Ztracený tiskopis", "1", "", "", "", "", "Server Kyocera C17", "1", "", ""))
            Dim IDLost As Integer = CInt(Scalar("SELECT MAX(ID) FROM NETCOM_PrintSpooler WHERE ID_Report=-1709"))
            Dim Before As String() = Printed()
            ' Processes the queue: the good job gets Printed 1 and the lost one -1.
            Global.PrintServer.Program.PrintQueue()
            Assert.Equal("1", CStr(Scalar("SELECT Printed FROM NETCOM_PrintSpooler WHERE ID=@p0", IDJob)))
            Assert.Equal("-1", CStr(Scalar("SELECT Printed FROM NETCOM_PrintSpooler WHERE ID=@p0", IDLost)))
            Dim NewFiles = Printed().Except(Before).Where(Function(x) Path.GetFileName(x).StartsWith("Faktura C17 server")).ToArray()
            ' Two copies were queued, so two new PDFs carry the template's name.
            Assert.Equal(2, NewFiles.Length)
            Assert.Contains("FV-C17-S", New iTextSharp.text.pdf.PdfReader(NewFiles(0)).Info("Keywords"))
        End Sub

        <Fact>
        Public Sub PriceTag_CarriesTheProductAndItsPriceWithVat()
            Connect()
            Dim IDMJ As Integer = Database.NewID("a_Ciselnik")
            ' A unit code-list item (list 5) whose short form "ks" appears on the tag.
            Execute("UPDATE a_Ciselnik SET CiselnikID=5, Val_1=N'kus', Val_2=N'ks' WHERE ID=@p0", IDMJ)
            Dim IDSkupina As Integer = Database.NewID("SKLAD_Produkty")
            ' The level-1 group row holds the brand, name, unit and VAT rate; the product below
            ' sets only its code and note, yet the expected tag carries the group's values.
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, ID_Parent=-1, Nazev=N'Stěrač Aerotwin', Nazev_2=N'600 mm', Kod_Zbozi='A600S', TecDoc_BrandName='BOSCH', ID_MJ_Zakladni=@p0, ID_SazbaDPH=16028 WHERE ID=@p1", IDMJ, IDSkupina)
            Dim IDProdukt As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=2, ID_Parent=@p0, Kod_Zbozi='3397118911', Poznamka_Cenovka=N'Akce' WHERE ID=@p1", IDSkupina, IDProdukt)
            ' A net price of 500 is stored in price level 0, under the product's own ID.
            Execute("INSERT INTO SKLAD_Produkty_Ceny (ID, ID_Hladina, ID_Produkt, Cena_Prodejni) VALUES (@p0, 0, @p0, 500)", IDProdukt)
            Core.Printing.Print.PrintProduktCenovka(IDProdukt)
            ' The tag holds the price with VAT split into a whole part and hundredths: 500 × 1.21
            ' = 605.00, giving 605 and 00; the tag row is read back as ID 1.
            Assert.Equal("BOSCH|3397118911|Stěrač Aerotwin|ks|605|00", CStr(Scalar("SELECT Znacka + '|' + KodProduktu + '|' + Nazev + '|' + MJ + '|' + PCCelacastka + '|' + PCHalire FROM SKLAD_Produkty_PrintPriceLabel WHERE ID=1")))
            ' A product without a price gets a tag of 0,00 rather than the previous product's price.
            Dim IDBezCeny As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=2, ID_Parent=@p0, Kod_Zbozi='3397007297' WHERE ID=@p1", IDSkupina, IDBezCeny)
            Core.Printing.Print.PrintProduktCenovka(IDBezCeny)
            Assert.Equal("3397007297|0|00", CStr(Scalar("SELECT KodProduktu + '|' + PCCelacastka + '|' + PCHalire FROM SKLAD_Produkty_PrintPriceLabel WHERE ID=1")))
        End Sub

    End Class

End Namespace
