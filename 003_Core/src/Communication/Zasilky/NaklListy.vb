' Emails recipients an HTML notice for each consignment note issued today that has not yet been
' mailed, then records in the database whether the mail went out. SendInfo reads the matching rows
' of DOPRAVA_NakladoveListy over the instance's connection. For each row it checks the recipient
' contact and the carrier, gets the message body from GetHTMLString, and writes the result to
' EmailOdeslan. GetHTMLString looks up the document number, tracking address and currency, and
' passes row text through HtmlText before it enters the markup. The shared properties only build
' fresh instances, so nothing is cached.
Imports ADODB
Imports Core.IO.Clipboard
Imports ADOX
Namespace Communication.Zasilky
Public Class NaklListy
    ''' <summary>
    ''' Connection used for every query and update here; SendInfo passes it to the instances it
    ''' creates, so one run works on a single connection.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        MyBase.New()
        ADO = AdoCn
    End Sub
    ''' <summary>
    ''' Every read builds a new instance over the application's current connection, so two reads
    ''' give two separate objects.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As NaklListy
        Get
            Return New NaklListy(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Core.Communication.Zasilky.NaklListy
        Get
            Return New Core.Communication.Zasilky.NaklListy(AdoCn)
        End Get
    End Property
    ''' <summary>
    ''' Only today's notes with EmailOdeslan = 0 are read. A note whose mail failed stays at 0 and
    ''' is tried again by the next call that day. A note that fails the recipient or carrier check
    ''' is never updated, so it is checked again on each call.
    ''' </summary>
    Public Sub SendInfo()
        Dim rec As New ADODB.Recordset
        Try
            Dim iIDPrijemce As Integer = -1
            Dim strBody As String = ""
            With rec
                ' The day runs from 00:00:00 to 23:59:59 of the current date in dd.MM.yyyy form;
                ' the dynamic cursor with optimistic locking lets the loop change the flag on the
                ' current row and save it with Update.
                .Open("SELECT * from  DOPRAVA_NakladoveListy where Datum_Vystaveni>='" & Format(Now, "dd.MM.yyyy") & " 00:00:00' AND  Datum_Vystaveni<='" & Format(Now, "dd.MM.yyyy") & " 23:59:59' AND EmailOdeslan=0", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Do Until .EOF = True
                    ' Appending an empty string lets Val turn a Null recipient ID into 0 instead
                    ' of failing.
                    iIDPrijemce = Val(.Fields("ID_Prijemce").Value & "")
                    ' Both tests must pass: the recipient contact must be set to receive
                    ' consignment notes, and the carrier must offer online tracking.
                    If df.KONTAKTY_ZasilatNaklListy(iIDPrijemce) And Doprava.Info.CustomInstance(ADO).SledovaniOnline(.Fields("ID_Doprava").Value) Then
                        strBody = Core.Communication.Zasilky.NaklListy.CustomInstance(ADO).GetHTMLString(.Fields("ID_Doklad").Value, .Fields("ID_Doprava").Value, .Fields("EAN_Dynamic").Value & "", .Fields("Prijemce_NazevFirmy").Value & "", .Fields("Prijemce_Ulice").Value & "", .Fields("Prijemce_Mesto").Value & "", .Fields("Prijemce_PSC").Value & "", .Fields("Cena_Zasilky").Value & "")
                        ' The mail goes to the address stored for the recipient contact; only a
                        ' True result from sendmail marks the row as sent.
                        If Mail.MailServices.sendmail(Settings.System.Email.SMTPSetting, df.KONTAKTY_EmailNaklListy(iIDPrijemce), "Informace o zásilce ", strBody, "none", True) = True Then
                            .Fields("EmailOdeslan").Value = 1
                        Else
                            .Fields("EmailOdeslan").Value = 0
                        End If
                        .Update()
                    End If

                    .MoveNext()
                Loop
                If .State Then .Close()
            End With
            rec = Nothing
        Catch
            ' A failure closes the recordset if it is still open and reports the error without
            ' rethrowing; rows already saved keep their new flag.
            If rec IsNot Nothing AndAlso rec.State <> 0 Then rec.Close()
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies the consignment number, recipient address and price as text; the
    ''' document number, tracking address, carrier name and currency code are looked up from the two
    ''' IDs.
    ''' </summary>
    Public Function GetHTMLString(ByVal IDDoklad As Integer, ByVal IDDoprava As Integer, ByVal CisloNL As String, ByVal PrijemceNazev As String, ByVal PrijemceUlice As String, ByVal PrijemceMesto As String, ByVal PrijemcePSC As String, ByVal castka As String) As String
        Dim strNumber As String
        Dim strTrackURL As String
        strNumber = df.DOKLADY_Cislo(IDDoklad)
        strTrackURL = Core.Doprava.Info.CustomInstance(ADO).SledovaniOnlineAdresa(IDDoprava)
        ' The tracking address is a template in which HODNOTA is replaced by the URL-escaped
        ' consignment number, e.g. AB 12 becomes AB%2012; a template without the placeholder is
        ' used unchanged.
        If InStr(strTrackURL, "HODNOTA") <> 0 Then
            strTrackURL = strTrackURL.Replace("HODNOTA", Uri.EscapeDataString(CisloNL & ""))
        End If
        Dim sTBody As String
        sTBody = ""
        sTBody = sTBody & "<html>"
        sTBody = sTBody & "<head>"
        sTBody = sTBody & "<meta http-equiv='Content-Language' content='cs'>"
        sTBody = sTBody & "<meta http-equiv='Content-Type' content='text/html; charset=utf-8'>"
        sTBody = sTBody & "<title>Informace o zásilce</title>"
        sTBody = sTBody & "</head>"
        sTBody = sTBody & "<body>"
        sTBody = sTBody & "<table border='0' width='100%' id='table1'>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td colspan='2'>Vážený zákazníku,</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td colspan='2'>na základě Vaší objednávky jsme Vám expedovali "
        sTBody = sTBody & "zásilku:</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>&nbsp;</td>"
        sTBody = sTBody & "<td width='800'>&nbsp;</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' align='right'>Datum :</td>"
        ' Shows the current date, with the month name written out by the current culture, not a
        ' date taken from the note.
        sTBody = sTBody & "<td width='800'><b>" & Format(Now, "dd.MMMM yyyy") & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' align='right'>Číslo faktury / dodacího listu :</td>"
        sTBody = sTBody & "<td width='800'><b>" & HtmlText(strNumber) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' align='right'>Dopravní služba :</td>"
        sTBody = sTBody & "<td width='800'><b>" & Core.NETCore.Dopravy.Doprava.NazevDopravy(IDDoprava) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' height='21' align='right'>Číslo zásilky :</td>"
        sTBody = sTBody & "<td width='800' height='21'><b>" & HtmlText(CisloNL) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' height='21' align='right'>Cena zásilky :</td>"
        ' The price text comes from the caller, while the currency code comes from the
        ' foreign-currency ID on the document's amount.
        sTBody = sTBody & "<td width='800' height='21'><b>" & HtmlText(castka) & " " & NETCore.WorldRegions.Currency.Currency(NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMenaCizi).Zkratka & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>&nbsp;</td>"
        sTBody = sTBody & "<td width='800'>&nbsp;</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>"
        sTBody = sTBody & "<p align='right'>WWW adresa pro online sledování stavu zásilky :</td>"
        sTBody = sTBody & "<td width='800'><a href='" & HtmlText(strTrackURL) & "'>"
        sTBody = sTBody & HtmlText(strTrackURL) & "</a></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>"
        sTBody = sTBody & "<p align='right'>Příjemce zásilky :</td>"
        sTBody = sTBody & "<td width='800'><b>" & HtmlText(PrijemceNazev) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>"
        sTBody = sTBody & "<p align='right'>Ulice :</td>"
        sTBody = sTBody & "<td width='800'><b>" & HtmlText(PrijemceUlice) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>"
        sTBody = sTBody & "<p align='right'>PSČ a město :</td>"
        sTBody = sTBody & "<td width='800'><b>" & HtmlText(PrijemcePSC) & " " & HtmlText(PrijemceMesto) & "</b></td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200'>&nbsp;</td>"
        sTBody = sTBody & "<td width='800'>&nbsp;</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' colspan='2'>S pozdravem</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' colspan='2'>Vzorová Firma s.r.o.</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' colspan='2'>Ukázková 1/100</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "<tr>"
        sTBody = sTBody & "<td width='200' colspan='2'>100 00 Vzorov</td>"
        sTBody = sTBody & "</tr>"
        sTBody = sTBody & "</table>"
        sTBody = sTBody & "</body>"
        sTBody = sTBody & "</html>"
        ' All single-quoted attributes become double-quoted. Apostrophes in data are already &#39;
        ' (see HtmlText), so they are not affected.
        sTBody = Replace(sTBody, "'", """")
        Return sTBody
    End Function

    ''' <summary>
    ''' Returns an empty string for Nothing; otherwise it HTML-encodes the value and makes sure no
    ''' raw apostrophe is left, which the final quote swap in GetHTMLString depends on.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return System.Net.WebUtility.HtmlEncode(value).Replace("'", "&#39;")
    End Function
End Class
End Namespace
