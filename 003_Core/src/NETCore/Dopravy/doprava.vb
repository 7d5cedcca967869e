' Looks up and updates per-transport settings in the DOPRAVA_CIS_SeznamDoprav table, keyed by
' transport ID, and fills WinForms and web selection controls with lists of transports. Every
' member builds its own SqlCommand on the shared Database.Connection, runs it once and passes the
' command (and any reader) to Database.Close, so no state is kept between calls and members can be
' called in any order. Missing rows and NULL values become neutral results such as -1, 0, False or
' an empty string rather than errors. The nested CzechPost class reads postal settings from the
' same table, builds a parcel barcode with a modulo-11 check digit and pads numbers and text into
' fixed-width fields. Its export counter is the one place where a read and a later update must be
' paired.
Imports System.Data.SqlClient
Imports Core.Enums

Namespace NETCore.Dopravy
    ''' <summary>
    ''' Every member is Shared and the class has no fields, so each value is read from the database
    ''' at the moment it is requested.
    ''' </summary>
    Public Class Doprava
        ''' <summary>
        ''' Vraci ID vychoziho tisopisu pro danou dopravu
        ''' Navratove hodnoty
        ''' Kladne cislo - zachyceno ID dopravy v DB
        ''' -1 - Chyba
        ''' </summary>
        ''' <param name="IDDoprava">;ID DB</param>
        ''' <returns>
        ''' Kladne cislo 
        ''' -1 </returns>
        Public Shared ReadOnly Property IDReport(ByVal IDDoprava As Integer) As Integer
            Get
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT Tiskopis_ID from DOPRAVA_CIS_SeznamDoprav with (nolock) where ID=" & IDDoprava, Database.Connection)
                ' ExecuteScalar gives Nothing for a missing row and DBNull for a NULL column;
                ' appending "" turns both into an empty string, which Val reads as 0.
                Dim RetVal As Integer = Val(PrikazSQL.ExecuteScalar & "")
                Database.Close(PrikazSQL)
                ' Any result below 1, including the 0 from a missing row or NULL, is reported as
                ' -1, so callers only need to test for a positive ID.
                If RetVal < 1 Then RetVal = -1
                Return RetVal
            End Get
        End Property

        ''' <summary>
        ''' Vraci ID vychoziho tisopisu slozenky pro danou dopravu
        ''' Navratove hodnoty
        ''' Kladne cislo - zachyceno ID dopravy v DB
        ''' -1 - Chyba
        ''' </summary>
        ''' <param name="IDDoprava">;ID DB</param>
        ''' <returns>
        ''' Kladne cislo 
        ''' -1 </returns>
        Public Shared ReadOnly Property IDReportPostalOrder(ByVal IDDoprava As Integer) As Integer
            Get
                ' Same lookup as IDReport but on the postal-order form column; the same mapping of
                ' 0 or less to -1 applies.
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT Tiskopis_ID_Slozenka from DOPRAVA_CIS_SeznamDoprav with (nolock) where ID=" & IDDoprava, Database.Connection)
                Dim RetVal As Integer = Val(PrikazSQL.ExecuteScalar & "")
                Database.Close(PrikazSQL)
                If RetVal < 1 Then RetVal = -1
                Return RetVal
            End Get
        End Property
        ''' <summary>
        ''' Vrací příznak zda tisknout slozenku k dané převodové účtenky
        ''' </summary>
        Public Shared ReadOnly Property PrintPostalOrder(ByVal IDDoprava As Integer) As Boolean
            Get
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT Tisknout_Slozenku from DOPRAVA_CIS_SeznamDoprav with (nolock) where ID=" & IDDoprava, Database.Connection)
                ' True only when the stored value's text parses to exactly 1; a missing row, NULL,
                ' 0 or any other number gives False.
                Dim RetVal As Boolean = IIf(Val(PrikazSQL.ExecuteScalar & "") = 1, True, False)
                Database.Close(PrikazSQL)
                Return RetVal
            End Get
        End Property
        ''' <summary>
        ''' Vraci zaznamy se seznam doprav vcetne textove reprezentace dopravy
        ''' </summary>
        Public Shared Sub ListOfDopravy(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As Integer = -1, Optional ByVal AddNullValue As Boolean = True, Optional ByVal NullText As String = "")
            ' The list is rebuilt on each call, so earlier items and the previous selection are
            ' discarded.
            cBox.Items.Clear()
            ' The blank entry carries DataValue -1, the same as the default Selected, so with
            ' default arguments the blank entry ends up selected.
            If AddNullValue = True Then
                If NullText = "" Then
                    ' When NullText is empty, a single space is shown as the blank entry's text.
                    cBox.Items.Add(-1, " ")
                Else
                    cBox.Items.Add(-1, NullText)
                End If

            End If
            Dim CommandSQL As New SqlCommand
            Dim ReaderSQL As SqlDataReader = Nothing
            Try
                ' Disabled transports (Zakazat = 1) are left out; NULL counts as enabled because
                ' of isnull(...,0). Rows come sorted by name.
                CommandSQL.CommandText = "SELECT ID, NazevDopravy " &
                                " from DOPRAVA_CIS_SeznamDoprav with (nolock) " &
                                "WHERE      isnull(Zakazat,0)=0   " &
                                "ORDER BY   NazevDopravy   "
                CommandSQL.Connection = Database.Connection
                ReaderSQL = CommandSQL.ExecuteReader
                While ReaderSQL.Read
                    ' Names are trimmed; a NULL name becomes an empty string through the & ""
                    ' concatenation.
                    cBox.Items.Add(ReaderSQL.Item("ID"), Trim(ReaderSQL.Item("NazevDopravy") & ""))
                End While
                ' The first item whose DataValue equals Selected is chosen, and Exit Sub leaves at
                ' once; the Finally block still closes the reader and command.
                For I = 0 To cBox.Items.Count - 1
                    If cBox.Items(I).DataValue = Selected Then
                        cBox.SelectedIndex = I
                        Exit Sub
                    End If
                Next
                ' If Selected matches nothing, the first item is chosen, which is the blank entry
                ' when AddNullValue is True.
                If cBox.Items.Count > 0 Then cBox.SelectedIndex = 0

            Catch ex As Exception
                ' Errors are not rethrown. In the events interface they are logged as a private
                ' event; otherwise they are shown in a message box. The combo keeps whatever items
                ' were added before the failure.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally
                ' Runs on success, early exit and error alike; ReaderSQL is still Nothing here if
                ' ExecuteReader failed.
                Database.Close(ReaderSQL, CommandSQL)
            End Try
        End Sub
        ''' <summary>
        ''' Rozvoz
        ''' </summary>
        Public Shared Property Rozvoz(ByVal ID As Integer) As Boolean
            Get
                ' The delivery flag reads as True only for a value whose text parses to 1; a
                ' missing row or NULL gives False.
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT Rozvoz FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & ID, Database.Connection)
                Dim Vratit As Boolean = IIf(Val(PrikazSQL.ExecuteScalar & "") = 1, True, False)
                Database.Close(PrikazSQL)
                Return Vratit
            End Get
            Set(ByVal value As Boolean)
                ' The Boolean is written as 1 or 0. An ID with no matching row updates nothing and
                ' raises no error.
                Dim PrikazSQL As New SqlClient.SqlCommand("UPDATE DOPRAVA_CIS_SeznamDoprav SET Rozvoz=" & IIf(value, 1, 0) & "  WHERE ID=" & ID, Database.Connection)
                PrikazSQL.ExecuteNonQuery()
                Database.Close(PrikazSQL)
            End Set
        End Property

        Public Shared Property RozvozIDRidic(ByVal ID As Integer) As Integer
            Get
                ' Unlike IDReport, a missing row or NULL here returns 0, not -1.
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT Rozvoz_IDRidic FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & ID, Database.Connection)
                Dim Vratit As Integer = Val(PrikazSQL.ExecuteScalar & "")
                Database.Close(PrikazSQL)
                Return Vratit
            End Get
            Set(ByVal value As Integer)
                ' The integer is written as given, so 0 or a negative value is stored as is.
                Dim PrikazSQL As New SqlClient.SqlCommand("UPDATE DOPRAVA_CIS_SeznamDoprav SET Rozvoz_IDRidic=" & value & "  WHERE ID=" & ID, Database.Connection)
                PrikazSQL.ExecuteNonQuery()
                Database.Close(PrikazSQL)
            End Set
        End Property
        ''' <summary>
        ''' Vraci seznam dopravnich slozek. Prijima Cbox, Selected, AddNullValue, ClearOnly, Vsechny FormuUhrady, Podminkou je zeby se vratil Zaznam
        ''' </summary>
        Public Shared Sub ListOfDopravniSluzby(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal Selected As Integer = -1, Optional ByVal AddNullValue As Boolean = True, Optional ByVal ClearOnly As Boolean = False, Optional ByVal Vsechny As Boolean = True, Optional ByVal FormaUhrady As FormyUhrady = FormyUhrady.Uhrada_Hotove)
            cBox.Items.Clear()
            Dim PrikazSQL As SqlCommand
            Dim PridatRada As String = ""
            ' The payment-form filter applies only when Vsechny is False. A FormaUhrady value
            ' other than the two cases below adds no condition, which gives the same list as
            ' Vsechny = True.
            If Vsechny = False Then
                Select Case FormaUhrady
                    Case FormyUhrady.Uhrada_Hotove
                        PridatRada = " AND isnull(Uhrada_Hotove,0)=1 "
                    Case FormyUhrady.Uhrada_Prevodem
                        PridatRada = " AND isnull(Uhrada_Prevodem,0)=1 "
                End Select
            Else
                PridatRada = ""
            End If

            ' With ClearOnly the box is left empty and disabled, and no query runs.
            If ClearOnly Then
                cBox.Enabled = False
                Exit Sub
            End If
            ' The blank entry with value -1 is added before the query rows, so it always sits at
            ' index 0.
            cBox.Items.Add(-1, " ")
            ' This list is read from DOPRAVA_CIS_SkupinyDoprav, not from DOPRAVA_CIS_SeznamDoprav
            ' as in ListOfDopravy. Only rows not marked Zakazat are included, sorted by name.
            PrikazSQL = New SqlCommand("SELECT ID, NazevDopravy" & _
            " from DOPRAVA_CIS_SkupinyDoprav with (nolock) " & _
           "where isnull(Zakazat,0)=0 " & PridatRada & _
           " order by NazevDopravy ", Database.Connection)

            Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
            While ReaderSQL.Read
                cBox.Items.Add(ReaderSQL.Item("ID"), Trim(ReaderSQL.Item("NazevDopravy") & ""))
            End While
            Database.Close(ReaderSQL, PrikazSQL)
            ' The blank entry is selected first, so it stays selected when Selected matches
            ' nothing; the search runs only when the query added at least one row.
            cBox.SelectedIndex = 0
            If cBox.Items.Count() > 1 Then
                For I = 0 To cBox.Items.Count() - 1
                    If cBox.Items(I).DataValue = Selected Then
                        cBox.SelectedIndex = I
                        Exit For
                    End If
                Next
            End If
            ' Re-enables a box that an earlier ClearOnly call left disabled.
            If cBox.Items.Count() = 0 Then
                cBox.Enabled = False
            Else
                cBox.Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' Web-form version: the list holds only the query rows, each with the ID as item value and
        ''' the trimmed name as display text.
        ''' </summary>
        Public Shared Sub ListOfDopravniSluzby(ByVal cBox As System.Web.UI.HtmlControls.HtmlSelect, Optional ByVal Selected As Integer = -1, Optional ByVal AddNullValue As Boolean = True, Optional ByVal ClearOnly As Boolean = False, Optional ByVal Vsechny As Boolean = True, Optional ByVal FormaUhrady As FormyUhrady = FormyUhrady.Uhrada_Hotove)
            cBox.Items.Clear()
            Dim PrikazSQL As SqlCommand
            Dim PridatRada As String = ""
            If Vsechny = False Then
                Select Case FormaUhrady
                    Case FormyUhrady.Uhrada_Hotove
                        PridatRada = " AND isnull(Uhrada_Hotove,0)=1 "
                    Case FormyUhrady.Uhrada_Prevodem
                        PridatRada = " AND isnull(Uhrada_Prevodem,0)=1 "
                End Select
            Else
                PridatRada = ""
            End If
            PrikazSQL = New SqlCommand("SELECT ID, NazevDopravy " & _
             "FROM DOPRAVA_CIS_SkupinyDoprav with (nolock) " & _
            "where isnull(Zakazat,0)=0 " & PridatRada & _
            " order by NazevDopravy ", Database.Connection)
            Dim I As Integer
            Dim Polozka As System.Web.UI.WebControls.ListItem
            Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
            While ReaderSQL.Read
                ' The ListItem constructor takes the text first and the value second, so the name
                ' is shown and the ID is stored as the value.
                Polozka = New System.Web.UI.WebControls.ListItem(Trim(ReaderSQL.Item("NazevDopravy") & ""), ReaderSQL.Item("ID"))
                cBox.Items.Add(Polozka)
            End While
            Database.Close(ReaderSQL, PrikazSQL)
            ' The guard keeps an empty list from being given an index; with no rows nothing is
            ' selected.
            If cBox.Items.Count > 0 Then cBox.SelectedIndex = 0
            For I = 0 To cBox.Items.Count() - 1
                ' Item values are strings, so each is converted with CDbl before comparing it with
                ' Selected; the first match is selected and the method ends.
                If CDbl(cBox.Items(I).Value) = Selected Then
                    cBox.SelectedIndex = I
                    Exit Sub
                End If
            Next

        End Sub
        ''' <summary>
        ''' Na zaklade formy uhrady dopravy vraci ID dopravy prirazene k dane dopravni sluzbe
        ''' </summary>
        ''' <param name="IDDopravniSluzba">ID dopravni sluzby</param>
        ''' <param name="FormaUhrady">forma uhrady</param>
        ''' <returns>ID Dopravy
        ''' -1 - chyba
        ''' </returns>
        Public Shared Function DopravakDopravniSluzbe(ByVal IDDopravniSluzba As Integer, ByVal FormaUhrady As FormyUhrady) As Integer
            ' DOPRAVA_Prevodnik maps a pair of transport service and payment form to one transport
            ' ID. The enum is sent as its integer value, so a service 5 paid by Uhrada_Prevodem
            ' looks up ID_DopravniSluzba=5 together with that enum's number.
            Dim PrikazSQL As New SqlClient.SqlCommand( _
            "SELECT         ID_Doprava " & _
            "FROM            DOPRAVA_Prevodnik with (nolock) " & _
            "WHERE          ID_DopravniSluzba=" & IDDopravniSluzba & " AND " & _
            "                        ID_FormaUhrady=" & CInt(FormaUhrady), Database.Connection)
            Dim RetVal As Integer = Val(PrikazSQL.ExecuteScalar & "")
            Database.Close(PrikazSQL)
            ' Only 0 (a missing row, NULL or non-numeric text) maps to -1; a stored negative value
            ' is returned unchanged.
            If RetVal = 0 Then Return -1
            Return RetVal
        End Function
        Public Shared ReadOnly Property NazevDopravy(ByVal IDDoprava As Integer) As String
            Get
                ' Returns the trimmed name, or an empty string when the row is missing or the name
                ' is NULL.
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT NazevDopravy FROM DOPRAVA_CIS_SeznamDoprav with (nolock) where ID=" & IDDoprava, Database.Connection)
                Dim ARet As String = Trim(PrikazSQL.ExecuteScalar & "")
                Database.Close(PrikazSQL)
                Return ARet
            End Get
        End Property
        ''' <summary>
        ''' Dotaz Na Zasilky
        ''' </summary>
        ''' <param name="IDDoprava">ID dopravní společnosti</param>
        ''' <returns>Pokud Dotazovat na carovy kod pak True</returns>
        Public Shared Property DotazNa_CarovyKod(ByVal IDDoprava As Integer) As Boolean
            Get
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT DotazNa_CarovyKod FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                ' True only for a value whose text parses to 1; a missing row or NULL gives False.
                Dim ARet As Boolean = IIf(Val(PrikazSQL.ExecuteScalar & "") = 1, True, False)
                Database.Close(PrikazSQL)
                Return ARet
            End Get
            Set(ByVal value As Boolean)
                ' Written as 1 or 0, the same way as the Rozvoz setter.
                Dim PrikazSQL As New SqlClient.SqlCommand("UPDATE DOPRAVA_CIS_SeznamDoprav SET DotazNa_CarovyKod=" & IIf(value, 1, 0) & "  WHERE ID=" & IDDoprava, Database.Connection)
                PrikazSQL.ExecuteNonQuery()
                Database.Close(PrikazSQL)
            End Set
        End Property
        ''' <summary>
        ''' Collects the reads of Czech Post settings and the fixed-width formatting helpers. Like
        ''' the outer class, it is all Shared and has no fields.
        ''' </summary>
        Public Class CzechPost
            ''' <summary>
            ''' Selects the side that GetCzechPostStringFormated pads; None skips padding, so the
            ''' input is only cut to length.
            ''' </summary>
            Public Enum PaddingString
                None
                Left
                Right
            End Enum
            Public Shared ReadOnly Property GetCzechPostBarCode(ByVal IDDoprava As Integer, ByVal CisloBaliku As String) As String
                Get
                    Dim PrikazSQL As SqlCommand
                    Dim RetVal As String = ""
                    Dim CP_DruhZasilky As String = ""
                    Dim CP_SbernaPosta As String = ""
                    Dim CP_Podavatel As String = ""
                    Dim CP_DruhCarKodu As String = ""
                    Dim KodR As String = ""
                    ' All four barcode parts come from a single row read by one query.
                    PrikazSQL = New SqlCommand("SELECT CP_DruhZasilky, CP_SbernaPosta, CP_Podavatel, CP_DruhCarKodu" & _
                                                    " FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    ' With no row, all four parts stay empty, so the result is just CisloBaliku
                    ' followed by its check digit.
                    If ReaderSQL.Read Then
                        CP_DruhZasilky = Trim(ReaderSQL.Item("CP_DruhZasilky") & "")
                        CP_SbernaPosta = Trim(ReaderSQL.Item("CP_SbernaPosta") & "")
                        CP_Podavatel = Trim(ReaderSQL.Item("CP_Podavatel") & "")
                        CP_DruhCarKodu = Trim(ReaderSQL.Item("CP_DruhCarKodu") & "")
                    End If
                    Database.Close(PrikazSQL)

                    ' Parts are joined in the order CP_DruhZasilky (upper-cased), CP_SbernaPosta,
                    ' CP_Podavatel, then CisloBaliku.
                    KodR = CP_DruhZasilky.ToUpper & CP_SbernaPosta & CP_Podavatel & CisloBaliku
                    ' The check digit is computed over the whole joined prefix, but only that
                    ' prefix's last nine characters count, which are those of CisloBaliku when it
                    ' has at least nine. The digit goes before CP_DruhCarKodu. Example:
                    ' CisloBaliku "123456789" gives digit 4, so the code contains "1234567894"
                    ' followed by CP_DruhCarKodu.
                    KodR = KodR & GetCzechPostControlCharModulo11(KodR) & CP_DruhCarKodu
                    RetVal = KodR
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Returns one check digit from 0 to 9 for the last nine characters of the input. The
            ''' input needs at least nine characters, because for shorter text the Mid start falls
            ''' below 1 and Mid raises an ArgumentException.
            ''' </summary>
            Public Shared Function GetCzechPostControlCharModulo11(ByVal CisloBaliku As String) As Integer
                Dim KodCislo As String = ""
                If CisloBaliku.Length = 9 Then
                    KodCislo = CisloBaliku
                Else
                    ' For longer input, the 1-based start Length - 8 selects the last nine
                    ' characters; for example, a 13-character string yields characters 5 to 13.
                    KodCislo = Mid(CisloBaliku, CisloBaliku.Length - 8, 9)
                End If

                ' Val of a single non-digit character returns 0, so letters or spaces add nothing
                ' to the weighted sum.
                Dim Cislo1 As Integer = Val(Mid(KodCislo, 1, 1))
                Dim Cislo2 As Integer = Val(Mid(KodCislo, 2, 1))
                Dim Cislo3 As Integer = Val(Mid(KodCislo, 3, 1))
                Dim Cislo4 As Integer = Val(Mid(KodCislo, 4, 1))
                Dim Cislo5 As Integer = Val(Mid(KodCislo, 5, 1))
                Dim Cislo6 As Integer = Val(Mid(KodCislo, 6, 1))
                Dim Cislo7 As Integer = Val(Mid(KodCislo, 7, 1))
                Dim Cislo8 As Integer = Val(Mid(KodCislo, 8, 1))
                Dim Cislo9 As Integer = Val(Mid(KodCislo, 9, 1))

                ' Weights 1, 8, 6, 4, 2, 3, 5, 9, 7 apply from left to right. Example for
                ' "123456789": 1+16+18+16+10+18+35+72+63 = 249.
                Dim KodX As Integer = Cislo1 * 1 + Cislo2 * 8 + Cislo3 * 6 + Cislo4 * 4 + Cislo5 * 2 + Cislo6 * 3 + Cislo7 * 5 + Cislo8 * 9 + Cislo9 * 7
                ' For the example, 249 Mod 11 = 7.
                Dim KodY As Integer = KodX Mod 11
                Dim KodZ As Integer
                ' Remainder 0 maps to 5 and remainder 1 maps to 0. Any other remainder r gives 11
                ' - r, so 2..10 become 9..1 and the result is always a single digit. For the
                ' example, 11 - 7 = 4.
                Select Case KodY
                    Case 0
                        KodZ = 5
                    Case 1
                        KodZ = 0
                    Case Else
                        KodZ = 11 - KodY
                End Select
                Return KodZ
            End Function
            ''' <summary>
            ''' Cislo Podavatele
            ''' </summary>
            ''' <param name="IDDoprava">;ID Dopravni slozka</param>
            ''' <returns>Retezec obsahujici identifikacni cislo</returns>
            Public Shared ReadOnly Property GetCzechPostCisloPodavatele(ByVal IDDoprava As Integer) As String
                Get
                    ' Returns the trimmed CP_Podavatel, or an empty string when the row is
                    ' missing; a NULL value also ends up empty through the & "" concatenation.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_Podavatel FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_Podavatel") & "")
                    Else
                        RetVal = ""
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Cislo sberne posty
            ''' </summary>
            ''' <param name="IDDoprava">ID Dopravni slozky</param>
            Public Shared ReadOnly Property GetCzechPostCisloSbernePosty(ByVal IDDoprava As Integer) As String
                Get
                    ' Same pattern as GetCzechPostCisloPodavatele, for CP_SbernaPosta.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_SbernaPosta FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_SbernaPosta") & "")
                    Else
                        RetVal = ""
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Druh carovych kodu
            ''' </summary>
            ''' <param name="IDDoprava">ID dopravy</param>
            ''' <returns>retezec</returns>
            Public Shared ReadOnly Property GetCzechPostDruhCarovehoKodu(ByVal IDDoprava As Integer) As String
                Get
                    ' Same pattern, for CP_DruhCarKodu, the part appended after the check digit in
                    ' GetCzechPostBarCode.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_DruhCarKodu FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_DruhCarKodu") & "")
                    Else
                        RetVal = ""
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Kod sluzeb Prevodem
            ''' </summary>
            ''' <param name="IDDoprava">;ID Dopravni slozky</param>
            Public Shared ReadOnly Property GetCzechPostKodSluzebPrevodem(ByVal IDDoprava As Integer) As String
                Get
                    ' Same pattern, for CP_KodSluzebPrevodem.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_KodSluzebPrevodem FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_KodSluzebPrevodem") & "")
                    Else
                        RetVal = ""
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Kod sluzeb Dobirka
            ''' </summary>
            ''' <param name="IDDoprava">;ID Dopravni slozky</param>
            Public Shared ReadOnly Property GetCzechPostKodSluzebDobirka(ByVal IDDoprava As Integer) As String
                Get
                    ' Same pattern, for CP_KodSluzebDobirka.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_KodSluzebDobirka FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_KodSluzebDobirka") & "")
                    Else
                        RetVal = ""
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Cena prevodem
            ''' </summary>
            ''' <param name="IDDoprava">ID dopravni slozky</param>
            Public Shared ReadOnly Property GetCzechPostVyplatnePrevodem(ByVal IDDoprava As Integer) As Decimal
                Get
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_CenaPrevodem FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As Decimal
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = IIf(IsDBNull(ReaderSQL.Item("CP_CenaPrevodem")), 0, ReaderSQL.Item("CP_CenaPrevodem"))
                    Else
                        ' A missing row or NULL gives 0. Otherwise the column value is converted
                        ' to Decimal, as in the next two getters.
                        RetVal = 0
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' dobirkova castka
            ''' </summary>
            ''' <param name="IDDoprava">ID dopravni slozky</param>
            ''' <returns>decimál</returns>
            Public Shared ReadOnly Property GetCzechPostVyplatneDobirka(ByVal IDDoprava As Integer) As Decimal
                Get
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_CenaDobirka FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As Decimal
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = IIf(IsDBNull(ReaderSQL.Item("CP_CenaDobirka")), 0, ReaderSQL.Item("CP_CenaDobirka"))
                    Else
                        RetVal = 0
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Udana cena - pouzije se v pripadne ze se bude PZ odesilat jako Obycne
            ''' </summary>
            ''' <param name="IDDoprava">ID Doprava</param>
            Public Shared ReadOnly Property GetCzechPostUdanaCena(ByVal IDDoprava As Integer) As Decimal
                Get
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_UdanaCena FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As Decimal
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = IIf(IsDBNull(ReaderSQL.Item("CP_UdanaCena")), 0, ReaderSQL.Item("CP_UdanaCena"))
                    Else
                        RetVal = 0
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' kod sluzby avizo
            ''' </summary>
            ''' <param name="IDDoprava">ID Doprava</param>
            Public Shared ReadOnly Property GetCzechKodSluzbyAvizo(ByVal IDDoprava As Integer) As String
                Get
                    ' When the row exists, returns the trimmed CP_KodAviza, with NULL giving an
                    ' empty string.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT CP_KodAviza FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As String
                    Dim ReaderSQL As SqlDataReader = PrikazSQL.ExecuteReader
                    If ReaderSQL.Read Then
                        RetVal = Trim(ReaderSQL.Item("CP_KodAviza") & "")
                    Else
                        RetVal = 0
                    End If
                    Database.Close(PrikazSQL)
                    Return RetVal
                End Get
            End Property
            ''' <summary>
            ''' Cislo exportu
            ''' </summary>
            ''' <param name="IDDoprava">ID Doprava</param>
            Public Shared ReadOnly Property GetExportNextNumber(ByVal IDDoprava As Integer) As Integer
                Get
                    ' Reads the stored counter, with NULL read as 0, and returns it plus one
                    ' without writing it back. Repeated calls therefore give the same number until
                    ' UpdateExportNumber runs. Example: stored 41 gives 42; a missing row gives 1.
                    Dim PrikazSQL As New SqlClient.SqlCommand("SELECT isnull(CP_PoradiExportu,0) as Poradi FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                    Dim RetVal As Integer = Val(PrikazSQL.ExecuteScalar & "")
                    Database.Close(PrikazSQL)
                    Return RetVal + 1
                End Get
            End Property
            Public Shared Sub UpdateExportNumber(ByVal IDDoprava As Integer)
                ' Reads the current counter again instead of taking a value from the caller, so
                ' the stored value advances by exactly one per call.
                Dim PrikazSQL As New SqlClient.SqlCommand("SELECT isnull(CP_PoradiExportu,0) as Poradi FROM DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, Database.Connection)
                Dim LastNumber As Integer = Val(PrikazSQL.ExecuteScalar & "")
                Database.Close(PrikazSQL)

                ' Example: a stored NULL becomes 1 and a stored 41 becomes 42, matching what
                ' GetExportNextNumber returned before this call.
                PrikazSQL = New SqlCommand("UPDATE DOPRAVA_CIS_SeznamDoprav Set CP_PoradiExportu=" & LastNumber + 1 &
                                          " WHERE ID=" & IDDoprava, Database.Connection)
                PrikazSQL.ExecuteNonQuery()
                Database.Close(PrikazSQL)
            End Sub
            ''' <summary>
            ''' Converts num to a Double with Database.cSysnum, formats it with a VB format string,
            ''' left-pads it to Lenght and forces a dot as the decimal separator.
            ''' </summary>
            Public Shared Function GetCzechPostNumberFormatedToString(ByVal num As String, ByVal FormatValue As String, ByVal Lenght As Integer) As String
                Dim NewValue As Double = Database.cSysnum(num)
                Dim RetVal As String
                ' The decimal separator Format produces follows the current culture. Example: 12.5
                ' with "0.00" and Lenght 8 gives "   12.50" whether the culture uses a comma or a
                ' point.
                RetVal = Format(NewValue, FormatValue)
                ' PadLeft never shortens, so formatted text longer than Lenght is kept whole.
                RetVal = RetVal.PadLeft(Lenght, " ")
                ' The replacement runs after padding, and swapping one character for another keeps
                ' the width unchanged.
                RetVal = RetVal.Replace(",", ".")
                Return RetVal
            End Function
            ''' <summary>
            ''' Pads to MaxLenght on the chosen side, then Mid(…, 1, MaxLenght) cuts anything
            ''' longer, so with padding the result is exactly MaxLenght characters. Example: "ABC",
            ''' 5, Left gives "  ABC"; "ABCDEFG", 5, Right gives "ABCDE". With None, shorter input
            ''' stays short.
            ''' </summary>
            Public Shared Function GetCzechPostStringFormated(ByVal input As String, ByVal MaxLenght As Integer, ByVal PaddingPosition As PaddingString) As String

                ' The enum is compared through its integer value with the PaddingString cases;
                ' None matches neither case and leaves the input unpadded.
                Select Case CInt(PaddingPosition)
                    Case PaddingString.Left
                        input = input.PadLeft(MaxLenght, " ")
                    Case PaddingString.Right
                        input = input.PadRight(MaxLenght, " ")
                End Select
                Dim RetVal As String
                RetVal = Mid(input, 1, MaxLenght)

                Return RetVal

            End Function

            ''' <summary>
            ''' Same as the overload above but pads with PaddingChar; for example, "42", 5, Left,
            ''' "0"c gives "00042".
            ''' </summary>
            Public Shared Function GetCzechPostStringFormated(ByVal input As String, ByVal MaxLenght As Integer, ByVal PaddingPosition As PaddingString, ByVal PaddingChar As Char) As String

                Select Case CInt(PaddingPosition)
                    Case PaddingString.Left
                        input = input.PadLeft(MaxLenght, PaddingChar)
                    Case PaddingString.Right
                        input = input.PadRight(MaxLenght, PaddingChar)
                End Select
                Dim RetVal As String
                RetVal = Mid(input, 1, MaxLenght)

                Return RetVal
            End Function
        End Class

    End Class
End Namespace
