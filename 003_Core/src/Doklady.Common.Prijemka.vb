' Creates stock-movement document headers and item rows through updatable ADO recordsets, and runs
' automatic items for issued documents. Both internal_Add methods take a fresh ID from
' Core.NETCore.Database.NewID, open the row with that ID, fill its fields and save them with
' Update. They return the ID, or -1 on failure. AUTOMAT_Start checks a setting and gathers the
' document's transport, customer, country and item total. It then hands them to
' AUTOMAT_AddAutomatickePolozky, which evaluates each product listed in AUTOMAT against that
' document.
Partial Public Class CoreOld


    ''' <summary>
    ''' Builds a header with ID_Typ 4 whose supplier text names the target warehouse. The method
    ''' only edits an existing row and never calls AddNew, so it relies on NewID having already
    ''' created the row with that ID.
    ''' </summary>
    Public Function internal_AddPrevodVydejka(ByVal IDSklad As Integer, ByVal ID_SkladCilovy As Integer, Optional ByVal Poznamka As String = "") As Integer
        Dim RS As New ADODB.Recordset
        Try
            Dim NewID As Integer = Core.NETCore.Database.NewID("DOKLADY_Prijemky")
            Dim OldID As Integer = -1

            ' Cursor type 2 and lock type 3 are adOpenDynamic and adLockOptimistic, which make the
            ' single selected row editable.
            RS.Open("SELECT * from DOKLADY_Prijemky where ID=" & NewID, CurrentConnection.mdCurrent.ADO, 2, 3)

            ' EOF here means no row exists for the new ID. The user is warned and -1 is returned.
            If RS.EOF = False Then
                RS.Fields("ID_Typ").Value = 4
                RS.Fields("ID_Sklad").Value = IDSklad
                RS.Fields("ID_Stredisko").Value = CurrentConnection.mdCurrent.IDStredisko
                RS.Fields("ID_DruhVydeje").Value = 9999

                ' The target warehouse appears only as text. All numeric partner references below
                ' are set to -1.
                RS.Fields("Dodavatel_Text").Value = Core.Sklad.UI.NazevSkladu(ID_SkladCilovy, True)

                RS.Fields("ID_Dodavatel").Value = -1
                RS.Fields("ID_Objednatel").Value = -1
                RS.Fields("ID_Prijemce").Value = -1
                RS.Fields("Cislo").Value = "<---<není>--->"
                ' The timestamp comes from the server clock rather than the workstation.
                RS.Fields("Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RS.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                RS.Fields("ID_Doprava").Value = -1
                RS.Fields("Poznamka").Value = Poznamka
                RS.Fields("ID_FormaUhrady").Value = -1
                RS.Fields("ID_Zasilka").Value = -1

                RS.Update()
                ' OldID changes only after Update succeeds, so any earlier exit leaves -1 as the
                ' result.
                OldID = NewID
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:894#>"), MsgBoxStyle.Exclamation)
            End If

            RS.Close()


            Return OldID

        Catch

            ' On any error the recordset is closed if it is still open, and -1 is returned.
            ' Callers must treat -1 as failure.
            Core.NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:894#>") & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            If RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
            Return -1
        End Try
    End Function


    ''' <summary>
    ''' Adds one item row linked to the header through ID_Prijemka, with ID_Doklad and ID_DodaciList
    ''' set to -1. The product comes from the stock card, and the unit and VAT rate come from the
    ''' product.
    ''' </summary>
    Public Function internal_AddPohyb_Polozka(ByVal IDPohyb As Integer, ByVal IDSkladKarta As Integer, ByVal Mnozstvi As Double, ByVal Poznamka As String, ByVal CenaMJ As Double, ByVal CenaMJ_Pult As Double, ByVal Pohyb As enums_DruhPohybu, ByVal SourceGUID As Object) As Integer


        Dim RS As New ADODB.Recordset
        Try
            Dim OldID As Integer = -1

            RS.Open("SELECT * from DOKLADY_Polozky Where ID=" & Core.NETCore.Database.NewID("DOKLADY_Polozky"), CurrentConnection.mdCurrent.ADO, 2, 3)


            If RS.EOF = False Then
                RS.Fields("ID_Prijemka").Value = IDPohyb
                RS.Fields("ID_Doklad").Value = -1
                RS.Fields("ID_DodaciList").Value = -1
                RS.Fields("ID_Produkt").Value = df.internal_SkladGetIDProduktu(IDSkladKarta)
                RS.Fields("ID_SkladKarta").Value = IDSkladKarta
                RS.Fields("ID_DruhPohybu").Value = Pohyb
                ' ID_Produkt is read back from the field just written. Appending "" before Val
                ' turns a null into 0.
                RS.Fields("ID_MJednotka").Value = df.PRODUKTY_GetIDMernaJednotka_Zakladni(Val(RS.Fields("ID_Produkt").Value & ""))
                RS.Fields("ID_DPH").Value = Core.NETCore.Produkty.Skupina.DPHSazba(Val(RS.Fields("ID_Produkt").Value & "")).IDSazba
                RS.Fields("DPHSazba").Value = Core.NETCore.Produkty.Skupina.DPHSazba(Val(RS.Fields("ID_Produkt").Value & "")).Sazba
                RS.Fields("ID_Typ").Value = 1

                ' Incoming kinds fill Mnozstvi_Prijem and outgoing kinds fill Mnozstvi_Vydej. Any
                ' other enum value leaves both quantities unset.
                Select Case Pohyb
                    Case enums_DruhPohybu.Prijem

                        RS.Fields("Mnozstvi_Prijem").Value = Mnozstvi

                    Case enums_DruhPohybu.PrevodZeSkladu

                        RS.Fields("Mnozstvi_Prijem").Value = Mnozstvi
                    Case enums_DruhPohybu.Vydej

                        RS.Fields("Mnozstvi_Vydej").Value = Mnozstvi
                    Case enums_DruhPohybu.PrevodNaSklad

                        RS.Fields("Mnozstvi_Vydej").Value = Mnozstvi

                End Select


                RS.Fields("Cizi_Nazev").Value = ""
                RS.Fields("Cizi_Kod").Value = ""
                ' CenaMJ_Pult feeds Cena_MJ_Pult, Cena_MJ and Cena_Celkem, while CenaMJ feeds the
                ' discounted and foreign fields. For example, with Pult 120, CenaMJ 100 and
                ' quantity 3, Cena_Celkem is 360 and Cena_Celkem_PoSleve and Cena_Celkem_Cizi are
                ' both 300.
                RS.Fields("Cena_MJ_Pult").Value = CenaMJ_Pult
                RS.Fields("Cena_MJ").Value = CenaMJ_Pult
                RS.Fields("Cena_Celkem").Value = CenaMJ_Pult * Mnozstvi
                RS.Fields("Cena_MJ_PoSleve").Value = CenaMJ
                RS.Fields("Cena_Celkem_PoSleve").Value = CenaMJ * Mnozstvi

                ' VAT is based on CenaMJ, not the counter price. The total VAT is computed on the
                ' line total rather than by multiplying DPH_MJ by the quantity.
                Dim DPH_MJ As structure_DPH = Me.NUMERIC_DPH_Vypocet(CenaMJ, RS.Fields("DPHSazba").Value, enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                Dim DPH_Celkem As structure_DPH = Me.NUMERIC_DPH_Vypocet(CenaMJ * Mnozstvi, RS.Fields("DPHSazba").Value, enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)

                RS.Fields("Cena_MJ_DPH").Value = DPH_MJ.DPHCastka
                RS.Fields("Cena_Celkem_DPH").Value = DPH_Celkem.DPHCastka

                RS.Fields("Cena_MJ_Cizi").Value = CenaMJ
                RS.Fields("Cena_Celkem_Cizi").Value = CenaMJ * Mnozstvi
                RS.Fields("Sleva_Procenta").Value = 0.0
                RS.Fields("Sleva_Castka").Value = 0.0


                RS.Fields("PrijmoutNaSklad").Value = 1
                RS.Fields("PrijmutoNaSklad").Value = 1


                RS.Fields("GUIDSource").Value = SourceGUID

                RS.Update()
                ' The returned ID is read from the saved row.
                OldID = RS.Fields("ID").Value

            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:895#>"), MsgBoxStyle.Exclamation)
                OldID = -1
            End If

            RS.Close()

            Return OldID


        Catch

            Core.NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:896#>") & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            If RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
            Return -1
        End Try

    End Function

#Region "Automatické položky"


    ''' <summary>
    ''' Does nothing when automatic items are switched off in settings.
    ''' </summary>
    Public Sub AUTOMAT_Start(ByVal ID_Doklad As Integer)

        Try

            If Setting.SettingForAutomatickePolozky.PouzivatAutomatickePolozky = False Then
                Exit Sub
            End If


            ' These lookups run for any ID_Doklad. Only the final call is skipped when the ID is
            ' not positive.
            Dim ID_Doprava As Integer = Core.NETCore.Doklady.Vydane.Doklad.IDDoprava(ID_Doklad)
            Dim ID_Kontakt As Integer = Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(ID_Doklad)
            Dim ID_Stat As Integer = Core.NETCore.Partneri.Partner.IDCountry(ID_Kontakt)

            ' internal_GetCenaDokladuCelkem returns Integer, so the Double sum is rounded to a
            ' whole number. For example, 1234.5 becomes 1234 and 1235.5 becomes 1236, because VB
            ' rounds halves to even.
            Dim Castka As Double = internal_GetCenaDokladuCelkem(ID_Doklad)


            If ID_Doklad > 0 Then
                AUTOMAT_AddAutomatickePolozky(ID_Doklad, ID_Kontakt, ID_Doprava, ID_Stat, Castka)
            End If

        Catch
            ' This also catches the exception rethrown by internal_GetCenaDokladuCelkem, so a
            ' failed total stops the automatic items for this document.
            Core.NETCore.UserInterface.UI.RaiseErr("Chyba  : " & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try


    End Sub

    ''' <summary>
    ''' Sums the discounted line totals of one document's items. HAVING filters the grouped rows,
    ''' leaving at most one group. The nolock hint lets uncommitted rows be counted.
    ''' </summary>
    Public Function internal_GetCenaDokladuCelkem(ByVal ID_Doklad As Integer) As Integer

        Dim CMD As New SqlClient.SqlCommand

        Try
            CMD.CommandText = "SELECT SUM(Cena_Celkem_PoSleve) as Cena from DOKLADY_Polozky with (nolock) GROUP BY ID_Doklad HAVING ID_Doklad=" & ID_Doklad

            CMD.Connection = Core.NETCore.Database.Connection

            Dim Cena As Double = Core.NETCore.Database.cSysnum(CMD.ExecuteScalar() & "")

            Return Cena
        Catch ex As Exception
            ' The Events interface logs an event instead of showing a dialog. Both paths rethrow
            ' afterwards.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Throw
        Finally
            ' Runs on success and on error, so the command is always closed.
            Core.NETCore.Database.Close(CMD)
        End Try


    End Function

    ''' <summary>
    ''' Reads each distinct product in AUTOMAT and passes it, along with the document's context, to
    ''' internal_Automat_Vyhodnotit. Errors are shown or logged but not rethrown, so the caller
    ''' continues.
    ''' </summary>
    Public Sub AUTOMAT_AddAutomatickePolozky(ByVal ID_Doklad As Integer, ByVal ID_Kontakt As Integer, ByVal ID_Doprava As Integer, ByVal ID_Stat As Integer, ByVal Castka As Double)


        Dim CMD As New SqlClient.SqlCommand
        Dim DR As SqlClient.SqlDataReader

        Try

            CMD.CommandText = "SELECT ID_Produkt from AUTOMAT with (nolock) group by ID_Produkt"

            CMD.Connection = Core.NETCore.Database.Connection
            DR = CMD.ExecuteReader

            Do While DR.Read

                internal_Automat_Vyhodnotit(ID_Doklad, Val(DR.Item("ID_Produkt") & ""), ID_Kontakt, ID_Doprava, ID_Stat, Castka)
            Loop

            ' Exit Sub inside Try still runs the Finally block, so the reader and command are
            ' closed.
            Exit Sub
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Core.NETCore.Database.Close(DR, CMD)
        End Try


    End Sub


#End Region


End Class
