' Downloads the Czech National Bank daily exchange-rate text for a given date and stores each
' recognised currency's rate in GLOBAL_KurzyMen. Download fetches the text through GetHTMLPage,
' splits it into lines and "|"-separated columns, and resolves each currency code to a currency
' ID. It then passes the rate, quantity and date to SaveKurz, which updates the matching row or
' inserts a new one. Progress and outcome messages are raised along the way.
Imports System.Web


Namespace NETCore.WorldRegions
Public Class ExchangeRatesDownload
  ''' <summary>
  ''' Download exchange rates from URL address of Czech National Bank
  ''' </summary>
  ''' <param name="Datum">Datum ke stažení kurzovního lístku </param>
  Public Shared Sub Download(ByVal Datum As Date, ByVal Progres As Boolean)
    Try
      Dim URL As String = "https://www.cnb.cz/cs/financni_trhy/devizovy_trh/kurzy_devizoveho_trhu/denni_kurz.txt?date="
      Dim s As String = GetHTMLPage(URL & Format(Datum, "dd.MM.yyyy"))

      ' GetHTMLPage returns Nothing on any failure, and Len(Nothing) is 0, so a failed download
      ' takes the "no rates" branch just like a short response.
      If Len(s) > 50 Then
        Dim Lines() As String = Split(s, vbLf, , CompareMethod.Binary)
        Dim Row As Integer = 2
        ' Parsing starts at index 2, so the first two lines are never read as rates, and it stops
        ' at Length - 2, so the last element is never read; with 35 elements, rows 2 to 33 are
        ' parsed.
        For Row = 2 To Lines.Length - 2
          ' The Try is per row, so a malformed row (for example one with fewer than five columns)
          ' only logs an event and the loop continues.
          Try
            If Progres Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(Lines.Length - 1, Row, "Stahování kurzovního lístku ČNB z data : " & CType(Datum, String))
            Dim Radka() As String = Split(Lines(Row), "|", , CompareMethod.Binary)
            Dim Mena As String = Trim(Radka(0))
            ' Column 3 holds the code used for lookup, column 2 the quantity and column 4 the
            ' rate.
            Dim Kod As String = Trim(Radka(3))
            '----ID Meny
            Dim ID_Mena As Integer = df.CISELNIK_FindItem(Enums.CiselniksEnum.MENY, Kod, Enums.MetodaHledani.Kdekoli, 2)
            Dim Kurz As Double = cSysnum(cSysnum(Radka(4)))
            Dim Mnozstvi As Integer = CInt(Val(Radka(2)))


            ' Codes that the lookup cannot resolve (result -1) are silently skipped.
            If ID_Mena <> -1 Then
              '----Ulozit Kurz do DB tabulky GLOBAL_KurzyMen 
              SaveKurz(ID_Mena, Kurz, Mnozstvi, Datum)
            End If
          Catch
            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, Translator.LocalizedStringByKey("<LS:2575#>") & CType(Datum, String) & "")
          End Try
        Next Row
      Else
        '--- nejsou kurzy
        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, Translator.LocalizedStringByKey("<LS:2576#>") & " " & CType(Datum, String) & " " & Translator.LocalizedStringByKey("<LS:2577#>"))
        Exit Sub
      End If
      Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, Translator.LocalizedStringByKey("<LS:2576#>") & " " & CType(Datum, String) & " " & Translator.LocalizedStringByKey("<LS:2578#>"))

    Catch
      ' Any failure outside the per-row handler ends the download and is reported here.
      Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
    End Try
    If Progres Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
  End Sub

  ''' <summary>
  ''' Returns the response body decoded as ASCII, or Nothing if any exception occurs, because the
  ''' Catch is empty.
  ''' </summary>
  Public Shared Function GetHTMLPage(ByVal URL As String, _
                                     Optional ByVal UseProxy As Boolean = False, _
                                     Optional ByVal ProxyAddress As String = "", _
                                     Optional ByVal ProxyPort As Integer = 0, _
                                     Optional ByVal UserName As String = "", _
                                     Optional ByVal PassWord As String = "", _
                                     Optional ByVal Domain As String = "") As String
    Try
      Dim wr As Net.WebRequest = Net.WebRequest.Create(URL)

      ' A proxy is used only when UseProxy is True, and the credentials include a domain only when
      ' Domain is not empty.
      If UseProxy Then
        Dim prx As New Net.WebProxy(ProxyAddress, ProxyPort)
        If (Domain <> "") Then
          prx.Credentials = New System.Net.NetworkCredential(UserName, PassWord, Domain)
        Else
          prx.Credentials = New System.Net.NetworkCredential(UserName, PassWord)
        End If
        wr.Proxy = prx
      End If
      wr.Method = "GET"
      ' Timeout is in milliseconds, so 120000 allows two minutes.
      wr.Timeout = 120000
      Dim myresp As Net.WebResponse = wr.GetResponse
      Dim receivestr As System.IO.Stream = myresp.GetResponseStream()
      Dim encode As System.Text.Encoding = System.Text.Encoding.ASCII

      Dim readstr As New System.IO.StreamReader(receivestr, encode)
      Dim output As String = readstr.ReadToEnd()
      readstr.Close()
      GetHTMLPage = output
    Catch

    End Try
  End Function

  ''' <summary>
  ''' Performs an upsert: it updates the row with the same currency and date if one exists, and
  ''' otherwise adds a new row.
  ''' </summary>
  Private Shared Sub SaveKurz(ByVal IDMena As Integer, ByVal Kurz As Double, ByVal Mnozstvi As Integer, ByVal Datum As Date)
    Try
      Dim rec As New ADODB.Recordset
      With rec
        ' The date is concatenated into the SQL as text, so the match depends on how Date converts
        ' to String.
        .Open("SELECT * from GLOBAL_KurzyMen where ID_Mena=" & IDMena & " AND Datum='" & Datum & "'", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, -1)
        If Not .EOF Then
          .Fields("Kurz").Value = Kurz
          .Fields("Kurz_Mnozstvi").Value = Mnozstvi
          .Fields("Datum").Value = Datum
          .Update()
          .Close()
          rec = Nothing
          Exit Sub
        End If
        .Close()
        ' The reopened recordset is the target for AddNew; ID itself is not assigned in the new
        ' row.
        .Open("SELECT * from GLOBAL_KurzyMen where ID=" & NewID("GLOBAL_KurzyMen"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, -1)
        .AddNew()
        .Fields("ID_Mena").Value = IDMena
        .Fields("Kurz").Value = Kurz
        .Fields("Kurz_Mnozstvi").Value = Mnozstvi
        .Fields("Datum").Value = Datum
        .Update()
        .Close()
      End With
      rec = Nothing
    Catch
      Core.NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:2574#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
    End Try
  End Sub

End Class
End Namespace
