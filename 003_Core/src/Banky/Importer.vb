' Used by its caller (CoreOld.TASK_ImportBankovnichVypisuGemini, the scheduled task
' "IMPBANKVPGEM": New Core.Banky.Importer().Import_Gemini(Params, False)): imports bank statements
' in the "Gemini" format into the statement lines, BANKA_Vypisy_Polozky (read by Banky.UI.Sparovat,
' Banka.BankovniDoklad, Banky.MovementValidator, Ucty and Add_Uhrada), then lets the bank's pairing
' run (Banky.Services.PairCustomers / PairPayments).
'
' Params is a statement file or a folder of statement files; empty means the folder set for bank
' statements (Setting.SettingForBankaPokladnaUhrady.AdresarProBankovniVypisy, SET_ID 4). Files are
' left where they are: a run imports only the movements not there yet, so a folder can be read by the
' task again and again.
'
' The layout of the Gemini format is not in the code, so this reads the plainest line-based form of
' a statement: one movement per line, fields separated by ";" (or by tabs when a line has no ";"):
'   1 statement number (Cislo)            2 own account (CisloUctu, e.g. 2400123456/2010)
'   3 statement date (Datum)              4 movement date (Datum_Splatnost)
'   5 amount, signed: + credit, - debit (Castka; "," or "." as decimal mark, spaces allowed)
'   6 variable symbol (VarSymbol)         7 bank's reference of the movement (RefCisloiBanky)
'   8 counter account (CisloUctu_Protistrany)                   9 text (Banka_Text)
' Fields 6 to 9 may be missing or empty; an empty statement date takes the movement date. Dates are
' d.M.yyyy, yyyy-MM-dd, ddMMyy or ddMMyyyy. Empty lines and lines starting with "#" are skipped, and
' so is a first line whose amount is not a number (a column header). Files are read as UTF-8 when
' they are valid UTF-8, otherwise as Windows-1250.
'
' A movement is there already when a line with its bank reference exists (MovementValidator), or,
' without a reference, when a line stored before this run has the same own account, movement date,
' amount and variable symbol. The movement's currency is that of our own account (GLOBAL_BankovniUcty)
' and its partner the one whose account is the counter account (SYSTEM_Kontakty_CislaUctu).
' A line that can't be read is left out and written to the event log with its file and line number.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Banky
    Public Class Importer

        Private Shared ReadOnly FormatyData As String() = {"d.M.yyyy", "d.M.yy", "yyyy-MM-dd", "ddMMyyyy", "ddMMyy", "d.M.yyyy H:mm:ss", "d.M.yyyy H:mm"}

        ' movements stored, movements there already, and lines that could not be read, in this run
        Private Importovano As Integer = 0
        Private Preskoceno As Integer = 0
        Private Chybne As Integer = 0

        ''' <summary>
        ''' Imports the statement file or the folder's statement files (see the file's header) and
        ''' returns the number of movements stored. ShowProgress shows the main window's progress bar.
        ''' A missing file or folder throws (the scheduled task reports it).
        ''' </summary>
        Public Function Import_Gemini(ByVal Params As String, ByVal ShowProgress As Boolean) As Integer
            Importovano = 0
            Preskoceno = 0
            Chybne = 0

            Dim Cesta As String = (Params & "").Trim.Trim(""""c)
            If Cesta.Length = 0 Then Cesta = (Setting.SettingForBankaPokladnaUhrady.AdresarProBankovniVypisy & "").Trim
            If Cesta.Length = 0 Then Throw New ArgumentException("Není zadán soubor ani nastaven adresář bankovních výpisů.")

            Dim Soubory As New List(Of String)
            If Directory.Exists(Cesta) Then
                Soubory.AddRange(Directory.GetFiles(Cesta))
                Soubory.Sort(StringComparer.Ordinal)
            ElseIf File.Exists(Cesta) Then
                Soubory.Add(Cesta)
            Else
                Throw New FileNotFoundException("Bankovní výpis nenalezen: " & Cesta, Cesta)
            End If

            ' lines without a bank reference are compared only with the lines stored before this run,
            ' so two equal movements of one statement both come in
            Dim MaxIDPred As Integer = CInt(Val(Scalar("SELECT isnull(Max(ID),0) FROM BANKA_Vypisy_Polozky", Nothing) & ""))

            Try
                For i As Integer = 0 To Soubory.Count - 1
                    If ShowProgress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(Soubory.Count, i + 1, "Import bankovních výpisů: " & Path.GetFileName(Soubory(i)))
                    ImportSouboru(Soubory(i), MaxIDPred)
                Next
            Finally
                If ShowProgress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            End Try

            If Importovano > 0 Then
                Dim Chyba As String = Services.PairCustomers(ShowProgress)
                If Chyba.Length > 0 Then Zapsat("Import bankovních výpisů: připojení kontaktů: " & Chyba)
                Chyba = Services.PairPayments(ShowProgress)
                If Chyba.Length > 0 Then Zapsat("Import bankovních výpisů: párování úhrad: " & Chyba)
            End If
            Zapsat("Import bankovních výpisů (" & Cesta & "): uloženo " & Importovano & ", již importováno " & Preskoceno & ", chybných řádků " & Chybne & ".")
            Return Importovano
        End Function

        Private Sub ImportSouboru(ByVal Soubor As String, ByVal MaxIDPred As Integer)
            Dim Radky As String() = CtiRadky(Soubor)
            Dim PrvniDatovy As Boolean = True
            For n As Integer = 0 To Radky.Length - 1
                Dim Radek As String = Radky(n).Trim
                If Radek.Length = 0 OrElse Radek.StartsWith("#") Then Continue For
                Dim Pole As String() = If(Radek.Contains(";"), Radek.Split(";"c), Radek.Split(ControlChars.Tab))
                For p As Integer = 0 To Pole.Length - 1
                    Pole(p) = Pole(p).Trim.Trim(""""c).Trim
                Next
                Dim Prvni As Boolean = PrvniDatovy
                PrvniDatovy = False

                Dim Castka As Double
                If Pole.Length < 5 OrElse Not CtiCastku(Pole(4), Castka) Then
                    ' a first line whose amount is no number is the column header
                    If Prvni AndAlso Pole.Length >= 5 Then Continue For
                    Chyba(Soubor, n + 1, "chybí pole nebo částka")
                    Continue For
                End If
                Dim DatumPohybu, DatumVypisu As Date
                If Not CtiDatum(Pole(3), DatumPohybu) Then
                    Chyba(Soubor, n + 1, "neplatné datum pohybu '" & Pole(3) & "'")
                    Continue For
                End If
                If Pole(2).Length = 0 Then
                    DatumVypisu = DatumPohybu
                ElseIf Not CtiDatum(Pole(2), DatumVypisu) Then
                    Chyba(Soubor, n + 1, "neplatné datum výpisu '" & Pole(2) & "'")
                    Continue For
                End If
                Dim Ucet As String = Pole(1).Replace(" ", "")
                If Ucet.Length = 0 Then
                    Chyba(Soubor, n + 1, "chybí číslo účtu")
                    Continue For
                End If
                Dim VarSymbol As String = Pole_(Pole, 5).Replace(" ", "")
                Dim Reference As String = Pole_(Pole, 6)
                Dim Protiucet As String = Pole_(Pole, 7).Replace(" ", "")
                Dim Text As String = Pole_(Pole, 8)
                If VarSymbol.Length > 0 AndAlso Not VarSymbol.All(Function(c) Char.IsDigit(c)) Then
                    Chyba(Soubor, n + 1, "neplatný variabilní symbol '" & VarSymbol & "'")
                    Continue For
                End If

                If JizImportovano(Reference, Ucet, DatumPohybu, Castka, VarSymbol, MaxIDPred) Then
                    Preskoceno += 1
                    Continue For
                End If

                Ulozit(Left(Pole(0), 50), Left(Ucet, 50), Left(Reference, 50), Left(VarSymbol, 20), DatumVypisu, DatumPohybu, Castka, Left(Protiucet, 50), Left(Text, 255))
                Importovano += 1
            Next
        End Sub

        Private Function JizImportovano(ByVal Reference As String, ByVal Ucet As String, ByVal Datum As Date, ByVal Castka As Double, ByVal VarSymbol As String, ByVal MaxIDPred As Integer) As Boolean
            If Reference.Length > 0 Then
                Return MovementValidator.ValidateMovement(Reference) = Enums.MovementValidatorResult.Exist
            End If
            Dim p As New Dictionary(Of String, Object) From {{"@Ucet", Ucet}, {"@Datum", Datum.Date}, {"@Castka", Castka}, {"@VS", VarSymbol}, {"@MaxID", MaxIDPred}}
            Return Val(Scalar("SELECT count(*) FROM BANKA_Vypisy_Polozky WHERE ID<=@MaxID AND CisloUctu=@Ucet AND Datum_Splatnost=@Datum AND Castka=@Castka AND isnull(VarSymbol,'')=@VS", p) & "") > 0
        End Function

        Private Sub Ulozit(ByVal Cislo As String, ByVal Ucet As String, ByVal Reference As String, ByVal VarSymbol As String, ByVal DatumVypisu As Date, ByVal DatumPohybu As Date, ByVal Castka As Double, ByVal Protiucet As String, ByVal Text As String)
            ' the currency of our own account the movement was booked on, -1 when the account is not ours
            Dim IDMena As Object = Scalar("SELECT TOP 1 ID_Mena FROM GLOBAL_BankovniUcty WHERE CisloUctu_System=@Ucet OR CisloUctu=@Ucet ORDER BY ID", New Dictionary(Of String, Object) From {{"@Ucet", Ucet}})
            Dim IDKontakt As Object = Nothing
            If Protiucet.Length > 0 Then
                IDKontakt = Scalar("SELECT TOP 1 SYSTEM_Kontakty_CislaUctu.KontaktID FROM SYSTEM_Kontakty_CislaUctu JOIN SYSTEM_Kontakty ON SYSTEM_Kontakty.ID=SYSTEM_Kontakty_CislaUctu.KontaktID " &
                                   "WHERE replace(SYSTEM_Kontakty_CislaUctu.CisloUctu_Text,' ','')=@Ucet AND isnull(SYSTEM_Kontakty.Je_Provozovna,0)=0 ORDER BY SYSTEM_Kontakty_CislaUctu.ID", New Dictionary(Of String, Object) From {{"@Ucet", Protiucet}})
            End If

            Dim ID As Integer = NETCore.Database.NewID("BANKA_Vypisy_Polozky")
            If ID < 1 Then Throw New Exception("Nelze založit řádek bankovního výpisu.")
            Dim cmd As New SqlCommand("UPDATE BANKA_Vypisy_Polozky SET Cislo=@Cislo, CisloUctu=@Ucet, RefCisloiBanky=@Ref, VarSymbol=@VS, Datum=@Datum, Datum_Splatnost=@DatumSpl, " &
                                      "Castka=@Castka, Castka_Cizi=0, ID_Mena=@IDMena, ID_Kontakt=@IDKontakt, CisloUctu_Protistrany=@Protiucet, Banka_Text=@Text WHERE ID=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Cislo", Cislo)
            cmd.Parameters.AddWithValue("@Ucet", Ucet)
            cmd.Parameters.AddWithValue("@Ref", Reference)
            cmd.Parameters.AddWithValue("@VS", VarSymbol)
            cmd.Parameters.AddWithValue("@Datum", DatumVypisu)
            cmd.Parameters.AddWithValue("@DatumSpl", DatumPohybu)
            cmd.Parameters.AddWithValue("@Castka", Castka)
            cmd.Parameters.AddWithValue("@IDMena", CInt(If(IDMena Is Nothing, -1, Val(IDMena & ""))))
            cmd.Parameters.AddWithValue("@IDKontakt", CInt(If(IDKontakt Is Nothing, -1, Val(IDKontakt & ""))))
            cmd.Parameters.AddWithValue("@Protiucet", Protiucet)
            cmd.Parameters.AddWithValue("@Text", Text)
            cmd.Parameters.AddWithValue("@ID", ID)
            Try
                cmd.ExecuteNonQuery()
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Sub

#Region "Reading"
        Private Shared Function CtiRadky(ByVal Soubor As String) As String()
            Dim Data As Byte() = File.ReadAllBytes(Soubor)
            Dim Text As String
            Try
                Text = New UTF8Encoding(False, True).GetString(Data)
                If Text.Length > 0 AndAlso Text(0) = ChrW(&HFEFF) Then Text = Text.Substring(1)
            Catch ex As DecoderFallbackException
                Text = Encoding.GetEncoding(1250).GetString(Data)
            End Try
            Return Text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
        End Function

        Private Shared Function Pole_(ByVal Pole As String(), ByVal Index As Integer) As String
            If Index < Pole.Length Then Return Pole(Index)
            Return ""
        End Function

        Private Shared Function CtiCastku(ByVal Text As String, ByRef Castka As Double) As Boolean
            Dim t As String = Text.Replace(" ", "").Replace(ChrW(160), "").Replace(",", ".")
            If t.StartsWith("+") Then t = t.Substring(1)
            If t.Length = 0 Then Return False
            Return Double.TryParse(t, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, Castka)
        End Function

        Private Shared Function CtiDatum(ByVal Text As String, ByRef Datum As Date) As Boolean
            Return Date.TryParseExact(Text, FormatyData, CultureInfo.InvariantCulture, DateTimeStyles.None, Datum)
        End Function
#End Region

#Region "Support"
        Private Shared Function Scalar(ByVal SQL As String, ByVal Parametry As Dictionary(Of String, Object)) As Object
            Dim cmd As New SqlCommand(SQL, NETCore.Database.Connection)
            If Parametry IsNot Nothing Then
                For Each p As KeyValuePair(Of String, Object) In Parametry
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
            End If
            Try
                Dim o As Object = cmd.ExecuteScalar
                If o Is Nothing OrElse IsDBNull(o) Then Return Nothing
                Return o
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Function

        Private Sub Chyba(ByVal Soubor As String, ByVal Radek As Integer, ByVal Popis As String)
            Chybne += 1
            Zapsat("Import bankovních výpisů: " & Path.GetFileName(Soubor) & ", řádek " & Radek & ": " & Popis & " - řádek vynechán.")
        End Sub

        Private Shared Sub Zapsat(ByVal Text As String)
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, Text)
        End Sub
#End Region

    End Class
End Namespace
