' A form that imports received or issued invoices and credit notes from rows of a data source
' picked in CtlDataSource1, after the user maps source columns to document fields through combo
' boxes. Start locks the controls and runs StartTHR on the calling thread. For each row, StartTHR
' looks up or creates the partner by ICO, parses the dates and amounts, and validates the dates.
' It then calls AddDoklad, which writes the document and any payment. The Started and Stopped
' flags are shared between the button handlers and the loop, and Application.DoEvents inside
' SetProgress lets a Stop click be handled while rows are processed. Rows that fail validation are
' skipped and collected into a log shown at the end.
Imports System.Data.SqlClient
Imports Core.NETCore.Doklady.Prijate
Imports Core.NETCore.Doklady.Vydane

Namespace NETCore.Doklady.Importy
Public Class ImportZavazekPohledavka
    ''' <summary>
    ''' Chooses the document direction in StartTHR: Zavazek creates received (Prijaty) documents,
    ''' Pohledavka creates issued (Vydany) ones.
    ''' </summary>
    Public Enum DruhImportu
        Zavazek = 1
        Pohledavka = 2
    End Enum

    Private Loaded As Boolean = False
    ''' <summary>
    ''' Set once by the constructor and read for every imported row.
    ''' </summary>
    Private iDruhImportu As DruhImportu
    ''' <summary>
    ''' True while the import loop runs; SetTlacitka uses it to lock or unlock the controls, and
    ''' BtnStart uses it to refuse a second start.
    ''' </summary>
    Private Started As Boolean = False
    ''' <summary>
    ''' Set by btnStop and checked at the top of each loop pass, so the row being processed is
    ''' finished before the import stops.
    ''' </summary>
    Private Stopped As Boolean = False

    ''' <summary>
    ''' After the designer setup, hides the progress display and puts the buttons into the idle
    ''' state.
    ''' </summary>
    Public Sub New(ByVal DruhImport As DruhImportu)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        iDruhImportu = DruhImport
        Loaded = True
        SetProgress()
        SetTlacitka()

    End Sub

    ''' <summary>
    ''' Fills all eleven mapping combos with every source column name, used as both key and display
    ''' text. Resetting SelectedIndex to 0 on each pass leaves every combo on the first column, so
    ''' the user has to remap each field before starting.
    ''' </summary>
    Private Sub CtlDataSource1_PopulateColumns(ByVal Cols As Microsoft.VisualBasic.Collection) Handles CtlDataSource1.PopulateColumns
        ' Clearing first keeps a reloaded data source from appending its columns to the previous
        ' list.
        cboNazevPartnera.Items.Clear()
        cboICOPartnera.Items.Clear()
        cboCisloDokladu.Items.Clear()
        cboVariabilniSymbol.Items.Clear()
        cboDatumVystaveni.Items.Clear()
        cboDUZP.Items.Clear()
        cboDatumSplatnosti.Items.Clear()
        cboCastkaBezDPH.Items.Clear()
        cboDPH.Items.Clear()
        cboCastkaCelkem.Items.Clear()
        cboUhrazenaCastka.Items.Clear()

        Dim col As String

        For Each col In Cols
            cboNazevPartnera.Items.Add(col, col)
            cboNazevPartnera.SelectedIndex = 0
            cboICOPartnera.Items.Add(col, col)
            cboICOPartnera.SelectedIndex = 0
            cboCisloDokladu.Items.Add(col, col)
            cboCisloDokladu.SelectedIndex = 0
            cboVariabilniSymbol.Items.Add(col, col)
            cboVariabilniSymbol.SelectedIndex = 0
            cboDatumVystaveni.Items.Add(col, col)
            cboDatumVystaveni.SelectedIndex = 0
            cboDUZP.Items.Add(col, col)
            cboDUZP.SelectedIndex = 0
            cboDatumSplatnosti.Items.Add(col, col)
            cboDatumSplatnosti.SelectedIndex = 0
            cboCastkaBezDPH.Items.Add(col, col)
            cboCastkaBezDPH.SelectedIndex = 0
            cboDPH.Items.Add(col, col)
            cboDPH.SelectedIndex = 0
            cboCastkaCelkem.Items.Add(col, col)
            cboCastkaCelkem.SelectedIndex = 0
            cboUhrazenaCastka.Items.Add(col, col)
            cboUhrazenaCastka.SelectedIndex = 0
        Next

    End Sub

    ''' <summary>
    ''' Started is set before SetTlacitka so the inputs are locked before the loop begins; despite
    ''' its name, StartTHR runs synchronously here.
    ''' </summary>
    Private Sub Start()

        Started = True
        SetTlacitka()
        StartTHR()

    End Sub

    Private Sub StartTHR()

        Dim NazevPartnera As String
        Dim ICOPartnera As String
        Dim CisloDokladu As String
        Dim VariabilniSymbol As String
        Dim DatumVystaveni As Date
        Dim DUZP As Date
        Dim DatumSplatnost As Date
        Dim CastkaBezDPH As Double
        Dim CastkaDPH As Double
        Dim CastkaCelkem As Double
        Dim CastkaUhrada As Double
        Dim c As Integer
        Dim IDKontakt As Integer
        Dim PocetChyb As Integer
        Dim S As String

        ' Defaults that the error message and progress text use if the loop fails before a row is
        ' read.
        NazevPartnera = ""
        IDKontakt = -1
        CisloDokladu = ""
        VariabilniSymbol = ""
        ICOPartnera = ""
        CastkaBezDPH = 0
        CastkaDPH = 0
        CastkaCelkem = 0
        CastkaUhrada = 0
        c = 0
        PocetChyb = 0
        S = ""

        Try

            ' Each Read moves the data source's reader to the next row, and the loop ends when no
            ' rows are left.
            While CtlDataSource1.Data.Read

                ' Both flags are reset so a later Start works; leaving the loop still shows the
                ' error log for the rows processed so far.
                If Stopped = True Then
                    Stopped = False
                    Started = False
                    Exit While
                End If

                ' The selected item's display text is the mapped column name; appending "" turns a
                ' null field into text before Trim.
                NazevPartnera = Trim(CtlDataSource1.Data.Item(cboNazevPartnera.SelectedItem.DisplayText) & "")
                ICOPartnera = Trim(CtlDataSource1.Data.Item(cboICOPartnera.SelectedItem.DisplayText) & "")

                CisloDokladu = Trim(CtlDataSource1.Data.Item(cboCisloDokladu.SelectedItem.DisplayText) & "")
                VariabilniSymbol = Trim(CtlDataSource1.Data.Item(cboVariabilniSymbol.SelectedItem.DisplayText) & "")

                ' A result of -1 is treated as "no partner with this ICO", and a new partner
                ' record is created from the row's name and ICO.
                IDKontakt = Core.NETCore.Partneri.UI.FindByICO(ICOPartnera)

                If IDKontakt = -1 Then
                    IDKontakt = AddPartner(NazevPartnera, ICOPartnera)
                End If

                DatumVystaveni = Core.DateTime.mdDateTime.DateTimeFromString(Trim(CtlDataSource1.Data.Item(cboDatumVystaveni.SelectedItem.DisplayText) & ""))
                DUZP = Core.DateTime.mdDateTime.DateTimeFromString(Trim(CtlDataSource1.Data.Item(cboDUZP.SelectedItem.DisplayText) & ""))
                DatumSplatnost = Core.DateTime.mdDateTime.DateTimeFromString(Trim(CtlDataSource1.Data.Item(cboDatumSplatnosti.SelectedItem.DisplayText) & ""))

                CastkaBezDPH = cSysnum(CtlDataSource1.Data.Item(cboCastkaBezDPH.SelectedItem.DisplayText) & "")
                CastkaCelkem = cSysnum(CtlDataSource1.Data.Item(cboCastkaCelkem.SelectedItem.DisplayText) & "")

                ' DPH comes either from its mapped column or from the difference; for example, a
                ' total of 1210 and a base of 1000 gives a DPH of 210.
                If chkVypocistDPHRozdilem.Checked = False Then
                    CastkaDPH = cSysnum(CtlDataSource1.Data.Item(cboDPH.SelectedItem.DisplayText) & "")
                Else
                    CastkaDPH = CastkaCelkem - CastkaBezDPH
                End If

                CastkaUhrada = cSysnum(CtlDataSource1.Data.Item(cboUhrazenaCastka.SelectedItem.DisplayText) & "")

                ' The issue date and DUZP must both be present and valid, while the due date may
                ' be empty but must be valid if given. Only the first failing check is logged for
                ' a row, and that row is not imported.
                If DatumVystaveni = Nothing Or ValidateDate(DatumVystaveni) = False Then
                    PocetChyb = PocetChyb + 1
                    S = S & "Nepodařilo se určit datum vystavení u dokladu : " & CisloDokladu & " " & NazevPartnera & vbNewLine
                ElseIf DUZP = Nothing Or ValidateDate(DUZP) = False Then
                    PocetChyb = PocetChyb + 1
                    S = S & "Nepodařilo se určit DUZP u dokladu : " & CisloDokladu & " " & NazevPartnera & vbNewLine
                ElseIf DatumSplatnost <> Nothing And ValidateDate(DatumSplatnost) = False Then
                    PocetChyb = PocetChyb + 1
                    S = S & "Neplatný formát datumu splatnosti u dokladu : " & CisloDokladu & " " & NazevPartnera & vbNewLine
                Else

                    ' A negative total becomes a credit note only when the checkbox is ticked;
                    ' otherwise it is imported as an invoice with a negative amount. For example,
                    ' -500 in a Pohledavka import with the box ticked gives an issued Dobropis.
                    Select Case iDruhImportu
                        Case DruhImportu.Zavazek
                            If CastkaCelkem < 0 And chkMinusyJakoDobropis.Checked = True Then
                                AddDoklad(Core.Doklady.Enums.Druhy.Dobropis, Core.Doklady.Enums.Typy.Prijaty, NazevPartnera, IDKontakt, CisloDokladu, VariabilniSymbol, DatumVystaveni, DUZP, DatumSplatnost, CastkaBezDPH, CastkaDPH, CastkaCelkem, CastkaUhrada)
                            Else
                                AddDoklad(Core.Doklady.Enums.Druhy.Faktura, Core.Doklady.Enums.Typy.Prijaty, NazevPartnera, IDKontakt, CisloDokladu, VariabilniSymbol, DatumVystaveni, DUZP, DatumSplatnost, CastkaBezDPH, CastkaDPH, CastkaCelkem, CastkaUhrada)
                            End If
                        Case DruhImportu.Pohledavka
                            If CastkaCelkem < 0 And chkMinusyJakoDobropis.Checked = True Then
                                AddDoklad(Core.Doklady.Enums.Druhy.Dobropis, Core.Doklady.Enums.Typy.Vydany, NazevPartnera, IDKontakt, CisloDokladu, VariabilniSymbol, DatumVystaveni, DUZP, DatumSplatnost, CastkaBezDPH, CastkaDPH, CastkaCelkem, CastkaUhrada)
                            Else
                                AddDoklad(Core.Doklady.Enums.Druhy.Faktura, Core.Doklady.Enums.Typy.Vydany, NazevPartnera, IDKontakt, CisloDokladu, VariabilniSymbol, DatumVystaveni, DUZP, DatumSplatnost, CastkaBezDPH, CastkaDPH, CastkaCelkem, CastkaUhrada)
                            End If
                    End Select

                    ' c is zero-based here, so the first imported row shows "0 z N". Skipped rows
                    ' do not update the display.
                    SetProgress(CtlDataSource1.DataRowsCount, c, "Import dokladů : " & c & " z " & CtlDataSource1.DataRowsCount & "...")
                End If

                ' Counts every row read, including skipped ones, so the catch message points to
                ' the failing row's position.
                c += 1
            End While

            ' Reached on normal end and on Stop: resets the state, hides progress, and unlocks the
            ' controls.
            Started = False
            Stopped = False
            SetProgress()
            Application.DoEvents()
            SetTlacitka()

            ' The log appears only if at least one row failed validation, with the failure count
            ' appended.
            If Trim(S & "").Length > 1 Then
                S = S & vbNewLine & "Počet nenaimportovaných dokladů : " & PocetChyb & " !!!"
                Dim frmLog As New ImportZavazekPohledavkaLog(S)
                frmLog.ShowDialog()
            End If

        Catch ex As Exception
            ' Any exception ends the whole import at row c; documents already written stay in the
            ' database.
            MsgBox("Chyba při importu index(" & c & ") : " & Err.Description.ToString)
            Started = False
            Stopped = False
            SetProgress()
            SetTlacitka()
        End Try

    End Sub

    ''' <summary>
    ''' Accepts only years 1901 to 2499; an empty Date, which has year 1, fails.
    ''' </summary>
    Private Function ValidateDate(dt As Date) As Boolean

        Try
            If dt.Year > 1900 And dt.Year < 2500 Then
                ValidateDate = True
            Else
                ValidateDate = False
            End If
        Catch ex As Exception
            ValidateDate = False
        End Try

    End Function

    ''' <summary>
    ''' NewID supplies a new row ID in System_Kontakty, and the UPDATE then fills that row with the
    ''' name and ICO as parameters, contact type 0, the default country, and the current user as
    ''' creator. Returns the new ID for the document's contact fields.
    ''' </summary>
    Private Function AddPartner(Nazev As String, ICO As String) As Integer

        Dim ID As Integer
        Dim S As String
        ID = NewID("System_Kontakty")
        Dim mySet As New Core.Setting.SettingForLicence

        S = "UPDATE System_Kontakty SET NazevFirmy=@NazevFirmy , ICO=@ICO, TypKontaktu=0, Stat=" & CStr(Core.NETCore.WorldRegions.Country.DefaultCountry) & ", ID_Zavedl=" & Core.CurrentConnection.mdCurrent.User.ID & " WHERE ID=" & ID

        Dim MyCommand As New SqlClient.SqlCommand(S, Database.Connection)
        MyCommand.Parameters.AddWithValue("@NazevFirmy", Nazev)
        MyCommand.Parameters.AddWithValue("@ICO", ICO)
        MyCommand.ExecuteNonQuery()
        Database.Close(MyCommand)

        Return ID

    End Function

    ''' <summary>
    ''' Uses the same pattern as AddPartner: it takes a new DOKLADY ID and then updates that row.
    ''' The partner fills the contact, orderer and recipient columns, and the issue date is used for
    ''' both the creation and document dates. The accounting month and year come from DUZP. Domestic
    ''' and foreign amounts are identical, in the main trading currency with rates of 1, and the
    ''' price type is marked as including DPH.
    ''' </summary>
    Private Sub AddDoklad(DruhDokladu As Core.Doklady.Enums.Druhy, TypDokladu As Core.Doklady.Enums.Typy, NazevPartnera As String, IDKontakt As Integer, CisloDokladu As String, VariabilniSymbol As String, DatumVystaveni As Date, DUZP As Date, DatumSplatnost As Date, CastkaBezDPH As Double, CastkaDPH As Double, CastkaCelkem As Double, CastkaUhrada As Double)

        Dim ID_Doklad As Integer
        Dim S As String

        ID_Doklad = NewID("DOKLADY")
        Dim MyCommand As SqlCommand

        S = "UPDATE     DOKLADY " & _
           "SET        Cislo_Dokladu=@CisloDokladu, " & _
           "           Cislo_Interni=@CisloInterni, " & _
           "           ID_Kontakt=" & IDKontakt & ", " & _
           "           ID_Objednatel=" & IDKontakt & ", " & _
           "           ID_Prijemce=" & IDKontakt & ", " & _
           "           ID_TypDokladu=" & TypDokladu & ", " & _
           "           ID_DruhDokladu=" & DruhDokladu & ", " & _
           "           ID_Uzivatel=" & Core.CurrentConnection.mdCurrent.User.ID & ", " & _
           "           ID_Zarazeni=5, " & _
           "           ID_FormaUhrady=" & Core.Enums.FormyUhrady.Uhrada_Prevodem & ", " & _
           "           VariabilniSymbol=" & MdCore.df.STRING_ExtractNumbers(VariabilniSymbol, False) & ", " & _
           "           Datum_Vytvoreni=" & cSQLDat(DatumVystaveni) & ", " & _
           "           ID_Sklad=" & Core.CurrentConnection.mdCurrent.IDSklad & ", " & _
           "           ID_Stredisko=" & Core.CurrentConnection.mdCurrent.IDStredisko & ", " & _
           "           Datum=" & cSQLDat(DatumVystaveni) & ", " & _
           "           Datum_ZdanPlneni=" & cSQLDat(DUZP) & ", " & _
           "           Datum_Splatnost=" & cSQLDat(DatumSplatnost) & ", " & _
           "           ID_Mena=" & Core.Setting.SettingForMenaKurz.HlavniObchodniMena & ", " & _
           "           ID_Mena_Cizi=" & Core.Setting.SettingForMenaKurz.HlavniObchodniMena & ", " & _
           "           ID_TypCeny=" & Core.Doklady.Enums.TypCeny.VcetneDPH & ", " & _
           "           UCT_Mesic=" & DUZP.Month & ", " & _
           "           UCT_Rok=" & DUZP.Year & ", " & _
           "           Kurz=" & cSQLnum(1) & " , " & _
           "           Kurz_Ucto=" & cSQLnum(1) & " ,  " & _
           "           Je_Zahranicni=0, " & _
           "           Mena='" & Core.NETCore.WorldRegions.Currency.Currency(Core.Setting.SettingForMenaKurz.HlavniObchodniMena).Zkratka & "', " & _
           "           Castka_Zaklad=" & cSQLnum(CastkaBezDPH) & " , " & _
           "           Castka_DPH=" & cSQLnum(CastkaDPH) & " , " & _
           "           Castka_Celkem=" & cSQLnum(CastkaCelkem) & " , " & _
           "           Castka=" & cSQLnum(CastkaCelkem) & " , " & _
           "           Castka_Zaklad_Cizi=" & cSQLnum(CastkaBezDPH) & " , " & _
           "           Castka_DPH_Cizi=" & cSQLnum(CastkaDPH) & " , " & _
           "           Castka_Celkem_Cizi=" & cSQLnum(CastkaCelkem) & " , " & _
           "           Castka_Cizi=" & cSQLnum(CastkaCelkem) & "  " & _
           "FROM       DOKLADY " & _
           "WHERE      ID=" & ID_Doklad

        MyCommand = New SqlClient.SqlCommand(S, Database.Connection)
        MyCommand.Parameters.AddWithValue("@CisloDokladu", CisloDokladu)
        ' The internal number repeats the document number only for received documents; issued ones
        ' get an empty string.
        MyCommand.Parameters.AddWithValue("@CisloInterni", IIf(TypDokladu = Core.Doklady.Enums.Typy.Prijaty, CisloDokladu, ""))
        MyCommand.ExecuteNonQuery()
        Database.Close(MyCommand)

        ' Passes the new document, the partner and the main currency to the supplier or customer
        ' import routine that matches the document direction.
        Select Case TypDokladu
            Case Core.Doklady.Enums.Typy.Prijaty
                Prijate.Doklad.ImportInfoDodavatel(ID_Doklad, IDKontakt, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
            Case Core.Doklady.Enums.Typy.Vydany
                Vydane.Doklad.ImportInfoOdberatel(ID_Doklad, IDKontakt, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
        End Select

        ' A zero paid amount creates no payment. Otherwise the payment is dated on the issue date,
        ' and its direction follows money flow: received invoices and issued credit notes get an
        ' expense document (VydajovyDoklad), while issued invoices and received credit notes get
        ' an income document (PrijmovyDoklad).
        If CastkaUhrada <> 0 Then
            Select Case TypDokladu
                Case Core.Doklady.Enums.Typy.Prijaty
                    If DruhDokladu = Core.Doklady.Enums.Druhy.Faktura Then
                        Core.Uhrady.Uhrada.AddNew(DatumVystaveni, Core.Uhrady.ZpusobyUhrady.VydajovyDoklad, ID_Doklad, CastkaUhrada, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
                    Else
                        Core.Uhrady.Uhrada.AddNew(DatumVystaveni, Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad, ID_Doklad, CastkaUhrada, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
                    End If
                Case Core.Doklady.Enums.Typy.Vydany
                    If DruhDokladu = Core.Doklady.Enums.Druhy.Faktura Then
                        Core.Uhrady.Uhrada.AddNew(DatumVystaveni, Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad, ID_Doklad, CastkaUhrada, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
                    Else
                        Core.Uhrady.Uhrada.AddNew(DatumVystaveni, Core.Uhrady.ZpusobyUhrady.VydajovyDoklad, ID_Doklad, CastkaUhrada, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The no-argument overload hides the progress bar and label; the overload below shows and
    ''' updates them.
    ''' </summary>
    Private Sub SetProgress()

        UltraProgressBar1.Visible = False
        lblImportInfo.Visible = False

    End Sub

    ''' <summary>
    ''' DoEvents repaints the form and processes pending clicks, which is the only way btnStop can
    ''' act during the synchronous loop.
    ''' </summary>
    Private Sub SetProgress(Max As Integer, Value As Integer, Text As String)

        UltraProgressBar1.Visible = True
        lblImportInfo.Visible = True
        lblImportInfo.Text = Text
        UltraProgressBar1.Maximum = Max
        UltraProgressBar1.Value = Value
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The Started check ignores clicks while an import is already running.
    ''' </summary>
    Private Sub BtnControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click

        If Started = False Then
            Start()
        End If

    End Sub

    ''' <summary>
    ''' Only raises the flag; the loop reacts when it next checks it.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click

        Stopped = True

    End Sub

    ''' <summary>
    ''' Running disables Start, Cancel, the data source and the mapping group, and enables only
    ''' Stop. cboDPH is disabled whenever DPH is computed as a difference, because its column is not
    ''' read then.
    ''' </summary>
    Private Sub SetTlacitka()

        If Started = True Then
            BtnStart.Enabled = False
            btnCancel.Enabled = False
            CtlDataSource1.Enabled = False
            gbImportedData.Enabled = False
            btnStop.Enabled = True
        Else
            BtnStart.Enabled = True
            btnCancel.Enabled = True
            CtlDataSource1.Enabled = True
            gbImportedData.Enabled = True
            btnStop.Enabled = False
        End If

        If chkVypocistDPHRozdilem.Checked = True Then
            cboDPH.Enabled = False
        Else
            cboDPH.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Cancel is disabled during an import, so the form can close only when idle.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Refreshes the controls so cboDPH follows the checkbox immediately.
    ''' </summary>
    Private Sub chkVypocistDPHRozdilem_CheckedChanged(sender As Object, e As EventArgs) Handles chkVypocistDPHRozdilem.CheckedChanged

        SetTlacitka()

    End Sub

End Class
End Namespace
