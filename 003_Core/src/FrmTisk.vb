' Shows a print dialog for one document group, where the user picks a report layout and printer,
' prints it, and can also send it by email as a PDF. Each constructor stores the query strings,
' document name, partner and optional print-status target in fields, sets the caption, and then
' calls Nacist. Nacist fills the email addresses, the layout list and the printer list, and sets
' the checkboxes. The print button sends the email first and then prints; after a successful print
' it marks the source record as printed and can log an event. The dialog result tells the caller
' whether printing succeeded (OK), was skipped or failed (Ignore), or was cancelled (Cancel).
Imports Core.Printing.UI
Imports Core.Setting
Imports Core.Printing
Imports Core.Enums
Imports Core.Login.Enums

Public Class FrmTisk
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Fullest constructor: besides the query and partner, it names the record whose printed flag
    ''' is set after a successful print and the event to log. Field initializers run before this
    ''' body, so anything not assigned here keeps its default from the Props region.
    ''' </summary>
    Sub New(PrintGroup As Integer, Qry As String, DocName As String, SavePrintStatusDocType As PrintedDocumentType, SavePrintStatusDocID As Integer, GenerateEvent As Core.NETCore.EventsWatcher.Enums.Events, IDPartner As Integer)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        iIDPartner = IDPartner
        iSavePrintStatusDocType = SavePrintStatusDocType
        iSavePrintStatusDocID = SavePrintStatusDocID
        iGenerateEvent = GenerateEvent

        iPrintGroup = PrintGroup
        iQry = Qry
        iDocName = DocName
        ' The caption and window title are the localized prefix followed directly by the document
        ' name; no separator is added.
        AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:339#>") & DocName
        Me.Text = Translator.LocalizedStringByKey("<LS:339#>") & DocName

        ' Nacist must run last because it reads iIDPartner, iSavePrintStatusDocType and
        ' iPrintGroup, which are assigned above.
        Nacist()
    End Sub

    ''' <summary>
    ''' Same as the first constructor but without an event, so iGenerateEvent stays UnknownEvent_
    ''' and a successful print logs nothing.
    ''' </summary>
    Sub New(PrintGroup As Integer, Qry As String, DocName As String, SavePrintStatusDocType As PrintedDocumentType, SavePrintStatusDocID As Integer, IDPartner As Integer)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        iIDPartner = IDPartner
        iSavePrintStatusDocType = SavePrintStatusDocType
        iSavePrintStatusDocID = SavePrintStatusDocID

        iPrintGroup = PrintGroup
        iQry = Qry
        iDocName = DocName
        AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:339#>") & DocName
        Me.Text = Translator.LocalizedStringByKey("<LS:339#>") & DocName

        Nacist()
    End Sub


    ''' <summary>
    ''' No print-status target, so iSavePrintStatusDocType stays _NODOC: Nacist uses the standard
    ''' layout list and no printed flag is set.
    ''' </summary>
    Sub New(PrintGroup As Integer, Qry As String, DocName As String, IDPartner As Integer)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        iIDPartner = IDPartner

        iPrintGroup = PrintGroup
        iQry = Qry
        iDocName = DocName
        AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:339#>") & DocName
        Me.Text = Translator.LocalizedStringByKey("<LS:339#>") & DocName

        Nacist()
    End Sub

    ''' <summary>
    ''' Only this constructor sets the four extra queries; the other constructors leave them as
    ''' empty strings, which are still passed to printing, preview and PDF creation.
    ''' </summary>
    Sub New(PrintGroup As Integer, Qry As String, DocName As String, IDPartner As Integer, Qry2 As String, Qry3 As String, Qry4 As String, Qry5 As String)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        iIDPartner = IDPartner

        iPrintGroup = PrintGroup
        iQry = Qry
        iQry2 = Qry2
        iQry3 = Qry3
        iQry4 = Qry4
        iQry5 = Qry5
        iDocName = DocName
        AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:339#>") & DocName
        Me.Text = Translator.LocalizedStringByKey("<LS:339#>") & DocName

        Nacist()
    End Sub

#End Region

    ''' <summary>
    ''' Loads the dialog state. Any exception, including one from a missing selected layout, is
    ''' swallowed here, so the remaining steps, SetLayout among them, are skipped.
    ''' </summary>
    Public Sub Nacist()
        Try
            ' A partner id of 0 or less, such as the default -1, leaves the address box as the
            ' designer set it. Otherwise the "other" addresses come first and then the e-shop
            ' addresses, each followed by ";". For example, A and B give "A;B;". An address found
            ' in both lists appears twice.
            If iIDPartner > 0 Then
                Me.txtEmailAdress.Text = ""
                Dim colEmails As Collection = Core.NETCore.Partneri.Email.GetPartnerOthersEmails(iIDPartner)
                For Each email As String In colEmails
                    Me.txtEmailAdress.Text &= email & ";"
                Next
                colEmails = Core.NETCore.Partneri.Email.GetPartnerEshopEmails(iIDPartner)
                For Each email As String In colEmails
                    Me.txtEmailAdress.Text &= email & ";"
                Next
            End If

            ' Lets the form repaint between the lookups.
            System.Windows.Forms.Application.DoEvents()

            'ziskani tiskopisu dle skupiny dokumentu
            'pokud se bude jednat o skladovy doklad vydejku, tak se pokusim nacist tiskopis dle vychoziho cleneni z cen. politik.
            'Pokud vychozi tiskopis tam bude zadan tak se pouzije, jinak nacti standartni seznam tiskopisu
            Select Case iSavePrintStatusDocType
                Case PrintedDocumentType.SkladovyDoklad
                    'jedna se o vydejku takze pokus se pokud najit tiskopis z ceneni politiky
                    Call GetList_AvailableDocs2(iPrintGroup, CboDokument, -1, NETCore.Partneri.Partner.DefaultPrintReportForGroup(iIDPartner, NETCore.Partneri.Partner.DefaultReportGroup.Vydejka))
                Case Else
                    Call GetList_AvailableDocs(iPrintGroup, CboDokument, -1, False)
            End Select

            Try
                ' Preselects the printer saved for the chosen layout. If that lookup throws, the
                ' list is rebuilt with no preferred printer.
                Call GetList_Printers(CboTiskarna, SettingForPrint.DocumentSetting(CboDokument.SelectedItem.DataValue).Printer, Enums.PrinterUseTCPServer.uDefault)
                System.Windows.Forms.Application.DoEvents()
            Catch
                Call GetList_Printers(CboTiskarna, "", Enums.PrinterUseTCPServer.uDefault)
                System.Windows.Forms.Application.DoEvents()
            End Try

            If SettingForPrint.PouzivatTiskovyServer(CboDokument.SelectedItem.DataValue) Then
                Me.chkUsePrintServer.Checked = True
            Else
                Me.chkUsePrintServer.Checked = False
            End If

            ' SetLayout runs right after this and keeps the email group disabled when this setting
            ' does not allow sending documents via email.
            If SettingForPrint.AllowSendDocumentsViaEmail Then
                Me.gbSendEmail.Enabled = True
            Else
                Me.gbSendEmail.Enabled = False
            End If
            SetLayout()

        Catch
        End Try
    End Sub

    Private Sub BtnTisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTisk.Click

        Try
            ' The flag is never set to a "false" value: unchecked means uDefault, so the server
            ' setting decides.
            Dim IsUseTCPServer As Enums.PrinterUseTCPServer = Enums.PrinterUseTCPServer.uDefault
            If Me.chkUsePrintServer.Checked Then
                IsUseTCPServer = Enums.PrinterUseTCPServer.uTrue
            End If

            ' The email is sent only when sending is allowed, the box is checked and the address
            ' list is not blank; appending "" turns a Nothing text into an empty string. Any
            ' failure while building or sending the PDF is reported below and printing does not run.
            If SettingForPrint.AllowSendDocumentsViaEmail And Me.chkSendByEmail.Checked And Trim(Me.txtEmailAdress.Text & "") <> "" Then
                Try
                    Dim soubor As String = Print.CreatePDF(CboDokument.SelectedItem.DataValue, iQry, iQry2, iQry3, iQry4, iQry5, Printing.Enums.QryType.Vychozi, iDocName, True)
                    Core.Communication.Mail.MailServices.sendmail(Core.Settings.System.Email.SMTPSetting, Me.txtEmailAdress.Text, SettingForPrint.Subject(iPrintGroup), SettingForPrint.EmailBody(iPrintGroup), soubor, False)
                    Try
                        If System.IO.File.Exists(soubor) Then
                            System.IO.File.Delete(soubor)
                        End If
                    Catch
                    End Try
                Catch
                    ' Rethrows to the outer handler, so a failed email stops the whole click
                    ' before printing.
                    Throw
                End Try
            End If

            ' With printing unchecked the dialog closes with Ignore, even if the email was just
            ' sent.
            If Me.chkPrint.Checked Then
                ' The printer is passed by its DataValue and the copy count by nm_Kopie. Only a
                ' True result marks the record and returns OK.
                If Print.PrintByServerSetting(CboDokument.SelectedItem.DataValue, iDocName, iQry, iQry2, iQry3, iQry4, iQry5, CurrentConnection.mdCurrent.User.UserName, CboTiskarna.SelectedItem.DataValue, nm_Kopie.Value, "", "", IsUseTCPServer) Then
                    ' Only these three document types have a printed flag to set; _NODOC and any
                    ' other type skip this step.
                    Select Case iSavePrintStatusDocType
                        Case PrintedDocumentType.Doklad
                            NETCore.Doklady.Vydane.Doklad.Tisknuto(iSavePrintStatusDocID) = True
                        Case PrintedDocumentType.SkladovyDoklad
                            NETCore.Sklad.Vydejka.Tisknuto(iSavePrintStatusDocID) = True
                        Case PrintedDocumentType.Objednavka
                            NETCore.Objednavky.Odberatele.Objednavka.Tisknuto(iSavePrintStatusDocID) = True
                    End Select
                    'tisk hlaseni jako udalost
                    If iGenerateEvent <> NETCore.EventsWatcher.Enums.Events.UnknownEvent_ Then
                        Call NETCore.EventsWatcher.UI.AddEvent(iGenerateEvent)
                    End If

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.Ignore
                    Me.Close()
                End If
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Ignore
                Me.Close()
            End If
        Catch ex As Exception
            ' Users of the Events interface get the error as a logged event instead of a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                Call NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Preview passes the printer by its display text and uses QryType.Cislo, while the PDF uses
    ''' QryType.Vychozi. Setting a non-None DialogResult on a form shown with ShowDialog closes it
    ''' once this handler returns.
    ''' </summary>
    Private Sub BtnNahled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNahled.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Ignore

            Print.NahledTisk(CboDokument.SelectedItem.DataValue, iQry, iQry2, iQry3, iQry4, iQry5, CboTiskarna.SelectedItem.DisplayText, Printing.Enums.QryType.Cislo, iDocName)

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                Call NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    Private Sub CboDokument_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CboDokument.EditorButtonClick
        ' Only the editor button with key "Set" opens the settings for the selected layout.
        If e.Button.Key = "Set" Then
            Call EditReportSeting(CboDokument.SelectedItem.DataValue)
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the layout changes, including when the list is filled, and applies that
    ''' layout's saved copy count and printer. Errors are swallowed, which leaves the controls as
    ''' they were.
    ''' </summary>
    Private Sub CboDokument_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDokument.ValueChanged
        Try
            If CboDokument.Items.Count = 0 Then
                Me.BtnTisk.Enabled = False
                Me.BtnNahled.Enabled = False
                Me.CboDokument.Enabled = False

            Else
                'pokud je cislo nejake tiskopisu vetsi nez 1 takze jej lze vytisknout. (BE1, BE2, atd)
                If CboDokument.SelectedItem.DataValue < 1 Then
                    Me.BtnTisk.Enabled = False

                    Me.BtnNahled.Enabled = False
                    Me.CboDokument.Enabled = False
                Else
                    'pokud je cislo nastaveni tiskopisu vetsi nez 1 muze se vytisknout
                    Me.BtnTisk.Enabled = True

                    Me.BtnNahled.Enabled = True
                    Me.CboDokument.Enabled = True

                    Dim lDocSetting As Core.Setting.Structures.PrintDocumentSetting = SettingForPrint.DocumentSetting(CboDokument.SelectedItem.DataValue)

                    Me.nm_Kopie.Value = lDocSetting.Copies
                    Call Set_Printer(lDocSetting.Printer)
                End If

            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Selects the first printer whose display text matches exactly, comparing case as well. If
    ''' nothing matches, the current selection stays.
    ''' </summary>
    Private Sub Set_Printer(ByVal Printer As String)
        Dim lngI As Integer

        Try
            For lngI = 0 To CboTiskarna.Items.Count - 1
                If CboTiskarna.Items(lngI).DisplayText = Printer Then
                    CboTiskarna.SelectedIndex = lngI
                    Exit Sub
                End If
            Next
        Catch
        End Try

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub chkSendByEmail_CheckedChanged(sender As Object, e As EventArgs) Handles chkSendByEmail.CheckedChanged
        SetLayout()
    End Sub

    ''' <summary>
    ''' gbPrint follows chkPrint. gbSendEmail is enabled only when emailing is both checked and
    ''' allowed by settings, so this call overrides the enabled state set just before in Nacist.
    ''' </summary>
    Private Sub SetLayout()
        If Me.chkPrint.Checked Then
            Me.gbPrint.Enabled = True
        Else
            Me.gbPrint.Enabled = False
        End If

        If Me.chkSendByEmail.Checked AndAlso SettingForPrint.AllowSendDocumentsViaEmail Then
            Me.gbSendEmail.Enabled = True
        Else
            Me.gbSendEmail.Enabled = False
        End If
    End Sub

    Private Sub chkPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrint.CheckedChanged
        SetLayout()
    End Sub

    Private Sub chkSaveToFile_CheckedChanged(sender As Object, e As EventArgs)
        SetLayout()
    End Sub

#Region "Props"
    ''' <summary>
    ''' Defaults used when a constructor does not assign a field. A partner id of -1 skips loading
    ''' addresses, and a document id of -1 goes with _NODOC, which means no printed flag is written.
    ''' </summary>
    Dim iPrintGroup As Integer = 3
    Dim iQry As String = ""
    Dim iQry2 As String = ""
    Dim iQry3 As String = ""
    Dim iQry4 As String = ""
    Dim iQry5 As String = ""
    Dim iDocName As String = "Tisk dokumentu"

    Dim iSavePrintStatusDocType As PrintedDocumentType = PrintedDocumentType._NODOC
    Dim iSavePrintStatusDocID As Integer = -1
    ''' <summary>
    ''' UnknownEvent_ marks "no event"; BtnTisk compares against it before logging.
    ''' </summary>
    Dim iGenerateEvent As NETCore.EventsWatcher.Enums.Events = Core.NETCore.EventsWatcher.Enums.Events.UnknownEvent_
    Dim iIDPartner As Integer = -1
#End Region
End Class
