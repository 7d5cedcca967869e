' Builds and saves a consignment-note row in DOPRAVA_NakladoveListy for a document. The row
' combines carrier defaults, the recipient's contact data, the current branch's sender address,
' values the user types in and routing codes. AddNew drives the work: it reuses the note already
' tied to the document or takes a new ID, fills the row in stages, saves with Update three times
' and closes every recordset in Finally. Barcode and series numbers come from per-carrier counters
' in DOPRAVA_CIS_SeznamDoprav, which zl_Get_CiselnaRada advances and Test_CisRada checks against
' an end value. All SQL built here, except in EANDynamic, runs on the connection given to the
' constructor.
Imports Core.StringFunctions
Imports Core.Setting.SettingForDoprava



Namespace NakladoveListy

    Public Class NakladovyList

        ''' <summary>
        ''' Connection for every query of the instance; the shared EANDynamic property uses the
        ''' current connection instead.
        ''' </summary>
        Private ADO As ADODB.Connection = Nothing
        Public Shared ReadOnly Property DefaultInstance() As NakladovyList
            Get
                ' Each read builds a new instance, so callers never share state beyond the
                ' connection object.
                Return New NakladovyList(CurrentConnection.mdCurrent.ADO)
            End Get
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
              Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As NakladovyList
            Get
                Return New NakladovyList(AdoCn)
            End Get
        End Property

        Public Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn
        End Sub
        ''' <summary>
        ''' Chooses which counter set zl_Get_CiselnaRada uses: 1 reads the s_CisRada_* columns, 2
        ''' reads the s_CarKod_* columns of the carrier row.
        ''' </summary>
        Public Enum c_Typ_Rady
            c_NakladovyList = 1
            c_CarovyKod = 2
        End Enum
        Public Shared Function AddNew() As Integer

        End Function

        ''' <summary>
        ''' Returns the ID of the first note row bound to the document, or -1 when none exists, so
        ''' AddNew can tell a rewrite from a new note.
        ''' </summary>
        Private Function Test_ExistujeNakladvyList(ByVal IDDoklad As Integer) As Integer
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOPRAVA_NakladoveListy where ID_Doklad=" & IDDoklad, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                Test_ExistujeNakladvyList = Val(rs.Fields("ID").Value)
            Else
                Test_ExistujeNakladvyList = -1
            End If
            rs.Close()
            rs = Nothing
        End Function

        Public Function AddNew(ByVal IDDoprava As Integer, ByVal IDKontakt As Integer, ByVal IDOdesilatel As Integer, ByVal IDDoklad As Integer, Optional ByVal Castka As Double = 0.0, Optional ByVal CastkaSlozenka As Double = 0.0, Optional ByVal CisloDokladu As String = "", Optional ByVal Poznamka As String = "", Optional ByVal VarSymbol As String = "", Optional ByVal SpecSymbol As String = "", Optional ByVal PocetBaliku As Integer = 1, Optional ByVal CisloBaliku As Integer = 1) As Long
            Dim rs As New ADODB.Recordset
            Dim rsK As New ADODB.Recordset
            Dim rsD As New ADODB.Recordset
            Try
                Dim IDNakladovyList As Integer = -1
                ' A positive result means the document already has a note, and that row is
                ' rewritten instead of adding a second one; otherwise a fresh ID is taken.
                Dim IDExistNakladovyList As Integer = CustomInstance(ADO).Test_ExistujeNakladvyList(IDDoklad)
                If IDExistNakladovyList > 0 Then
                    IDNakladovyList = IDExistNakladovyList
                Else
                    IDNakladovyList = NETCore.Database.NewID("DOPRAVA_NakladoveListy")
                End If

                ' Fields are written only if a row with this ID can be read; if none is found
                ' nothing is stored, but the ID is still returned.
                rs.Open("SELECT * from DOPRAVA_NakladoveListy where ID=" & IDNakladovyList, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    '***Nákladový list***
                    rs.Fields("ID_Doprava").Value = IDDoprava
                    rs.Fields("ID_Doklad").Value = IDDoklad
                    ' Uses the database server's clock so the issue date does not depend on the
                    ' client machine.
                    rs.Fields("Datum_Vystaveni").Value = DateTime.mdDateTime.ServerDateTime.CustomInstance(ADO).GetServerDateTime

                    '***Druh dopravy***
                    rsD.Open("SELECT * from DOPRAVA_CIS_SeznamDoprav where ID=" & IDDoprava, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' The carrier-dependent steps below run only when the carrier exists;
                    ' otherwise the series, EAN and notes keep whatever the row already held.
                    If rsD.EOF = False Then
                        ' A document series number is given only to a new note, and only when its
                        ' Ciselna_Rada is still blank.
                        If IDExistNakladovyList < 1 Then
                            If Trim(rs.Fields("Ciselna_Rada").Value & "") = "" Then
                                rs.Fields("Ciselna_Rada").Value = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.NakladovyList)
                            End If
                        End If
                        '***EAN***
                        If Doprava.Setting.CustomInstance(ADO).GetEANStaticByBarCode(IDDoprava) = False Then
                            ' A new barcode is drawn only when the carrier does not use a static
                            ' EAN and either the note is new or its saved carrier differs from
                            ' IDDoprava. TestOrigDoprava reads the stored row, not the pending
                            ' edit of ID_Doprava made above.
                            If ((IDExistNakladovyList = -1) Or (CustomInstance(ADO).TestOrigDoprava(Val(rs.Fields("ID").Value & "")) <> IDDoprava)) Then
                                ' Test_CisRada returns -1 when no end is set or more than 100
                                ' numbers remain, so the number is drawn silently. A positive
                                ' count draws it after a warning, and 0 stops the whole method.
                                ' Each comparison runs its own query.
                                If CustomInstance(ADO).Test_CisRada(IDDoprava) = -1 Then
                                    'Dynamic
                                    rs.Fields("EAN_Dynamic").Value = CustomInstance(ADO).zl_Get_CiselnaRada(IDDoprava, NakladovyList.c_Typ_Rady.c_CarovyKod)
                                ElseIf CustomInstance(ADO).Test_CisRada(IDDoprava) > 0 Then
                                    ' Carrier IDs 1 and 2 get named warnings; any other carrier is
                                    ' shown by its numeric ID.
                                    If IDDoprava = 1 Then
                                        MsgBox("Upozornění...!!!" & vbNewLine & "Do vypršení číselné řady pro PPL s dobírkou zbývá " & Test_CisRada(IDDoprava) & " dokumentů", MsgBoxStyle.Exclamation)
                                    ElseIf IDDoprava = 2 Then
                                        MsgBox("Upozornění...!!!" & vbNewLine & "Do vypršení číselné řady pro PPL bez dobírky zbývá " & Test_CisRada(IDDoprava) & " dokumentů", MsgBoxStyle.Exclamation)
                                    Else
                                        MsgBox("Upozornění...!!!" & vbNewLine & "Do vypršení číselné řady pro '" & IDDoprava & "' zbývá " & Test_CisRada(IDDoprava) & " dokumentů", MsgBoxStyle.Exclamation)
                                    End If
                                    ' zl_Get_CiselnaRada saves the incremented counter through its
                                    ' own recordset at once, so the counter stays advanced even if
                                    ' this note later fails or is cancelled.
                                    rs.Fields("EAN_Dynamic").Value = CustomInstance(ADO).zl_Get_CiselnaRada(IDDoprava, NakladovyList.c_Typ_Rady.c_CarovyKod)
                                ElseIf CustomInstance(ADO).Test_CisRada(IDDoprava) = 0 Then
                                    If IDDoprava = 1 Then
                                        MsgBox("Číselná řada pro PPL s dobírkou vypršela...", MsgBoxStyle.Exclamation)
                                        ' CancelUpdate drops every pending edit on the row, so a reused
                                        ' label keeps its saved values. The caller gets -1 here,
                                        ' which is distinct from the 0 returned after an error.
                                        rs.CancelUpdate()
                                        Return -1
                                    ElseIf IDDoprava = 2 Then
                                        MsgBox("Číselná řada pro PPL bez dobírky vypršela...", MsgBoxStyle.Exclamation)
                                        rs.CancelUpdate()
                                        Return -1
                                    Else
                                        MsgBox("Upozornění...!!!" & vbNewLine & "Do vypršení číselné řady pro '" & IDDoprava & "' vypršela. ", MsgBoxStyle.Exclamation)
                                        rs.CancelUpdate()
                                        Return -1
                                    End If
                                End If


                            End If
                        End If

                        'CZECH POST čárový kód:
                        If IDDoprava = 10001 And IDExistNakladovyList < 0 Then
                            ' For carrier 10001 on a new note, the Czech Post barcode replaces
                            ' EAN_Dynamic; the value drawn above, if any, is passed in.
                            rs.Fields("EAN_Dynamic").Value = NETCore.Dopravy.Doprava.CzechPost.GetCzechPostBarCode(IDDoprava, rs.Fields("EAN_Dynamic").Value)
                        End If


                        ' The static EAN is always refreshed from the carrier row, even on a
                        ' reused note.
                        rs.Fields("EAN_Static").Value = Trim(rsD.Fields("s_CarovyKod_Static").Value & "")

                        '***Pozámky***

                        If Trim(Poznamka & "") <> "" Then
                            ' A non-blank Poznamka argument overrides the carrier's default first
                            ' note; notes 2 to 4 always come from the carrier.
                            rs.Fields("Poznamka_1").Value = Trim(Poznamka)
                        Else
                            rs.Fields("Poznamka_1").Value = Trim(rsD.Fields("s_Poznamka_1").Value & "")
                        End If

                        rs.Fields("Poznamka_2").Value = Trim(rsD.Fields("s_Poznamka_2").Value & "")
                        rs.Fields("Poznamka_3").Value = Trim(rsD.Fields("s_Poznamka_3").Value & "")
                        rs.Fields("Poznamka_4").Value = Trim(rsD.Fields("s_Poznamka_4").Value & "")

                    End If
                    rsD.Close()

                    '***Kontakt - příjemce***

                    rsK.Open("SELECT * from SYSTEM_Kontakty where ID=" & IDKontakt, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' When the contact does not exist, the recipient fields keep their previous
                    ' values, which for a new row means nothing is set.
                    If rsK.EOF = False Then
                        rs.Fields("ID_Prijemce").Value = IDKontakt
                        ' The company name is taken from the partner's head office record, not
                        ' from the contact row itself.
                        rs.Fields("Prijemce_NazevFirmy").Value = NETCore.Partneri.Partner.Nazev(NETCore.Partneri.Partner.IDSidla(IDKontakt))
                        rs.Fields("Prijemce_Ulice").Value = Trim(rsK.Fields("Ulice").Value & "")
                        rs.Fields("Prijemce_Mesto").Value = Trim(rsK.Fields("Mesto").Value & "")
                        ' Only the digits of the PSC are kept; the routing lookups later compare
                        ' this stored value as text against PSC ranges.
                        rs.Fields("Prijemce_PSC").Value = MdCore.df.STRING_ExtractNumbers(rsK.Fields("PSC").Value & "", False)
                        rs.Fields("Prijemce_Okres").Value = Trim(rsK.Fields("Okres").Value & "")
                        rs.Fields("Prijemce_Kraj").Value = Trim(rsK.Fields("Kraj").Value & "")
                        ' The same code-list entry for the contact's country is read at item 1 for
                        ' the country and item 3 for its abbreviation.
                        rs.Fields("Prijemce_Stat").Value = NETCore.Ciselniky.Ciselnik.GetItem(CInt(Val(rsK.Fields("Stat").Value & "")), 1)
                        rs.Fields("Prijemce_Stat_Zkratka").Value = NETCore.Ciselniky.Ciselnik.GetItem(CInt(Val(rsK.Fields("Stat").Value & "")), 3)
                        rs.Fields("Prijemce_Telefon").Value = MdCore.df.KONTAKTY_GetTelefon(IDKontakt, True)
                        rs.Fields("Prijemce_Fax").Value = MdCore.df.KONTAKTY_GetFax(IDKontakt)
                        rs.Fields("Prijemce_Mobil").Value = MdCore.df.KONTAKTY_GetMobil(IDKontakt)
                        rs.Fields("Prijemce_Email").Value = MdCore.df.KONTAKTY_GetEmail(IDKontakt)
                        rs.Fields("Prijemce_ICO").Value = Trim(rsK.Fields("ICO").Value & "")
                        rs.Fields("Prijemce_DIC").Value = Trim(rsK.Fields("DIC_2").Value & "")

                        ' The destination station is copied as entered on the contact.
                        rs.Fields("Stanice_Urceni").Value = Trim(rsK.Fields("dpr_StaniceUrceni").Value & "")

                    End If
                    rsK.Close()


                    '***Odesílatel***
                    Dim ADRProv As Core.Setting.Structures.Adresa = Setting.SettingForProvozovnyStrediskaSklady.AdresaProvozovny(CurrentConnection.mdCurrent.IDProvozovna)

                    ' The sender is always the branch of the current session, filled from that
                    ' branch's address settings.
                    rs.Fields("ID_Odesilatel").Value = CurrentConnection.mdCurrent.IDProvozovna
                    rs.Fields("Odesilatel_NazevFirmy").Value = ADRProv.Nazev
                    rs.Fields("Odesilatel_Ulice").Value = ADRProv.AdrUlice
                    rs.Fields("Odesilatel_Mesto").Value = ADRProv.AdrMesto
                    ' The PSC is turned into a number and regrouped, for example "11000" becomes
                    ' 11000 and then "110 00".
                    rs.Fields("Odesilatel_PSC").Value = Format(Val(Trim(ADRProv.AdrPSC & "")), "### ##")
                    rs.Fields("Odesilatel_Okres").Value = ADRProv.AdrOkres
                    rs.Fields("Odesilatel_Stat").Value = ADRProv.AdrStat
                    rs.Fields("Odesilatel_Stat_Zkratka").Value = ADRProv.AdrStatZkratka
                    rs.Fields("Odesilatel_Telefon").Value = ADRProv.AdrTelefon
                    rs.Fields("Odesilatel_Fax").Value = ADRProv.AdrFax
                    rs.Fields("Odesilatel_Mobil").Value = ADRProv.AdrMobil
                    rs.Fields("Odesilatel_Email").Value = ADRProv.AdrEmail
                    rs.Fields("Odesilatel_ICO").Value = ADRProv.ICO
                    rs.Fields("Odesilatel_DIC").Value = ADRProv.DIC


                    ' Each zl_Get_Udaj_Dynamicky call opens an input box when that field is
                    ' configured for the carrier. The user is asked in the order of these lines,
                    ' and unconfigured fields get an empty string.
                    rs.Fields("Dorucit_Ve_Volno").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Dorucit_Ve_Volno", IDKontakt)
                    rs.Fields("Oznamit_Doruc_Odesilateli").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Oznamit_Doruc_Odesilateli", IDKontakt)
                    rs.Fields("Oznamit_Doruc_Prijemci").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Oznamit_Doruc_Prijemci", IDKontakt)
                    rs.Fields("Podaci_Posta").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Podaci_Posta", IDKontakt)

                    rs.Fields("TypObsahuZasilky").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "TypObsahuZasilky", IDKontakt)
                    rs.Fields("PopisObsahuZasilky").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "PopisObsahuZasilky", IDKontakt)
                    rs.Fields("DruhObalu").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "DruhObalu", IDKontakt)
                    rs.Fields("DruhZasilky_MV").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "DruhZasilky_MV", IDKontakt)
                    rs.Fields("Hmotnost_Zasilky").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Hmotnost_Zasilky", IDKontakt)
                    rs.Fields("Rozmer_X").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Rozmer_X", IDKontakt)
                    rs.Fields("Rozmer_Y").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Rozmer_Y", IDKontakt)
                    rs.Fields("Rozmer_Z").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Rozmer_Z", IDKontakt)

                    ' A non-zero Castka argument wins; only zero makes the user type the shipment
                    ' price. Either way it is stored with two decimals and no grouping.
                    If Val(Castka) <> 0.0 Then
                        rs.Fields("Cena_Zasilky").Value = Format(NETCore.Database.cSysnum(CStr(Castka)), "###0.00")
                    Else
                        rs.Fields("Cena_Zasilky").Value = Format(NETCore.Database.cSysnum(CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Cena_Zasilky", IDKontakt)), "###0.00")
                    End If
                    ' A non-zero CastkaSlozenka fills all three amount fields with one value; zero
                    ' switches to prompting.
                    If Val(CastkaSlozenka) <> 0.0 Then
                        rs.Fields("Dobirka_Castka_Hodnota").Value = Format(NETCore.Database.cSysnum(CStr(CastkaSlozenka)), "###0.00")
                        rs.Fields("Dobirka_Castka").Value = Format(NETCore.Database.cSysnum(CStr(CastkaSlozenka)), "###0.00")
                        rs.Fields("Slozenka_Castka").Value = Format(NETCore.Database.cSysnum(CStr(CastkaSlozenka)), "###0.00")
                    Else
                        ' In this fallback Dobirka_Castka is requested once and stored in both
                        ' fields.
                        rs.Fields("Dobirka_Castka_Hodnota").Value = Format(NETCore.Database.cSysnum(CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Dobirka_Castka", IDKontakt)), "###0.00")
                        rs.Fields("Dobirka_Castka").Value = rs.Fields("Dobirka_Castka_Hodnota").Value
                        rs.Fields("Slozenka_Castka").Value = Format(NETCore.Database.cSysnum(CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_Castka", IDKontakt)), "###0.00")
                    End If

                    Try
                        ' Takes the last two characters of Slozenka_Castka. Any
                        ' failure stores "0".
                        rs.Fields("Dobirka_Castka_Hal").Value = Mid(rs.Fields("Slozenka_Castka").Value, Len(rs.Fields("Slozenka_Castka").Value) - 1, 2)
                    Catch
                        ' For "1234.50", Len is 7 and Mid starts at 6, giving "50". An empty
                        ' amount makes the start -1, which Mid rejects, and that lands here.
                        rs.Fields("Dobirka_Castka_Hal").Value = "0"
                    End Try

                    Try
                        ' The amount is rounded to the number of decimals held at item 5 of the
                        ' code-list entry for the document's foreign currency. Any failure on the
                        ' way, such as an unreadable value, stores "0.00".
                        rs.Fields("Dobirka_Castka_Cela").Value = Format(Math.Round(NETCore.Database.cSysnum(rs.Fields("Slozenka_Castka").Value & ""), CInt(Val(NETCore.Ciselniky.Ciselnik.GetItem(NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMenaCizi, 5)))), "# ### ##0.00")
                    Catch
                        rs.Fields("Dobirka_Castka_Cela").Value = "0.00"
                    End Try
                    ' The currency label comes from item 2 of the same code-list entry.
                    rs.Fields("Dobirka_Castka_Mena").Value = NETCore.Ciselniky.Ciselnik.GetItem(NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMenaCizi, 2)


                    ' Non-blank symbols passed in are used trimmed; blanks fall back to asking the
                    ' user.
                    If Trim(VarSymbol & "") <> "" Then
                        rs.Fields("Slozenka_Variabil").Value = Trim(VarSymbol)
                    Else
                        rs.Fields("Slozenka_Variabil").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_Variabil", IDKontakt)
                    End If
                    If Trim(SpecSymbol & "") <> "" Then
                        rs.Fields("Slozenka_Specificky").Value = Trim(SpecSymbol)
                    Else
                        rs.Fields("Slozenka_Specificky").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_Specificky", IDKontakt)
                    End If

                    ' With the defaults, the note describes parcel 1 of 1.
                    rs.Fields("Balik_Cislo").Value = CisloBaliku
                    rs.Fields("Balik_Pocet").Value = PocetBaliku

                    'Platné jen u poukaznčeské služby
                    rs.Fields("Dobirka_Slovy").Value = Tools.StringFunctions.NumberToWord(CStr(NETCore.Database.cSysnum(rs.Fields("Slozenka_Castka").Value & "")))

                    ' First save. Everything set so far stays stored even if a later step throws,
                    ' because Finally only cancels edits that are not yet saved.
                    rs.Update()
                    ' These transfer details are asked only after the first save, so cancelling
                    ' the prompts no longer affects the stored fields.
                    rs.Fields("Slozenka_Ucet").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_Ucet", IDKontakt)
                    rs.Fields("Slozenka_KodBanky").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_KodBanky", IDKontakt)
                    rs.Fields("Slozenka_Kontantni").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_Kontantni", IDKontakt)
                    rs.Fields("Slozenka_TR_Kod").Value = CustomInstance(ADO).zl_Get_Udaj_Dynamicky(IDDoprava, "Slozenka_TR_Kod", IDKontakt)
                    ' Dete_Group holds the server date as a "dd.MM.yyyy" string.
                    rs.Fields("Dete_Group").Value = Format(DateTime.mdDateTime.ServerDateTime.CustomInstance(ADO).GetServerDateTime, "dd.MM.yyyy")

                    '*** ROUTENY ****

                    Dim RoutenSetting As Setting.SettingForDoprava.DopravaRoutingSettings = Setting.SettingForDoprava.GetDopravaRoutingSettings(IDDoprava)
                    'Svoz:
                    rs.Fields("RT_Trasa_Svoz").Value = RoutenSetting.TrasaSvoz
                    ' Pickup route, depot and start country come from the carrier's routing
                    ' settings. The delivery values below are looked up by the recipient's stored
                    ' country abbreviation and PSC.
                    rs.Fields("RT_Depo_Svoz").Value = RoutenSetting.DepoSvoz
                    rs.Fields("RT_Kod_Zeme_Start").Value = RoutenSetting.DepoSvozKodZeme
                    'Rozvoz:
                    rs.Fields("RT_Trasa_Rozvoz").Value = CustomInstance(ADO).GetRouten_Trasa(Trim(rs.Fields("Prijemce_Stat_Zkratka").Value & ""), Trim(rs.Fields("Prijemce_PSC").Value & ""), 1)
                    rs.Fields("RT_Depo_Rozvoz").Value = CustomInstance(ADO).GetRouten_Depo(Trim(rs.Fields("Prijemce_Stat_Zkratka").Value & ""), Trim(rs.Fields("Prijemce_PSC").Value & ""), 1)
                    rs.Fields("RT_Kod_Zeme_Cil").Value = CustomInstance(ADO).GetRouten_CisloZeme(Trim(rs.Fields("Prijemce_Stat_Zkratka").Value & ""), 1)
                    ' The transport code and its text are read from the carrier row; the routing
                    ' version is the first row of the version table.
                    rs.Fields("RT_Kod_Dopravy").Value = CustomInstance(ADO).GetRouten_KodDopravy(IDDoprava)
                    rs.Fields("RT_Kod_Dopravy_Text").Value = CustomInstance(ADO).GetRouten_KodDopravyText(IDDoprava)
                    rs.Fields("RT_RoutenVersion").Value = CustomInstance(ADO).GetRouten_Verze(1)

                    ' Second save, so the routing codes are stored before the barcodes are
                    ' composed from them.
                    rs.Update()

                    ' Code A is the dynamic EAN plus a modulo 36 control character computed over
                    ' it.
                    rs.Fields("RT_EAN_A").Value = rs.Fields("EAN_Dynamic").Value
                    rs.Fields("RT_EAN_A_ControlChar").Value = StringFunctions.ControlChars.GetControlChar(rs.Fields("EAN_Dynamic").Value, StringFunctions.ControlChars.ControlCharType.Modulo36)

                    ' Code B joins the PSC left-padded to 7 digits, the dynamic EAN, the transport
                    ' code and the destination country number. For example, PSC "11000" starts the
                    ' string with "0011000". The control character below is computed over the same
                    ' string.
                    rs.Fields("RT_EAN_B").Value = Trim(rs.Fields("Prijemce_PSC").Value & "").PadLeft(7, "0"c) & rs.Fields("EAN_Dynamic").Value & rs.Fields("RT_Kod_Dopravy").Value & rs.Fields("RT_Kod_Zeme_Cil").Value
                    rs.Fields("RT_EAN_B_ControlChar").Value = StringFunctions.ControlChars.GetControlChar(Trim(rs.Fields("Prijemce_PSC").Value & "").PadLeft(7, "0"c) & rs.Fields("EAN_Dynamic").Value & rs.Fields("RT_Kod_Dopravy").Value & rs.Fields("RT_Kod_Zeme_Cil").Value, StringFunctions.ControlChars.ControlCharType.Modulo36)

                    ' Links the note to the business case that the document belongs to as an
                    ' issued invoice, then makes the final save.
                    rs.Fields("ID_Pripad").Value = ObchodniPripady.UI.GetIDPripadu(IDDoklad, ObchodniPripady.Enums.TypVazby.VydanaFaktura)
                    rs.Update()

                End If
                ' On success rs is set to Nothing here, so the Finally block skips it and closes
                ' only rsD and rsK if they are still open.
                rs.Close()
                rs = Nothing
                Return IDNakladovyList
            Catch
                ' After the error is reported, the function falls through without a Return; edits
                ' not yet saved by an Update are dropped in Finally.
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            Finally
                ' Runs on every exit, including the Return -1 paths, so no recordset is left open
                ' or in edit mode.
                ZavritRecordset(rs)
                ZavritRecordset(rsD)
                ZavritRecordset(rsK)
            End Try
        End Function

        ''' <summary>
        ''' Closes a recordset only if it is still open, first cancelling any pending edit on a
        ''' current row. Nothing, closed or already-closed recordsets are skipped, so it can be
        ''' called more than once.
        ''' </summary>
        Private Sub ZavritRecordset(ByVal r As ADODB.Recordset)
            If r IsNot Nothing AndAlso r.State = ADODB.ObjectStateEnum.adStateOpen Then
                If Not r.EOF AndAlso r.EditMode <> ADODB.EditModeEnum.adEditNone Then r.CancelUpdate()
                r.Close()
            End If
        End Sub

        ''' <summary>
        ''' Returns the carrier ID stored in the saved note row, or -1 when the note does not exist.
        ''' It ignores any unsaved edits held in other recordsets.
        ''' </summary>
        Function TestOrigDoprava(ByVal IDNakList As Integer) As Integer
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOPRAVA_NakladoveListy where ID=" & IDNakList, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                TestOrigDoprava = Val(rs.Fields("ID_Doprava").Value & "")
            Else
                TestOrigDoprava = -1
            End If
            rs.Close()
            rs = Nothing
        End Function

        '***ROUTENY***
        'PSC_Do se bere v úvahu - pokud je nastavena na tyhle hodnotu je až do z nejakeho důvode :-)? 
        Private Function GetRouten_Trasa(ByVal KodZeme As String, ByVal PSC As String, ByVal IDDoprava As Integer) As String
            ' Matches the country code with LIKE and the PSC as text: PSC_OD must not exceed it,
            ' and PSC_DO, or PSC_OD when PSC_DO is empty, must not be below it. The first matching
            ' row's Trasa is zero-padded to 4 characters, so "12" becomes "0012". No match gives
            ' "0000".
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_Routen_Trasy where Kod_Zeme Like '" & NETCore.Database.CorrectSQLString(KodZeme) & "' AND PSC_OD <= '" & MdCore.df.STRING_UnicodeFormat(PSC, False) & "' AND (CASE WHEN len(PSC_DO)= 0 THEN PSC_OD ELSE PSC_DO END) >='" & MdCore.df.STRING_UnicodeFormat(PSC, False) & "' ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_Trasa = Trim(rs.Fields("Trasa").Value & "").PadLeft(4, "0"c)
            Else
                GetRouten_Trasa = "0000"
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Uses the same range query as GetRouten_Trasa but returns the Depo column, padded to 4
        ''' characters, or "0000" when no range matches.
        ''' </summary>
        Private Function GetRouten_Depo(ByVal KodZeme As String, ByVal PSC As String, ByVal IDDoprava As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_Routen_Trasy where Kod_Zeme Like '" & NETCore.Database.CorrectSQLString(KodZeme) & "' AND PSC_OD <= '" & MdCore.df.STRING_UnicodeFormat(PSC, False) & "' AND (CASE WHEN len(PSC_DO)= 0 THEN PSC_OD ELSE PSC_DO END)>='" & MdCore.df.STRING_UnicodeFormat(PSC, False) & "' ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_Depo = Trim(rs.Fields("Depo").Value & "").PadLeft(4, "0"c)
            Else
                GetRouten_Depo = "0000"
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Maps a two-letter country code, matched with LIKE, to the number stored for it; returns
        ''' an empty string when the country is not listed.
        ''' </summary>
        Private Function GetRouten_CisloZeme(ByVal KodZeme As String, ByVal IDDoprava As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_Routen_Zeme where Zeme_Kod2 like '" & MdCore.df.STRING_UnicodeFormat(KodZeme, False) & "' ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_CisloZeme = Trim(rs.Fields("Zeme_Cislo").Value & "")
            Else
                GetRouten_CisloZeme = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Reads the carrier's transport code, trimmed, or an empty string for an unknown carrier.
        ''' </summary>
        Private Function GetRouten_KodDopravy(ByVal IDDoprava As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav where ID=" & IDDoprava, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_KodDopravy = Trim(rs.Fields("Kod_Dopravy").Value & "")
            Else
                GetRouten_KodDopravy = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Reads the descriptive text of the carrier's transport code, or an empty string for an
        ''' unknown carrier.
        ''' </summary>
        Private Function GetRouten_KodDopravyText(ByVal IDDoprava As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav where ID=" & IDDoprava, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_KodDopravyText = Trim(rs.Fields("Kod_Dopravy_Text").Value & "")
            Else
                GetRouten_KodDopravyText = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' The table is read without a filter, so the first row returned supplies the version; an
        ''' empty table gives an empty string.
        ''' </summary>
        Private Function GetRouten_Verze(ByVal IDDoprava As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_Routen_Verze ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                GetRouten_Verze = Trim(rs.Fields("Verze").Value & "")
            Else
                GetRouten_Verze = ""
            End If
            rs.Close()
            rs = Nothing
        End Function


        ''' <summary>
        ''' Asks the user for a field only if the column named by cSloupec is set up as an item of
        ''' this carrier through DOPRAVA_CIS_SeznamDoprav_Polozky. The prompt shows the item's name.
        ''' An unconfigured field returns an empty string without a prompt. A cancelled InputBox
        ''' also returns an empty string, so cancelling and leaving the box empty give the same
        ''' result.
        ''' </summary>
        Public Function zl_Get_Udaj_Dynamicky(ByVal cDopravaID As Long, ByVal cSloupec As String, ByVal cPrijemceID As Integer) As String

            Dim rs As New ADODB.Recordset
            rs.Open("SELECT  dbo.DOPRAVA_CIS_SeznamDoprav.ID, dbo.DOPRAVA_CIS_SeznamDoprav.NazevDopravy AS Nazev_Dopravy, " & _
                    "        dbo.DOPRAVA_CIS_SeznamDoprav.Popis AS Popis_Dopravy, dbo.DOPRAVA_Sloupce.Pole_Polozky, dbo.DOPRAVA_Sloupce.Nazev_Polozky, " & _
                    "        dbo.DOPRAVA_Sloupce_Typy.NazevTypuSloupce" & _
                    " FROM    dbo.DOPRAVA_CIS_SeznamDoprav_Polozky INNER JOIN " & _
                    "        dbo.DOPRAVA_Sloupce ON dbo.DOPRAVA_CIS_SeznamDoprav_Polozky.SloupecID = dbo.DOPRAVA_Sloupce.ID INNER JOIN " & _
                    "        dbo.DOPRAVA_CIS_SeznamDoprav ON dbo.DOPRAVA_CIS_SeznamDoprav_Polozky.DopravaID = dbo.DOPRAVA_CIS_SeznamDoprav.ID LEFT OUTER JOIN " & _
                    "        dbo.DOPRAVA_Sloupce_Typy ON dbo.DOPRAVA_Sloupce.Zdroj_Informace = dbo.DOPRAVA_Sloupce_Typy.ID " & _
                    " WHERE   dbo.DOPRAVA_CIS_SeznamDoprav.ID=" & cDopravaID & " AND " & _
                    "        dbo.DOPRAVA_Sloupce.Pole_Polozky='" & NETCore.Database.CorrectSQLString(cSloupec) & "'", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs.EOF = False Then
                Dim cRet As String = InputBox("Zadejte hodnotu pro položku nákladového listu : " & Trim(rs.Fields("Nazev_Polozky").Value & ""), "Položka nákladového listu")
                If cRet <> "" Then
                    zl_Get_Udaj_Dynamicky = cRet
                Else
                    zl_Get_Udaj_Dynamicky = ""
                End If
            Else
                zl_Get_Udaj_Dynamicky = ""
            End If
            rs.Close()
            rs = Nothing

        End Function


        ''' <summary>
        ''' Reads any column of the carrier row by name. A name that is not a column of that table
        ''' makes ADO raise an error, and an unknown carrier gives an empty string.
        ''' </summary>
        Public Function zl_Get_UdajZeSloupce(ByVal cDopravaID As Long, ByVal cSloupec As String) As String

            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOPRAVA_CIS_SeznamDoprav where ID=" & cDopravaID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                zl_Get_UdajZeSloupce = Trim(rs.Fields(Trim(cSloupec)).Value & "")
            Else
                zl_Get_UdajZeSloupce = ""
            End If
            rs.Close()
            rs = Nothing

        End Function

        ''' <summary>
        ''' Builds the next number of a carrier series and advances the stored counter by one in the
        ''' same step. The returned number is the value before the increment, padded with zeros to
        ''' the configured width. For example, prefix "AB", width 6, counter 42 and suffix "X" give
        ''' "AB000042X" and store 43. A counter already as wide as the width gets no padding. An
        ''' unknown carrier returns an empty string and changes nothing.
        ''' </summary>
        Public Function zl_Get_CiselnaRada(ByVal cDopravaID As Long, ByVal cTypRady As NakladovyList.c_Typ_Rady) As String

            Dim cPrefix, cSufix, cCislo As String
            Dim cVyuziteCislo As Long
            Dim cPocetZnaku As Integer
            Dim I As Integer

            cPrefix = ""
            cSufix = ""
            cCislo = ""


            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOPRAVA_CIS_SeznamDoprav where ID=" & cDopravaID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then

                If cTypRady = NakladovyList.c_Typ_Rady.c_NakladovyList Then
                    cPrefix = Trim(rs.Fields("s_CisRada_ZnakyPred").Value & "")
                    cSufix = Trim(rs.Fields("s_CisRada_ZnakyZa").Value & "")
                    cPocetZnaku = Val(rs.Fields("s_CisRada_PocetMist").Value & "")
                    cVyuziteCislo = Val(rs.Fields("s_CisRada_Vyuzito").Value & "")
                    rs.Fields("s_CisRada_Vyuzito").Value = Val(rs.Fields("s_CisRada_Vyuzito").Value & "") + 1
                ElseIf cTypRady = NakladovyList.c_Typ_Rady.c_CarovyKod Then
                    cPrefix = Trim(rs.Fields("s_CarKod_ZnakyPred").Value & "")
                    cSufix = Trim(rs.Fields("s_CarKod_ZnakyZa").Value & "")
                    cPocetZnaku = Val(rs.Fields("s_CarKod_PocetMist").Value & "")
                    cVyuziteCislo = Val(rs.Fields("s_CarKod_Vyuzito").Value & "")
                    rs.Fields("s_CarKod_Vyuzito").Value = Val(rs.Fields("s_CarKod_Vyuzito").Value & "") + 1
                End If

                rs.Update()
            Else
                rs.Close()
                Return ""
            End If
            rs.Close()
            rs = Nothing

            zl_Get_CiselnaRada = cPrefix
            For I = 1 To cPocetZnaku - Len(Trim(cVyuziteCislo))
                zl_Get_CiselnaRada = zl_Get_CiselnaRada & "0"
            Next I

            zl_Get_CiselnaRada = zl_Get_CiselnaRada & Trim(cVyuziteCislo)
            zl_Get_CiselnaRada = zl_Get_CiselnaRada & cSufix

        End Function

        ''' <summary>
        ''' Compares the barcode counter with its end value. When an end is set and 100 or fewer
        ''' numbers remain, the difference is returned, for example end 500 and counter 460 give 40.
        ''' No end, or more than 100 remaining, gives -1, as does any error after it is reported. An
        ''' unknown carrier returns 0, the same value as an exhausted series.
        ''' </summary>
        Public Function Test_CisRada(ByVal c_ID_Doprava As Integer) As Integer
            Try
                Dim rs As New ADODB.Recordset
                Dim StartPoint As Integer
                Dim EndPoint As Integer
                Dim Notice As Integer

                rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & c_ID_Doprava, ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If rs.EOF = False Then
                    StartPoint = Val(Trim(rs.Fields("s_CarKod_Vyuzito").Value & ""))
                    EndPoint = Val(Trim(rs.Fields("s_CarKod_Konec").Value & ""))
                    Notice = Val(Trim(rs.Fields("s_CarKod_Upozornit").Value & ""))
                    rs.Close()

                    If EndPoint > 0 Then
                        If EndPoint - StartPoint <= 100 Then
                            Return EndPoint - StartPoint
                        ElseIf EndPoint - StartPoint = 0 Then 'Is New End
                            Return 0
                        Else
                            Return -1
                        End If
                    Else
                        Return -1 'Nezadáno nic kontrolovat
                    End If
                End If
                rs.Close()
                rs = Nothing
            Catch
                NETCore.UserInterface.UI.RaiseErr("Chyba :" & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Reads or overwrites only the dynamic EAN of a note on the current connection; reading a
        ''' missing note gives an empty string.
        ''' </summary>
        Public Shared Property EANDynamic(ByVal IDNaklList As Integer) As String
            Get
                Dim rs As New ADODB.Recordset
                rs.Open("SELECT * from DOPRAVA_NakladoveListy where ID=" & IDNaklList, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = False Then
                    EANDynamic = Trim(rs.Fields("EAN_Dynamic").Value & "")
                Else
                    EANDynamic = ""
                End If
                rs.Close()
                rs = Nothing
            End Get
            Set(ByVal value As String)
                Try
                    Dim rs As New ADODB.Recordset
                    ' The UPDATE is executed through Recordset.Open. A failure is logged as an
                    ' event for event-type interfaces and shown in a message box otherwise, and it
                    ' is never passed on to the caller.
                    rs.Open("UPDATE DOPRAVA_NakladoveListy SET EAN_Dynamic='" & NETCore.Database.CorrectSQLString(value) & "' WHERE ID=" & IDNaklList, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs = Nothing
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try
            End Set
        End Property

        
    End Class
End Namespace
