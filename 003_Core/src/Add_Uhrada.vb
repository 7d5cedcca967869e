''' <summary>
''' Edits one row of DOKLADY_Uhrady, which is a payment applied to the document shown in AX_Doklad1.
''' The constructor first reads the row with Nacist, then locks controls by mode, supervisor flag
''' and locked period in SetLockState, then checks the modify permission. Only after that does it
''' set Loaded, so handlers guarded by Loaded ignore the values filled in during loading. In new
''' mode, Nacist prefills the amount from a linked bank or cash document, capped by the document's
''' remaining unpaid amount, and then derives the currency list, the rate (Meny) and the
''' home-currency amount (Prepocet). Closing with OK validates and saves through Ulozit and keeps
''' the form open if the save fails. Any other close in new mode deletes the row, because the row
''' already exists before the form opens.
''' </summary>
Public Class Add_Uhrada
    '1. uhrada bez dokladu ( BankovniPrevod,PokladniDoklad)
    Private iID As Integer = -1 'ID v DB
    ''' <summary>
    ''' Stays False while the constructor fills the controls, so the guarded ValueChanged handlers
    ''' skip Meny and Prepocet until loading is finished.
    ''' </summary>
    Private Loaded As Boolean = False 'naciti polozky
    ''' <summary>
    ''' True while the row is still a new, unsaved payment. Ulozit clears it after a successful
    ''' save, so a later cancel no longer deletes the row.
    ''' </summary>
    Private AddNewMode As Boolean = False 'Pridavam novy zaznam
    Private iReadOnly As Boolean = False

    ''' <summary>
    ''' Payment type read from ID_Uhrada_Typ. It chooses the source table in NacistInfoUhrady, the
    ''' source service used for defaults and currency, and the window opened by BtnVazba.
    ''' </summary>
    Private iIDTypUhrady As Uhrady.ZpusobyUhrady = Uhrady.ZpusobyUhrady.neni_
    ''' <summary>
    ''' ID of the payment's source record (bank statement item, cash document or other document)
    ''' from ID_Uhrada. Values below 1 mean no source, which disables BtnVazba and skips the default
    ''' amounts.
    ''' </summary>
    Private iIDUhrady As Integer = -1
    ''' <summary>
    ''' Result of the last Ulozit call. Add_Uhrada_Closing reads it to cancel the close when the
    ''' save threw.
    ''' </summary>
    Private iUlozeno As Boolean = False 'posledni ulozeni probehlo


    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.AddNewMode = AddNewMode
        iID = ID
        ' Nacist must run before SetLockState, because the period lock is checked against
        ' DT_Uhrada.Value, which Nacist sets from the stored date or the source date.
        Nacist() 'informace o uhrade
        SetLockState() 'nastaví uzamknutí úhrady ohledně období
        If AddNewMode = False Then
            'Oprávnění MODIFY
            If Uzivatele.Opravneni.OveritOpravneni(464, False) = False Then
                InfoLabel1.InfoType = InfoLabel.InfoLabelType.LOCK
                InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:41#>"), 0)
                Me.Add_Uhrada_Fill_Panel.Enabled = False
                BtnOK.Enabled = False
            End If
        Else
            'novy zaznam pokud  cas nastav nastav na aktualni cas
            'u novych se nebere v uvahu, uzamcene obdodi
            If iIDUhrady < 1 Then DT_Uhrada.Value = Now
        End If
        ' Set last so that the Meny and Prepocet calls in Nacist are not repeated by guarded
        ' events that fire while the controls are being filled.
        Me.Loaded = True
    End Sub
    Private Sub SetLockState()
        ' New payments and supervisors skip the period lock entirely, and the date and payment
        ' form stay editable for them.
        If Me.AddNewMode = True Or CurrentConnection.mdCurrent.User.IsSupervisor Then
            Me.DT_Uhrada.ReadOnly = False
            Me.CboFormaUhrady.ReadOnly = False
        Else
            ' For other users, a payment dated in a locked period gets its amount, rate, currency,
            ' form, date and document all read-only.
            If Periody.Overovani.Uzamceno(Me.DT_Uhrada.Value) = True Then
                'nastavit jako readonly
                iReadOnly = True
                Me.InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:42#>"), Me.Height)
                Me.nmCastkaUhrady.ReadOnly = True
                Me.nmKurz.ReadOnly = True
                Me.CboMena.ReadOnly = True
                Me.CboFormaUhrady.ReadOnly = True
                Me.DT_Uhrada.ReadOnly = True
                Me.AX_Doklad1.IsReadOnly = True
            Else
                'Je povolene
                iReadOnly = False
                Me.nmCastkaUhrady.ReadOnly = False
                Me.nmKurz.ReadOnly = False
                Me.CboMena.ReadOnly = False
                Me.CboFormaUhrady.ReadOnly = False
                Me.DT_Uhrada.ReadOnly = False
                Me.AX_Doklad1.IsReadOnly = False

            End If
            ' After either branch, an existing payment of a non-supervisor ends with date and
            ' payment form read-only, so only amount, rate, currency and note can change there.
            Me.DT_Uhrada.ReadOnly = True
            'nejde nachazet Uhrady pro existujici doklady!
            Me.CboFormaUhrady.ReadOnly = True
        End If
    End Sub

#Region "Databaze"
    Private Sub Nacist()
        Dim Command As SqlClient.SqlCommand = Nothing
        Dim Reader As SqlClient.SqlDataReader = Nothing
        Try
            ' Reads the payment row by key. If no row matches, the controls keep their designer
            ' values and only SetTlacitka runs.
            Command = New SqlClient.SqlCommand("SELECT * from DOKLADY_Uhrady where ID=" & iID, Core.NETCore.Database.Connection)
            Reader = Command.ExecuteReader
            If Reader.Read() = True Then

                ' Appending an empty string before Val turns a DBNull field into 0 instead of
                ' throwing. The same idiom is used for every numeric column below.
                Me.iIDTypUhrady = Val(Reader("ID_Uhrada_Typ") & "")
                Me.iIDUhrady = Val(Reader("ID_Uhrada") & "")

                Me.AX_Doklad1.IDDoklad = Val(Reader("ID_Doklad") & "")
                'nacteni forem uhrady
                MdCore.df.dg_DB_Seznam("DOKLADY_Uhrady_Typy", Me.CboFormaUhrady, 1, Val(Reader("ID_Uhrada_Typ") & ""), False, " ", False)
                If Me.AddNewMode = True Then
                    ' A new payment with no document lets the user pick one through GetDoklad. If
                    ' the pick still leaves a negative ID, the form sets Cancel and hides.
                    If Me.AX_Doklad1.IDDoklad < 1 Then
                        Me.AX_Doklad1.GetDoklad()
                        If Me.AX_Doklad1.IDDoklad < 0 Then
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Hide()
                        ElseIf iIDUhrady > 0 Then
                            Dim Castka As Double = 0
                            Dim CastkaUhrady As Double = 0
                            Dim IDMena As Integer = -1
                            Dim Datum As Date = Now

                            'default stav na plnou castku nyni Neuradeno
                            Select Case Me.iIDTypUhrady

                                Case Uhrady.ZpusobyUhrady.PrijmovyDoklad
                                    Castka = NETCore.Pokladna.PokladniDoklad.Castka(iIDUhrady)
                                    CastkaUhrady = NETCore.Pokladna.PokladniDoklad.Castka(iIDUhrady)
                                    IDMena = NETCore.Pokladna.PokladniDoklad.IDMena(iIDUhrady)
                                    Datum = NETCore.Pokladna.PokladniDoklad.DatumVystaveni(iIDUhrady)

                                Case Uhrady.ZpusobyUhrady.VydajovyDoklad
                                    ' For an expense cash document the amount is negated, so it
                                    ' counts as an outgoing payment in the comparisons below.
                                    Castka = NETCore.Pokladna.PokladniDoklad.Castka(iIDUhrady) * -1
                                    CastkaUhrady = NETCore.Pokladna.PokladniDoklad.Castka(iIDUhrady)
                                    IDMena = NETCore.Pokladna.PokladniDoklad.IDMena(iIDUhrady)
                                    Datum = NETCore.Pokladna.PokladniDoklad.DatumVystaveni(iIDUhrady)

                                Case Uhrady.ZpusobyUhrady.BankovniPrevod
                                    Castka = NETCore.Banka.BankovniDoklad.Castka(iIDUhrady)
                                    CastkaUhrady = NETCore.Banka.BankovniDoklad.Castka(iIDUhrady)
                                    IDMena = NETCore.Banka.BankovniDoklad.IDMena(iIDUhrady)
                                    Datum = NETCore.Banka.BankovniDoklad.DatumVystaveni(iIDUhrady)

                            End Select
                            ' On a received document the sign flips once more. For example, an
                            ' expense document of 500 gives -500 above and then 500 here.
                            If NETCore.Doklady.UniversalController.Typ(Me.AX_Doklad1.IDDoklad) = Doklady.Enums.Typy.Prijaty Then
                                Castka = Castka * -1
                            End If

                            'Nastaveni Zbyvajiciho co zbyva zaplatit !
                            Dim CastkaDokladu As NETCore.Doklady.UniversalController.CastkaDokladu = NETCore.Doklady.UniversalController.Castka(Me.AX_Doklad1.IDDoklad)
                            Me.DT_Uhrada.Value = Datum
                            ' Both values negative: the one nearer zero is kept. For example, a
                            ' payment of -300 against -200 still to pay fills -200.
                            If Castka < 0 And CastkaDokladu.Castka_ZbyvaUhradit_Cizi < 0 Then
                                'Category: zaporny doklad kladna uhrada (zaporna platba dokladu)
                                If CastkaDokladu.Castka_ZbyvaUhradit_Cizi <= Castka Then
                                    Me.nmCastkaUhrady.Value = Castka
                                ElseIf CastkaDokladu.Castka_ZbyvaUhradit_Cizi > Castka Then
                                    Me.nmCastkaUhrady.Value = CastkaDokladu.Castka_ZbyvaUhradit_Cizi
                                End If
                            Else
                                'Category kladny doklad a zaporna uhrada (zapornata platba dokaldu) 
                                'Category kladny doklad a kladna uhrada
                                If CastkaDokladu.Castka_ZbyvaUhradit_Cizi >= Castka Then
                                    Me.nmCastkaUhrady.Value = Castka
                                ElseIf CastkaDokladu.Castka_ZbyvaUhradit_Cizi < Castka Then
                                    Me.nmCastkaUhrady.Value = CastkaDokladu.Castka_ZbyvaUhradit_Cizi
                                End If
                            End If
                        End If
                    End If
                    ' The label shows the document's home currency. Its Tag keeps the currency ID,
                    ' which Ulozit writes as ID_Mena and ValidateForm compares with the chosen
                    ' currency.
                    Me.LblMena1.Text = NETCore.WorldRegions.Currency.Currency(NETCore.Doklady.UniversalController.Castka(Me.AX_Doklad1.IDDoklad).IDMena).Zkratka
                    Me.LblMena1.Tag = NETCore.Doklady.UniversalController.Castka(Me.AX_Doklad1.IDDoklad).IDMena
                    ' Preselects the document's foreign currency, unless NacistMeny prefers the
                    ' source payment's currency in new mode.
                    Me.NacistMeny(NETCore.Doklady.UniversalController.Castka(Me.AX_Doklad1.IDDoklad).IDMenaCizi, Me.AX_Doklad1.IDDoklad)
                    Me.LblUzivatel.Text = CurrentConnection.mdCurrent.User.UserName
                    ' Meny must run before Prepocet, because Prepocet multiplies by the rate that
                    ' Meny loads for the chosen currency and date.
                    Meny()
                    Prepocet()
                Else

                    ' An existing row shows its stored currency, rate, date, user and both amounts
                    ' instead of recalculating them.
                    Me.LblMena1.Text = NETCore.Ciselniky.Ciselnik.GetItem(Val(Reader("ID_Mena") & ""), 2)
                    Me.LblMena1.Tag = Val(Reader("ID_Mena") & "")
                    Me.NacistMeny(Val(Reader("ID_Mena_Cizi") & ""), Val(Reader("ID_Doklad") & ""))
                    ' cSysnum turns the stored text into a number. Appending an empty string first
                    ' makes a DBNull column become empty text.
                    Me.nmKurz.Value = NETCore.Database.cSysnum(Reader("Kurz") & "")
                    Me.DT_Uhrada.Value = Reader("Datum")
                    Me.LblUzivatel.Text = Uzivatele.Uzivatel.JmenoUzivatele(Val(Reader("ID_Uzivatel") & ""), "")
                    Me.nmCastka.Value = NETCore.Database.cSysnum(Reader("Castka") & "")
                    Me.nmCastkaUhrady.Value = NETCore.Database.cSysnum(Reader("Castka_Cizi") & "")
                End If
                Me.TxtPoznamka.Text = Trim(Reader("Poznamka") & "")
                ' Fills the labels that describe the linked source. A type not listed here leaves
                ' those labels unchanged.
                Select Case iIDTypUhrady
                    Case Uhrady.ZpusobyUhrady.BankovniPrevod
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.BankovniPrevod)
                    Case Uhrady.ZpusobyUhrady.PrijmovyDoklad
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.PrijmovyDoklad)
                    Case Uhrady.ZpusobyUhrady.VydajovyDoklad
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.VydajovyDoklad)
                    Case Uhrady.ZpusobyUhrady.Zapocet
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.Zapocet)
                    Case Uhrady.ZpusobyUhrady.Factoring
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.Factoring)
                    Case Uhrady.ZpusobyUhrady.BalikPohledavek
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.BalikPohledavek)
                    Case Uhrady.ZpusobyUhrady.VyuctovaniVymahaniPohledavek
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.VyuctovaniVymahaniPohledavek)
                    Case Uhrady.ZpusobyUhrady.Uver
                        Me.NacistInfoUhrady(Val(Reader("ID_Uhrada") & ""), Uhrady.ZpusobyUhrady.Uver)
                End Select
            End If
            ' The reader is closed before SetTlacitka, and only on the success path. The Catch
            ' closes it again if the error happened after the command was created.
            NETCore.Database.Close(Reader, Command)
            Me.SetTlacitka()
        Catch ex As Exception
            If Command IsNot Nothing Then NETCore.Database.Close(Reader, Command)
            ' Errors are not rethrown. In the Events interface they go to the event list,
            ' otherwise to a message box. NacistMeny and Ulozit report errors the same way.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString)
            Else
                MsgBox("Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Always runs an UPDATE and never an INSERT, so the DOKLADY_Uhrady row with ID iID must
    ''' already exist, including in new mode. ID_Mena_Uhrady and ID_Mena_Cizi both get the selected
    ''' currency, and Castka_Cizi and Castka_Uhrady both get the entered amount. User, payment type
    ''' and ID_Uhrada_Druh are written only in new mode. Errors are reported here and not returned,
    ''' so Add_Uhrada_Closing checks iUlozeno and keeps the form open after a failed save.
    ''' </summary>
    Public Sub Ulozit()
        ' Reset first, so that an exception in the Try leaves iUlozeno False.
        iUlozeno = False
        Try
            ' All values except the note are concatenated into the SQL text. The IIf parts add
            ' user, type and ID_Uhrada_Druh only while AddNewMode is True.
            Dim Cmd As New SqlClient.SqlCommand("UPDATE     DOKLADY_Uhrady " & _
                                                "SET        ID_Mena_Uhrady=" & Me.CboMena.SelectedItem.DataValue & ", " & _
                                                "           ID_Mena=" & Val(Me.LblMena1.Tag & "") & ", " & _
                                                "           ID_Mena_Cizi=" & Me.CboMena.SelectedItem.DataValue & ", " & _
                                                "           Castka=" & NETCore.Database.cSQLnum(Me.nmCastka.Value) & ", " & _
                                                "           Castka_Cizi=" & NETCore.Database.cSQLnum(Me.nmCastkaUhrady.Value) & ", " & _
                                                "           Castka_Uhrady=" & NETCore.Database.cSQLnum(Me.nmCastkaUhrady.Value) & ", " & _
                                                "           Kurz=" & NETCore.Database.cSQLnum(Me.nmKurz.Value) & ", " & _
                                                "           Datum=" & NETCore.Database.cSQLDat(Me.DT_Uhrada.Value) & ", " & _
                                                "           Poznamka=@Poznamka, " & _
                                                "           " & IIf(Me.AddNewMode = True, "     ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", ", "") & " " & _
                                                "           " & IIf(Me.AddNewMode = True, "     ID_Uhrada_Typ=" & Me.CboFormaUhrady.SelectedItem.DataValue & ", ", "") & " " & _
                                                "           " & IIf(Me.AddNewMode = True, "     ID_Uhrada_Druh=-1,", "") & " " & _
                                                "           ID_Doklad=" & Me.AX_Doklad1.IDDoklad & " " & _
                                                "WHERE      ID=" & Me.iID, NETCore.Database.Connection)
            ' The note is cut to its first 30 characters before being bound as the only parameter.
            Cmd.Parameters.AddWithValue("@Poznamka", Strings.Left(Me.TxtPoznamka.Text, 30))
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
            ' From here on the row counts as saved. A cancel does not delete it, and later saves
            ' leave user and type unchanged.
            AddNewMode = False
            iUlozeno = True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString)
            Else
                MsgBox("Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
#End Region
#Region "Buttony"
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Setting DialogResult leads to Add_Uhrada_Closing, where validation and saving happen. A
        ' failure there cancels the close.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' A modal dialog closes on its DialogResult; a second Close would run Closing again with None (Mono).
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Close raises Closing. Closing treats any DialogResult other than OK as a cancel, which
        ' in new mode deletes the row.
        Me.Close()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, focuses the offending control
    ''' and returns False.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Me.AddNewMode = True Then
            ' The date checks run only in new mode. For existing rows of non-supervisors the date
            ' is read-only, so it cannot have moved.
            If Core.DateTime.mdDateTime.IsDateTime(Me.DT_Uhrada.Value & "") = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:43#>"), MsgBoxStyle.Information)
                Me.DT_Uhrada.Focus()
                Return (False)
            End If
            If Periody.Overovani.Uzamceno(Me.DT_Uhrada.Value) = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:44#>"), MsgBoxStyle.Information)
                Me.DT_Uhrada.Focus()
                Return (False)
            End If
        End If
        ' The -1 placeholder item that NacistMeny adds when there is no document fails this check.
        If Me.CboMena.SelectedItem.DataValue < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:45#>"), MsgBoxStyle.Information)
            Me.CboMena.Focus()
            Return (False)
        End If
        ' Only a zero amount is rejected here; negative payments are allowed.
        If NETCore.Database.cSysnum(Me.nmCastkaUhrady.Value) = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:46#>"), MsgBoxStyle.Information)
            Me.nmCastkaUhrady.Focus()
            Me.nmCastkaUhrady.SelectAll()
            Return (False)
        End If

        If Me.AX_Doklad1.IDDoklad < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:47#>"), MsgBoxStyle.Exclamation)
            Return (False)
        End If
        ' The payment currency differs from the document's home currency while the rate is still
        ' 1, for example an EUR payment on a CZK document. The user must confirm before saving.
        If Me.LblMena1.Tag <> Me.CboMena.SelectedItem.DataValue And Me.nmKurz.Value = 1 Then
            If MsgBox(Translator.LocalizedStringByKey("<LS:48#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Return (True)
            Else
                Return (False)
            End If
        End If
        Return (True)
    End Function
#End Region


    Private Sub Add_Uhrada_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' OK saves only if validation passes and Ulozit succeeds; otherwise e.Cancel keeps the
        ' form open for correction.
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                If Me.ValidateForm = True Then
                    Me.Ulozit()
                    If iUlozeno = False Then e.Cancel = True
                Else
                    e.Cancel = True
                End If
            Case Else
                ' The row exists even for a new payment, because Ulozit only updates. Abandoning a
                ' new payment therefore removes the row.
                If AddNewMode = True Then
                    Me.DeleteOnCancelNew()
                End If

        End Select
    End Sub
#Region "New Mode"
    Private Sub DeleteOnCancelNew()
        ' Deletes the payment row by iID through the shared record control, passing a confirmation
        ' text.
        Database.RecordControl.DefaultInstance.DeleteRecord("DOKLADY_Uhrady", Me.iID, False, "Opravdu odstranit vybraný záznam?")
    End Sub
#End Region

    ''' <summary>
    ''' Sets iIDUhrady to the given ID, then fills the type, number, variable symbol, date and
    ''' amount labels from the table for that type. When no row is found, each label gets the same
    ''' placeholder text.
    ''' </summary>
    Private Sub NacistInfoUhrady(ByVal ID As Integer, ByVal Typ As Uhrady.ZpusobyUhrady) 'ID_Uhrada_Typ,ID_Uhrady
        Dim rs As New ADODB.Recordset
        iIDUhrady = ID
        Select Case Typ

            Case Uhrady.ZpusobyUhrady.BankovniPrevod
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:49#>")
                ' Bank transfers are looked up in BANKA_Vypisy_Polozky, and the bank reference
                ' number is shown as the number.
                rs.Open("SELECT * from BANKA_Vypisy_Polozky where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("RefCisloiBanky").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("VarSymbol").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum_Splatnost").Value & "")
                    ' The amount is shown with spaces grouping the digits and two decimals.
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")

                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.PrijmovyDoklad
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:50#>")
                ' Cash receipts come from DOKLADY_PrijmoveDoklady, and the document number is
                ' shown both as number and as variable symbol.
                rs.Open("SELECT * from DOKLADY_PrijmoveDoklady where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("Cislo").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")
                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.VydajovyDoklad
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:51#>")
                ' Expense cash documents are read from DOKLADY_PrijmoveDoklady with the same
                ' fields as receipts.
                rs.Open("SELECT * from DOKLADY_PrijmoveDoklady where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("Cislo").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka").Value & ""), "# ### ##0.00")

                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")

                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.Zapocet
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:52#>")
                ' Set-offs, factoring, receivable packages and loans read DOKLADY, and the amount
                ' shown is Castka_Cizi.
                rs.Open("SELECT * from DOKLADY where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo_Dokladu").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("VariabilniSymbol").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka_Cizi").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")
                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.Factoring
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:53#>")
                rs.Open("SELECT * from DOKLADY where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo_Dokladu").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("VariabilniSymbol").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka_Cizi").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")
                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.BalikPohledavek
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:54#>")
                rs.Open("SELECT * from DOKLADY where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo_Dokladu").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("VariabilniSymbol").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka_Cizi").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")

                End If
                rs.Close()

            Case Uhrady.ZpusobyUhrady.Uver
                Me.LblTypPlatby.Text = Translator.LocalizedStringByKey("<LS:55#>")
                rs.Open("SELECT * from DOKLADY where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    Me.LblCislo.Text = Trim(rs.Fields("Cislo_Dokladu").Value & "")
                    Me.LblVarSym.Text = Trim(rs.Fields("VariabilniSymbol").Value & "")
                    Me.LblDatumUhrady.Text = Trim(rs.Fields("Datum").Value & "")
                    Me.LblCastka.Text = Format(NETCore.Database.cSysnum(rs.Fields("Castka_Cizi").Value & ""), "# ### ##0.00")
                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                    Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")
                End If
                rs.Close()

            ' No table is read here. Only the four value labels get the placeholder, and
            ' LblTypPlatby keeps its previous text.
            Case Uhrady.ZpusobyUhrady.VyuctovaniVymahaniPohledavek

                Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:56#>")
                Me.LblVarSym.Text = Translator.LocalizedStringByKey("<LS:56#>")
                Me.LblDatumUhrady.Text = Translator.LocalizedStringByKey("<LS:56#>")
                Me.LblCastka.Text = Translator.LocalizedStringByKey("<LS:56#>")

        End Select
        rs = Nothing
    End Sub
#Region "Predkontace"
    ''' <summary>
    ''' Enables BtnVazba only when a source record exists and its type is one that BtnVazba_Click
    ''' can open. Loans, debt-collection settlements and any other type keep it disabled.
    ''' </summary>
    Private Sub SetTlacitka()
        'Pokud existuje uhrada a je to typ ktery ma predkontaci tak zapnout
        If iIDUhrady > 0 Then
            Select Case iIDTypUhrady
                Case Uhrady.ZpusobyUhrady.BalikPohledavek
                    Me.BtnVazba.Enabled = True
                Case Uhrady.ZpusobyUhrady.BankovniPrevod
                    Me.BtnVazba.Enabled = True
                Case Uhrady.ZpusobyUhrady.Factoring
                    Me.BtnVazba.Enabled = True
                Case Uhrady.ZpusobyUhrady.PrijmovyDoklad
                    Me.BtnVazba.Enabled = True
                Case Uhrady.ZpusobyUhrady.VydajovyDoklad
                    Me.BtnVazba.Enabled = True
                Case Uhrady.ZpusobyUhrady.Zapocet
                    Me.BtnVazba.Enabled = True
                Case Else
                    Me.BtnVazba.Enabled = False
            End Select
        Else
            Me.BtnVazba.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' In new mode the user must agree first, because Ulozit commits the row before
    ''' PreuctovatUhradu reposts it. Nacist then reloads the form, and after a successful save it
    ''' takes the existing-row branch.
    ''' </summary>
    Private Sub BtnPredkontovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.AddNewMode = True Then
            If MsgBox(Translator.LocalizedStringByKey("<LS:57#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        Me.Ulozit()
        Ucto.Uctovani.DefaultInstance.PreuctovatUhradu(iID)
        Me.Nacist()
    End Sub

    Private Sub BtnVazba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVazba.Click
        ' Opens the source record in its own window. The cases match those enabled by SetTlacitka,
        ' and both cash types use the cash-document interface.
        Select Case iIDTypUhrady

            Case Uhrady.ZpusobyUhrady.BalikPohledavek
                NETCore.PohledavkyBaliky.BalikPohledavek.GetInterface.Open(iIDUhrady)
            Case Uhrady.ZpusobyUhrady.BankovniPrevod
                NETCore.Banka.BankovniDoklad.GetInterface.Open(iIDUhrady)
            Case Uhrady.ZpusobyUhrady.Factoring
                NETCore.Doklady.Ostatni.Factoring.GetNew.Open(iIDUhrady)
            Case Uhrady.ZpusobyUhrady.PrijmovyDoklad
                NETCore.Pokladna.PokladniDoklad.GetInterface.Open(iIDUhrady)
            Case Uhrady.ZpusobyUhrady.VydajovyDoklad
                NETCore.Pokladna.PokladniDoklad.GetInterface.Open(iIDUhrady)
            Case Uhrady.ZpusobyUhrady.Zapocet
                NETCore.Doklady.Ostatni.Zapocet.GetNew.Open(iIDUhrady)
        End Select
    End Sub

    Private Sub CboFormaUhrady_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFormaUhrady.ValueChanged
        ' Re-evaluates the button from the stored iIDTypUhrady and iIDUhrady, not from the combo
        ' value.
        If Me.Loaded = True Then
            SetTlacitka()
        End If
    End Sub

    Private Sub BtnDenikDokladu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDenikDokladu.Click
        ' Shows the accounting journal entries linked to this payment's ID.
        Ucto.UI.ViewLikvidace(iID, Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu, False)
    End Sub
    Private Sub BtnPredkontace_Click(sender As System.Object, e As System.EventArgs) Handles BtnPredkontace.Click
        ' Opens the posting template editor for this payment.
        Ucto.UI.EditPredkontace_PolozkaUhrada(iID)
    End Sub
#End Region
#Region "Meny a kurzy"

    Private Sub nm_Castka_Uhrady_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.Loaded = True Then Prepocet()
    End Sub

    Private Sub nm_KurzUhrady_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.Loaded = True Then Prepocet()
    End Sub

    Private Sub nm_KurzDokladu_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.Loaded = True Then Prepocet()
    End Sub
    ''' <summary>
    ''' Rebuilds the currency list from the document's home currency, its foreign currency if
    ''' different, and the source payment's currency if different from both. It then selects
    ''' IDSelected, or the first item when nothing matches.
    ''' </summary>
    Private Sub NacistMeny(ByVal IDSelected As Integer, ByVal IDDoklad As Integer)
        Try
            Me.CboMena.Items.Clear()

            ' With no document, a -1 placeholder goes first and the combo is disabled.
            ' ValidateForm later rejects that placeholder.
            If IDDoklad < 1 Then
                Me.CboMena.Items.Add(-1, Translator.LocalizedStringByKey("<LS:58#>"))
                Me.CboMena.Enabled = False
            Else
                Me.CboMena.Enabled = True
            End If
            Dim IDMenaDokladu As Integer = NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMena
            Dim IDMenaCizi As Integer = NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMenaCizi
            Dim IDMenaUhrady As Integer = -1
            'moznosti 2 mena 1.dle dokladu. 2 menu dle uhrady
            If iIDUhrady > 0 And iIDTypUhrady = Uhrady.ZpusobyUhrady.BankovniPrevod Then
                IDMenaUhrady = NETCore.Banka.BankovniDoklad.IDMena(iIDUhrady)

            ElseIf iIDUhrady > 0 And (iIDTypUhrady = Uhrady.ZpusobyUhrady.PrijmovyDoklad Or iIDTypUhrady = Uhrady.ZpusobyUhrady.VydajovyDoklad) Then
                IDMenaUhrady = NETCore.Pokladna.PokladniDoklad.IDMena(iIDUhrady)

            End If
            ' A new payment tied to a source uses the source's currency, whatever the caller asked
            ' to select.
            If AddNewMode = True And IDMenaUhrady > 0 Then
                'pokud se pridava nova uhrada a je asociovana nprijma platba ta je naplnena
                IDSelected = IDMenaUhrady
            End If

            If IDMenaDokladu <> IDMenaCizi Then
                'moznosti 2 mena 1.dle dokladu. 2 menu dle uhrady
                Me.CboMena.Items.Add(IDMenaDokladu, NETCore.WorldRegions.Currency.Currency(IDMenaDokladu).Zkratka)
                Me.CboMena.Items.Add(IDMenaCizi, NETCore.WorldRegions.Currency.Currency(IDMenaCizi).Zkratka)
            Else
                Me.CboMena.Items.Add(IDMenaDokladu, NETCore.WorldRegions.Currency.Currency(IDMenaDokladu).Zkratka)
            End If
            ' For example, a CZK document with EUR as foreign currency paid by a USD bank transfer
            ' lists CZK, EUR, USD.
            If IDMenaDokladu <> IDMenaUhrady And IDMenaUhrady <> IDMenaCizi And IDMenaUhrady <> -1 Then
                Me.CboMena.Items.Add(IDMenaUhrady, NETCore.WorldRegions.Currency.Currency(IDMenaUhrady).Zkratka)
            End If

            ' The first item whose value equals IDSelected is selected and the method returns.
            For i As Integer = 0 To Me.CboMena.Items.Count - 1
                If Me.CboMena.Items(i).DataValue = IDSelected Then
                    Me.CboMena.SelectedIndex = i
                    Exit Sub
                End If
            Next i
            ' No match: index 0, which is the placeholder when there is no document, otherwise the
            ' document's home currency.
            Me.CboMena.SelectedIndex = 0
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString)
            Else
                MsgBox("Chyba v : " + Reflection.MethodBase.GetCurrentMethod.ToString + " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one is not guarded by Loaded, so every change of the payment
    ''' amount recalculates nmCastka.
    ''' </summary>
    Private Sub nmCastkaUhrady_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmCastkaUhrady.ValueChanged
        Prepocet()
    End Sub

    Private Sub CboMenaUhrady_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboMena.ValueChanged
        ' A currency change reloads the rate for that currency and recalculates the home amount,
        ' but only after loading.
        If Me.Loaded = True Then
            Meny()
            Prepocet()
        End If
    End Sub

    Private Sub DT_Uhrada_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_Uhrada.ValueChanged
        ' A new payment date can fall under a different exchange-rate entry, so the rate and
        ' amount are refreshed.
        If Me.Loaded = True Then
            Meny()
            Prepocet()
        End If
    End Sub

    ''' <summary>
    ''' Every document type, including unknown ones, takes KurzZaklad for the selected currency on
    ''' the payment date.
    ''' </summary>
    Private Sub Meny()

        'pokud nebyl kurz jesetnazdname nebo byl prave zadouc menu naplnim kurz pro danou menu z menoveho listku podle periody uhrady
        Select Case NETCore.Doklady.UniversalController.Typ(Me.AX_Doklad1.IDDoklad)
            Case Doklady.Enums.Typy.Prijaty
                ' Writing nmKurz raises its ValueChanged, but that handler recalculates only when
                ' the rate is editable, so callers run Prepocet themselves.
                Me.nmKurz.Value = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Me.CboMena.SelectedItem.DataValue, Me.DT_Uhrada.Value).KurzZaklad
            Case Doklady.Enums.Typy.Vydany
                Me.nmKurz.Value = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Me.CboMena.SelectedItem.DataValue, Me.DT_Uhrada.Value).KurzZaklad

            Case Doklady.Enums.Typy.Interni
                Me.nmKurz.Value = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Me.CboMena.SelectedItem.DataValue, Me.DT_Uhrada.Value).KurzZaklad

            Case Else 'testovaci
                Me.nmKurz.Value = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Me.CboMena.SelectedItem.DataValue, Me.DT_Uhrada.Value).KurzZaklad

        End Select

    End Sub

    ''' <summary>
    ''' Home-currency amount = payment amount × rate; for example, 100 at a rate of 25.5 gives 2550.
    ''' Any exception is swallowed and leaves nmCastka unchanged.
    ''' </summary>
    Private Sub Prepocet()
        Try
            Me.nmCastka.Value = Me.nmCastkaUhrady.Value * Me.nmKurz.Value
        Catch
        End Try

    End Sub

    Private Sub Add_Uhrada_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focuses the date when it can be edited, otherwise the payment amount.
        If Me.DT_Uhrada.Enabled = True Then
            Me.DT_Uhrada.Focus()
        Else
            Me.nmCastkaUhrady.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Edit button unlocks the normally read-only rate, but only after the permission check
    ''' passes, and then selects it for typing.
    ''' </summary>
    Private Sub nmKurz_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles nmKurz.EditorButtonClick
        If e.Button.Key = "Edit" Then
            If Uzivatele.Opravneni.OveritOpravneni(480) = True Then
                Me.nmKurz.ReadOnly = False
                Me.nmKurz.SelectAll()
                Me.nmKurz.Focus()
            End If
        End If
    End Sub

    Private Sub nmKurz_ValueChanged(sender As Object, e As EventArgs) Handles nmKurz.ValueChanged
        ' Recalculates only while the rate is editable, that is after the Edit button or when
        ' SetLockState has left it unlocked.
        If Me.nmKurz.ReadOnly = False Then
            Prepocet()
        End If
    End Sub

#End Region


End Class
