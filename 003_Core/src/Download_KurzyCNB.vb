' Downloads daily currency exchange rates over HTTP for a chosen date range and stores them in the
' GLOBAL_KurzyMen table. BtnOK_Click walks the dates and calls Download for each one, optionally
' skipping dates that Exist already finds in the table. Download fetches the text through
' GetHTMLPage, parses each line and hands each rate to SaveKurz, which updates the row for that
' currency and date or else fills a new row. Progress goes to the main form and messages are
' appended to TxtInfo.
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports System.IO
Imports System.Net
Public Class Download_KurzyCNB
    Public Sub New()
        InitializeComponent()
        ' The range defaults to the last seven days, ending today.
        DT_DatumOd.Value = Now.AddDays(-7)
        DT_DatumDO.Value = Now
        ' IXLEZA_CNB names a local stand-in of the rate service (stubs/CnbRates) for runs without the outside network.
        If Environment.GetEnvironmentVariable("IXLEZA_CNB") <> "" Then TxtURL.Text = Environment.GetEnvironmentVariable("IXLEZA_CNB").TrimEnd("/"c) & "/cs/financni_trhy/devizovy_trh/kurzy_devizoveho_trhu/denni_kurz.txt?date="
    End Sub

    Private Sub SaveKurz(ByVal IDMena As Integer, ByVal Kurz As Double, ByVal Mnozstvi As Integer, ByVal Datum As Date)

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Database.Connection
        Try
            With cmd
                ' The first statement updates the existing rate row for this currency and date, so
                ' downloading the same day again overwrites the values and adds no second row.
                .CommandText = "UPDATE         GLOBAL_KurzyMen " & _
                       "SET                Kurz=" & Database.cSQLnum(Kurz) & ", " & _
                       "                        Kurz_Mnozstvi=" & Database.cSQLnum(Mnozstvi) & " " & _
                       " WHERE          ID_Mena=" & IDMena & _
                       " AND Datum=" & Database.cSQLDat(Datum) & _
                       "    "
                ' When no row matched, the values are written into the row whose ID Database.NewID
                ' returns for the table.
                If cmd.ExecuteNonQuery = 0 Then
                    cmd.CommandText = "UPDATE        GLOBAL_KurzyMen " & _
                           "SET               ID_Mena=" & IDMena & ", " & _
                           "                     Kurz=" & Database.cSQLnum(Kurz) & ", " & _
                           "                      Kurz_Mnozstvi=" & Database.cSQLnum(Mnozstvi) & ", " & _
                           "                      Datum=" & Database.cSQLDat(Datum) & " " & _
                           " WHERE         ID=" & Database.NewID("GLOBAL_KurzyMen") & _
                                                  "    "
                    cmd.ExecuteNonQuery()
                End If
            End With
        Catch ex As Exception
            ' A failure is not rethrown, so the caller's loop carries on with the next line; it is
            ' shown as an event or as a message box depending on the user's interface type.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub


    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        TxtInfo.Text = ""
        Dim Datum1 As Integer
        Dim Datum2 As Integer
        ' Each date is encoded as Year*372 + Month*31 + Day, so equal dates give a difference of 0
        ' and take the single-date branch.
        Datum1 = Year(DT_DatumOd.Value) * 372 + Month(DT_DatumOd.Value) * 31 + Microsoft.VisualBasic.Day(DT_DatumOd.Value)
        Datum2 = Year(DT_DatumDO.Value) * 372 + Month(DT_DatumDO.Value) * 31 + Microsoft.VisualBasic.Day(DT_DatumDO.Value)
        Dim i As Integer
        Dim l As Date
        If Datum2 - Datum1 = 0 Then

            l = CDate(DT_DatumOd.Value)
            If ChkDoplnitJenCoChybi.Checked = False Then
                Download(l, True)
            Else
                If Exist(l) = False Then
                    Download(l, True)
                Else
                    TxtInfo.AppendText(vbCrLf & Translator.LocalizedStringByKey("<LS:580#>") & l & Translator.LocalizedStringByKey("<LS:581#>"))
                End If
            End If
        Else
            For i = 0 To Datum2 - Datum1
                ' DateSerial rolls an overflowing day into the following month, so adding i to the
                ' start day keeps producing real calendar dates.
                l = DateSerial(Year(DT_DatumOd.Value), Month(DT_DatumOd.Value), Microsoft.VisualBasic.Day(DT_DatumOd.Value) + i)

                MainForm.GetNew.RaiseProgress((Datum2 - Datum1), i, Translator.LocalizedStringByKey("<LS:582#>") & l)

                ' The loop ends as soon as the generated date equals the end date, before Download
                ' is called for it.
                If (l.Day = Microsoft.VisualBasic.Day(DT_DatumDO.Value)) And (l.Month = Month(DT_DatumDO.Value)) And (l.Year = Year(DT_DatumDO.Value)) Then
                    Exit For
                End If
                If ChkDoplnitJenCoChybi.Checked = False Then
                    ' Passing False makes Download skip its own per-line progress, because this
                    ' loop already reports progress per day.
                    Download(l, False)
                Else
                    If Exist(l) = False Then
                        Download(l, False)
                    Else
                        TxtInfo.AppendText(vbCrLf & Translator.LocalizedStringByKey("<LS:580#>") & l & Translator.LocalizedStringByKey("<LS:581#>"))
                    End If
                End If

            Next
        End If
        TxtInfo.AppendText(vbCrLf & Translator.LocalizedStringByKey("<LS:583#>"))
        MainForm.GetNew.RaiseProgress()
    End Sub

    Private Function Exist(ByVal Datum As Date) As Boolean
        Dim rs As New ADODB.Recordset

        ' Rows are counted by year, month and day of any currency, so a single stored rate marks
        ' the whole date as present.
        rs.Open("SELECT count(ID) as cid FROM GLOBAL_KurzyMen where year(datum)=" & Year(Datum) & " AND Month(datum)=" & Month(Datum) & " AND Day(datum)=" & Microsoft.VisualBasic.Day(Datum), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rs.EOF Then
            ' Appending "" turns a Null field into an empty string, which Val reads as 0.
            If Val(rs.Fields("cid").Value & "") > 0 Then Exist = True Else Exist = False
        Else
            Exist = False
        End If
        rs.Close()
        rs = Nothing

    End Function

    Private Sub Download(ByVal Datum As Date, ByVal Progres As Boolean)

        Try
            ' The date is appended to the URL as dd.MM.yyyy, so the configured URL must end with
            ' the query parameter that takes it.
            Dim s As String = GetHTMLPage(TxtURL.Text & Format(Datum, "dd.MM.yyyy"), False)
            ' A response of 50 characters or fewer is treated as having no rates for that date,
            ' and only a message is written.
            If Len(s) > 50 Then
                Dim st() As Object

                st = Split(s, vbLf, , CompareMethod.Binary)

                Dim y As Integer
                For y = 0 To st.Length - 1
                    Try
                        If Progres = True Then
                            MainForm.GetNew.RaiseProgress(st.Length - 1, y, Translator.LocalizedStringByKey("<LS:582#>") & "" & Datum)
                        End If
                        ' Fields are pipe-separated: index 2 is the amount the rate refers to,
                        ' index 3 the currency code and index 4 the rate. For a line such as
                        ' X|Y|100|ABC|12,345 this gives Mnozstvi 100, Mena "ABC" and Kurz read
                        ' from "12,345".
                        Dim ao = Split(st(y), "|", , CompareMethod.Binary)
                        Dim Mena = Trim(ao(3))
                        ' Currencies not found in the code list give -1 and are not saved.
                        Dim IDMena As Integer = df.CISELNIK_FindItem(19, Mena, Enums.MetodaHledani.Kdekoli, 2)
                        Dim Kurz As Double = Database.cSysnum(Database.cSysnum(ao(4)))
                        Dim Mnozstvi As Integer = Val(ao(2))

                        If IDMena <> -1 Then SaveKurz(IDMena, Kurz, Mnozstvi, Datum)
                    Catch
                    End Try
                Next
            Else
                TxtInfo.AppendText(vbCrLf & Translator.LocalizedStringByKey("<LS:584#>") & Datum & Translator.LocalizedStringByKey("<LS:585#>"))
                Exit Sub
            End If

            TxtInfo.AppendText(vbCrLf & Translator.LocalizedStringByKey("<LS:586#>") & Datum & Translator.LocalizedStringByKey("<LS:587#>"))

        Catch
            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)

        End Try
        ' Resets the progress display once this date is done.
        If Progres = True Then MainForm.GetNew.RaiseProgress()
    End Sub

    Function GetHTMLPage(ByVal URL As String, Optional ByVal UseProxy As Boolean = False, Optional ByVal ProxyAddress As String = "", Optional ByVal ProxyPort As Integer = 0, Optional ByVal UserName As String = "", Optional ByVal PassWord As String = "", Optional ByVal Domain As String = "") As String
        Try
            Dim w As WebRequest = WebRequest.Create(URL)

            If UseProxy = True Then
                Dim w1 As WebProxy = New WebProxy(ProxyAddress, ProxyPort)
                If Domain <> "" Then
                    w1.Credentials = New NetworkCredential(UserName, PassWord, Domain)
                Else
                    w1.Credentials = New NetworkCredential(UserName, PassWord)
                End If
                w.Proxy = w1
            End If

            w.Method = "GET"
            ' The timeout is in milliseconds, so the request waits up to two minutes.
            w.Timeout = 120000
            Dim wr As WebResponse = w.GetResponse
            ' The body is decoded as ASCII.
            Dim sr As StreamReader = New StreamReader(wr.GetResponseStream, System.Text.Encoding.ASCII)
            Dim html As String = sr.ReadToEnd()
            sr.Close()
            Return html

        Catch e As Exception
            ' Any network or reading error is rethrown wrapped, and Download's outer Catch reports
            ' it.
            Throw New Exception("Could not read html page, since an error happened!", e)
        End Try
    End Function

    Private Sub TxtInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInfo.TextChanged
        Try
            ' Putting the caret at the end of the text keeps the most recently appended message in
            ' view.
            TxtInfo.Select(Len(TxtInfo.Text), 0)
        Catch
        End Try
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Me.Close()
    End Sub
End Class
