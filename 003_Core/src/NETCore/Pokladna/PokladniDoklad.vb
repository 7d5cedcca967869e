' Creates and reads cash vouchers in DOKLADY_PrijmoveDoklady for issued documents, and passes
' instance-level Add, Delete and Open calls on to an object registered through SetNew. Create,
' CreateIncome and CreateOutcome follow one path. Each reads the document's total and paid amount
' and returns -1 when they differ by less than 0.009. Otherwise it takes a number from a number
' series and a new ID, fills that voucher row by UPDATE with amounts and exchange rate, then books
' a payment through UHRADY_Add. The properties read or set single voucher columns by ID through
' Database.Connection, while the private helpers read the source document from DOKLADY over the
' ADO connection.
Imports Core.NETCore.Pokladna.Enums

Namespace NETCore.Pokladna
''' <summary>hromadne funkce tykajici se pokladnich dokladu </summary>
Public Class PokladniDoklad
    Implements IxlezaInterface_PokladniDoklad
    ''' <summary>vrati novou instanci</summary>
    Public Shared ReadOnly Property GetInterface() As PokladniDoklad
        Get
            ' Each access builds a fresh instance that holds no state of its own, because every
            ' instance member only forwards to the shared interface slot.
            Return New PokladniDoklad
        End Get
    End Property
    ''' <summary>
    ''' aplikace medzi vrstva slouzici pro ulozeni interfacu
    ''' ktery se ma pouzit pro vytvareni a manipulaci s doklady
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        ' The slot is shared and read on every Add, Delete and Open call, so registering a new
        ' object redirects all existing instances as well.
        IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass = InterfaceClass
    End Sub
    ''' <summary>
    ''' Vytvoreni noveho pokladniho dokladu
    ''' </summary>
    ''' <returns>Vraci ID noveho pokladniho dokladu</returns>
    Public Function Add() As Integer Implements IxlezaInterface_PokladniDoklad.Add
        ' Each Add overload passes its arguments unchanged to the object in the shared slot and
        ' returns whatever voucher ID that object produces.
        Return IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Add
    End Function
    ''' <summary>
    ''' Vytvoreni noveho pokladniho dokladu
    ''' </summary>
    ''' <returns>Vraci ID noveho pokladniho dokladu</returns>
    Public Function Add(ByVal Typ As TypPohybu, ByVal IDMena As Integer) As Integer Implements IxlezaInterface_PokladniDoklad.Add
        Return IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Add(Typ, IDMena)
    End Function
    ''' <summary>
    ''' Vytvoreni noveho pokladniho dokladu
    ''' </summary>
    ''' <returns>Vraci ID noveho pokladniho dokladu</returns>
    Public Function Add(ByVal IDMena As Integer) As Integer Implements IxlezaInterface_PokladniDoklad.Add
        Return IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Add(IDMena)
    End Function
    ''' <summary>
    ''' Vytvoreni noveho pokladniho dokladu
    ''' </summary>
    ''' <param name="IDMena">ID meny</param>
    ''' <param name="IDUzivatel">ID uzivatele </param>
    ''' <returns>Vraci ID noveho pokladniho dokladu</returns>
    Public Function Add(ByVal IDMena As Integer, ByVal IDUzivatel As Integer, ByVal ShowTypDialog As Boolean, Optional ByVal Typ As TypPohybu = TypPohybu.Prijmovydoklad) As Integer Implements IxlezaInterface_PokladniDoklad.Add
        ' Typ falls back to Prijmovydoklad when omitted; ShowTypDialog is only passed on, so what
        ' it does depends on the registered object.
        Return IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Add(IDMena, IDUzivatel, ShowTypDialog, Typ)
    End Function
    ''' <summary>smaze pokladni doklad</summary>
    ''' <returns>vraci vysledek operace tzn. uspech ci nikoliv </returns>
    ''' <Date>25.7.2006</Date>
    Public Function Delete(ByVal ID As Integer) As Boolean Implements IxlezaInterface_PokladniDoklad.Delete
        ' Delete and Open forward to the registered object in the same way as Add; the Boolean
        ' result of Delete comes straight from it.
        Return IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Delete(ID)
    End Function
    ''' <summary>otevre doklad prijmovy</summary> 
    ''' <param name="ID">ID prijmoveho dokladu</param>
    Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_PokladniDoklad.Open
        IxlezaInterfaceClass_PokladniDoklad.iInterfaceClass.Open(ID)
    End Sub
    ''' <summary>
    ''' Chooses the number series in Create: PD_Ostatni takes the plain income or outgoing series,
    ''' PD_Pargonu takes their PG variants.
    ''' </summary>
    Public Enum TypRadyPD
        PD_Pargonu = 1
        PD_Ostatni = 2
    End Enum
#Region "Funkce k vytvoreni pokladniho dokladu"
    ''' <summary>
    ''' Vytváří pokladní doklad daného dokladu
    ''' </summary>
    ''' <param name="CreateCashDocument">Pokud je false, pokladní doklad se nevytvoří.</param>
    ''' <returns>Vraci ID Hotoveho pokladniho dokladu</returns>
    Public Shared Function Create(ByVal IDDoklad As Integer, ByVal Typ As TypRadyPD, Optional ByVal CreateCashDocument As Boolean = True) As Integer
        Try
            Dim Castka_Uhrazena As Double                                                               ' Jiz uhrezena cast dokladu
            Dim CastkaOK As Double                                                                      ' Castka dokladu
            Dim CastkaZbyva As Double                                                                   ' Vypocitana castka zbyvajici na uhrade
            Dim Vysledek As Double                                                                      ' Vysledna castka na uhrade
            Dim CisloDokladu As String = ""                                                             ' Cislo pokladniho dokladu ( prijem | vydaj )
            Dim TypDoklad As Integer = -1                                                               ' Typ dokladu
            Dim cmd As System.Data.SqlClient.SqlCommand
            Dim MyID As Integer
            Dim IDMeny As Integer
            Dim IDMenyZakl As Integer
            Dim Kurz As Double = 1
            Dim Mena As Core.NETCore.WorldRegions.ExchangeRates.ExchnageRate
            Castka_Uhrazena = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka_Uhrazeno
            CastkaOK = 0
            ' A cancelled (storno) document counts as total 0, so any amount already paid on it
            ' becomes an amount to give back through an outgoing voucher.
            If Doklady.Vydane.Doklad.StornoDocumentSimple(IDDoklad) Then
                CastkaOK = 0
            Else
                CastkaOK = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka
            End If
            ' Differences strictly inside plus or minus 0.009 count as settled and return -1
            ' before any ID is taken or row written; e.g. total 100.00 and paid 99.995 gives 0.005
            ' and returns -1.
            If Val(CastkaOK) - Val(Castka_Uhrazena) > -0.009 And Val(CastkaOK) - Val(Castka_Uhrazena) < 0.009 Then Return -1
            ' The remaining amount is kept positive, and direction is carried by the voucher kind
            ' and the payment sign instead. Example: total 1000 and paid 1200 gives -200, so
            ' CastkaZbyva is 200 on an outgoing voucher.
            CastkaZbyva = Math.Abs(CastkaOK - Castka_Uhrazena)
            Vysledek = Val(CastkaZbyva)
            CisloDokladu = ""
            TypDoklad = -1                                                                              ' 1 - prijem, 2 - vydaj
            If CreateCashDocument Then
                ' Overpaid or cancelled documents get an outgoing voucher (ID_Druh 2), underpaid
                ' ones an income voucher (ID_Druh 1), numbered by CislenaRada_Konecna. A Typ
                ' outside the two enum values leaves CisloDokladu empty but still sets the kind.
                If CastkaOK - Castka_Uhrazena < 0 Then
                    If Typ = TypRadyPD.PD_Ostatni Then
                        CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniVydajovy)                                    ' Je to vydaj typ=2
                    ElseIf Typ = TypRadyPD.PD_Pargonu Then
                        CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniVydajovyPG)                                  ' Je to vydaj typ=2
                    End If
                    TypDoklad = 2
                ElseIf CastkaOK - Castka_Uhrazena > 0 Then
                    If Typ = TypRadyPD.PD_Ostatni Then
                        CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniPrijmovy)                                    ' Je to prijem typ=1
                    ElseIf Typ = TypRadyPD.PD_Pargonu Then
                        CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniPrijmovyPG)                                  ' Je to prijem typ=1
                    End If
                    TypDoklad = 1
                Else
                    ' Reached only when neither comparison holds, since differences near zero
                    ' already returned above.
                    Return -1
                End If
                ' The new ID is taken before the row is written, and the statement below is an
                ' UPDATE, so it changes data only if a row with this ID already exists in
                ' DOKLADY_PrijmoveDoklady.
                MyID = Core.NETCore.Database.NewID("DOKLADY_PrijmoveDoklady")
                ' The voucher currency comes from UniversalController, while the payment booked
                ' below gets its currency from inte_GetMena, which reads DOKLADY.ID_Mena.
                IDMeny = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMena
                IDMenyZakl = Core.Setting.SettingForMenaKurz.HlavniObchodniMena
                Kurz = 1
                ' Kurz stays 1 for documents in the main trading currency; otherwise it is the
                ' base rate of the document currency, so Castka_Zakladni = CastkaZbyva * Kurz,
                ' e.g. 200 at rate 25 gives 5000.
                If IDMenyZakl <> IDMeny Then
                    Mena = Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMeny)
                    Kurz = Mena.KurzZaklad
                End If
                ' Castka and Castka_Cela both hold the positive remaining amount and Castka_Hal is
                ' fixed at 0. Datum is the SQL server's time and the contact is the document's
                ' customer from IDOdberatel.
                cmd = New SqlClient.SqlCommand("UPDATE DOKLADY_PrijmoveDoklady SET " & _
                    "   ID_Druh=" & TypDoklad & "" & _
                    ",        Cislo='" & Database.CorrectSQLString(CisloDokladu) & "'" & _
                    ",        ID_Doklad=" & IDDoklad & "" & _
                    ",        Datum= GetDate()" & _
                    ",        ID_Kontakt=" & Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDoklad) & "" & _
                    ",        ID_Mena=" & IDMeny & "" & _
                    ",        ID_MenaZakladni=" & IDMenyZakl & "" & _
                    ",        Kurz=" & Database.cSQLnum(Kurz) & "" & _
                    ",        Castka=" & Database.cSQLnum(CastkaZbyva) & "" & _
                    ",        Castka_Cela=" & Database.cSQLnum(Vysledek) & "" & _
                    ",        Castka_Hal=0.0,        Castka_Slovy='" & Core.Tools.StringFunctions.NumberToWord(Vysledek) & "' " & _
                    ",        Castka_Zakladni=" & Database.cSQLnum(CastkaZbyva * Kurz) & "" & _
                    ",        ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & _
                    " WHERE  ID=" & MyID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                ' The payment takes the sign of the difference, is linked to the new voucher ID
                ' and is dated by server time. E.g. total 1000 with 400 paid books +600 as
                ' PrijmovyDoklad, and total 1000 with 1200 paid books -200 as VydajovyDoklad.
                If CastkaOK - Castka_Uhrazena < 0 Then
                    Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, MyID, Core.Uhrady.ZpusobyUhrady.VydajovyDoklad, 1, inte_GetMena(IDDoklad), CastkaZbyva * -1, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
                ElseIf CastkaOK - Castka_Uhrazena > 0 Then
                    Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, MyID, Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad, 1, inte_GetMena(IDDoklad), CastkaZbyva, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
                End If
                ' Callers get a voucher ID only on this path; every other exit of Create returns
                ' -1.
                Return MyID
            Else
                If CastkaOK - Castka_Uhrazena < 0 Then
                    ' With CreateCashDocument False no voucher is written. The payment is booked
                    ' as PlatebniKarta with -1 as the voucher ID, and the function returns -1
                    ' because no voucher exists.
                    Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, -1, Core.Uhrady.ZpusobyUhrady.PlatebniKarta, 1, inte_GetMena(IDDoklad), CastkaZbyva * -1, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
                ElseIf CastkaOK - Castka_Uhrazena > 0 Then
                    Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, -1, Core.Uhrady.ZpusobyUhrady.PlatebniKarta, 1, inte_GetMena(IDDoklad), CastkaZbyva, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
                End If
                Return -1
            End If
        Catch ex As Exception
            ' Errors go to the private event list in the Events interface and to a message box
            ' otherwise. They are not rethrown.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' This -1 cannot be told apart from the settled-document and no-voucher results, so
            ' callers cannot detect the failure from the return value.
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Vytvori prijmovy pokladni doklad
    ''' </summary>
    ''' <param name="IDDoklad">Id vydaneho dokladu</param>
    ''' <param name="NegateCashDocument">When cash document is required to be credit.</param>
    Public Shared Function CreateIncome(ByVal IDDoklad As Integer, ByVal NegateCashDocument As Boolean) As Integer
        Try
            Dim Castka_Uhrazena As Double                                                               ' Jiz uhrezena cast dokladu
            Dim CastkaOK As Double                                                                      ' Castka dokladu
            Dim CastkaZbyva As Double                                                                   ' Vypocitana castka zbyvajici na uhrade
            Dim Vysledek As Double                                                                      ' Vysledna castka na uhrade
            Dim Typ As String = ""                                                                      ' Typ pokladniho dokladu ( prijem | vydaj )
            Dim TypDoklad As Integer = -1                                                               ' Typ dokladu
            Dim cmd As System.Data.SqlClient.SqlCommand
            Dim MyID As Integer
            Dim IDMeny As Integer
            Dim IDMenyZakl As Integer
            Dim Kurz As Double = 1
            Dim Mena As Core.NETCore.WorldRegions.ExchangeRates.ExchnageRate


            ' Same paid amount, storno handling and plus or minus 0.009 tolerance as Create, so a
            ' settled document returns -1 before any ID is taken.
            Castka_Uhrazena = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka_Uhrazeno
            CastkaOK = 0
            If Doklady.Vydane.Doklad.StornoDocumentSimple(IDDoklad) Then
                CastkaOK = 0
            Else
                CastkaOK = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka
            End If
            If Val(CastkaOK) - Val(Castka_Uhrazena) > -0.009 And Val(CastkaOK) - Val(Castka_Uhrazena) < 0.009 Then Return -1
            ' Unlike Create, the difference keeps its sign and NegateCashDocument flips it, so an
            ' overpaid document yields a negative income voucher. Example: total 1000 and paid
            ' 1200 gives -200, or +200 with the flag set.
            CastkaZbyva = (CastkaOK - Castka_Uhrazena) * IIf(NegateCashDocument, -1, 1)
            Vysledek = Val(CastkaZbyva)
            ' Always the plain income series and ID_Druh 1; there is no choice between number
            ' series here.
            Typ = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniPrijmovy)  ' Je to prijem typ=1
            TypDoklad = 1
            ' New ID, currency, rate and the UPDATE follow Create, but Castka, Castka_Cela and
            ' Castka_Zakladni may be negative because CastkaZbyva is signed.
            MyID = Core.NETCore.Database.NewID("DOKLADY_PrijmoveDoklady")
            IDMeny = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMena
            IDMenyZakl = Core.Setting.SettingForMenaKurz.HlavniObchodniMena
            Kurz = 1
            If IDMenyZakl <> IDMeny Then
                Mena = Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMeny)
                Kurz = Mena.KurzZaklad
            End If
            cmd = New SqlClient.SqlCommand("UPDATE DOKLADY_PrijmoveDoklady SET " & _
                    "   ID_Druh=" & TypDoklad & "" & _
                    ",        Cislo='" & Database.CorrectSQLString(Typ) & "'" & _
                    ",        ID_Doklad=" & IDDoklad & "" & _
                    ",        Datum= GetDate()" & _
                    ",        ID_Kontakt=" & Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDoklad) & "" & _
                    ",        ID_Mena=" & IDMeny & "" & _
                    ",        ID_MenaZakladni=" & IDMenyZakl & "" & _
                    ",        Kurz=" & Database.cSQLnum(Kurz) & "" & _
                    ",        Castka=" & Database.cSQLnum(CastkaZbyva) & "" & _
                    ",        Castka_Cela=" & Database.cSQLnum(Vysledek) & "" & _
                    ",        Castka_Hal=0.0,        Castka_Slovy='" & Core.Tools.StringFunctions.NumberToWord(Vysledek) & "' " & _
                    ",        Castka_Zakladni=" & Database.cSQLnum(CastkaZbyva * Kurz) & "" & _
                    ",        ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & _
                    " WHERE  ID=" & MyID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            ' Past the tolerance check the amounts always differ, so the payment is always booked,
            ' as PrijmovyDoklad with the same signed amount written to the voucher.
            If CastkaOK <> Castka_Uhrazena Then
                Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, MyID, Core.Uhrady.ZpusobyUhrady.PrijmovyDoklad, 1, inte_GetMena(IDDoklad), CastkaZbyva, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
            End If
            Return MyID
        Catch ex As Exception
            ' Errors are reported as in Create, either as a private event or a message box, and
            ' swallowed, with -1 returned.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Creates outcome for document.
    ''' </summary>
    ''' <param name="NegateCashDocument">When cash document is required to be credit.</param>
    Public Shared Function CreateOutcome(ByVal IDDoklad As Integer, ByVal NegateCashDocument As Boolean) As Integer
        Try
            Dim Castka_Uhrazena As Double                                                               ' Jiz uhrezena cast dokladu
            Dim CastkaOK As Double                                                                      ' Castka dokladu
            Dim CastkaZbyva As Double                                                                   ' Vypocitana castka zbyvajici na uhrade
            Dim Vysledek As Double                                                                      ' Vysledna castka na uhrade
            Dim Typ As String = ""                                                                      ' Typ pokladniho dokladu ( prijem | vydaj )
            Dim TypDoklad As Integer = -1                                                               ' Typ dokladu
            Dim cmd As System.Data.SqlClient.SqlCommand
            Dim MyID As Integer
            Dim IDMeny As Integer
            Dim IDMenyZakl As Integer
            Dim Kurz As Double = 1
            Dim Mena As Core.NETCore.WorldRegions.ExchangeRates.ExchnageRate


            ' Same amount reading, storno handling and tolerance check as Create and CreateIncome.
            Castka_Uhrazena = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka_Uhrazeno
            CastkaOK = 0
            If Doklady.Vydane.Doklad.StornoDocumentSimple(IDDoklad) Then
                CastkaOK = 0
            Else
                CastkaOK = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka
            End If
            If Val(CastkaOK) - Val(Castka_Uhrazena) > -0.009 And Val(CastkaOK) - Val(Castka_Uhrazena) < 0.009 Then Return -1
            ' The signed difference, flipped by NegateCashDocument, is what the voucher row
            ' stores; e.g. total 1000 and paid 1200 gives -200 without the flag.
            CastkaZbyva = (CastkaOK - Castka_Uhrazena) * IIf(NegateCashDocument, -1, 1)
            Vysledek = Val(CastkaZbyva)
            ' Always the plain outgoing series and ID_Druh 2, whatever the sign of the amount.
            Typ = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_PokladniVydajovy) ' Je to vydaj typ=2
            TypDoklad = 2
            ' Currency, rate and UPDATE steps match Create; since CastkaZbyva is signed,
            ' Castka_Zakladni keeps that sign too.
            MyID = Core.NETCore.Database.NewID("DOKLADY_PrijmoveDoklady")
            IDMeny = Core.NETCore.Doklady.UniversalController.Castka(IDDoklad).IDMena
            IDMenyZakl = Core.Setting.SettingForMenaKurz.HlavniObchodniMena
            Kurz = 1
            If IDMenyZakl <> IDMeny Then
                Mena = Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMeny)
                Kurz = Mena.KurzZaklad
            End If
            cmd = New SqlClient.SqlCommand("UPDATE DOKLADY_PrijmoveDoklady SET " & _
                "   ID_Druh=" & TypDoklad & "" & _
                ",        Cislo='" & Database.CorrectSQLString(Typ) & "'" & _
                ",        ID_Doklad=" & IDDoklad & "" & _
                ",        Datum= GetDate()" & _
                ",        ID_Kontakt=" & Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDoklad) & "" & _
                ",        ID_Mena=" & IDMeny & "" & _
                ",        ID_MenaZakladni=" & IDMenyZakl & "" & _
                ",        Kurz=" & Database.cSQLnum(Kurz) & "" & _
                ",        Castka=" & Database.cSQLnum(CastkaZbyva) & "" & _
                ",        Castka_Cela=" & Database.cSQLnum(Vysledek) & "" & _
                ",        Castka_Hal=0.0,        Castka_Slovy='" & Core.Tools.StringFunctions.NumberToWord(Vysledek) & "' " & _
                ",        Castka_Zakladni=" & Database.cSQLnum(CastkaZbyva * Kurz) & "" & _
                ",        ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & _
                " WHERE  ID=" & MyID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            If CastkaOK <> Castka_Uhrazena Then
                ' The flag is applied a second time here, so the booked VydajovyDoklad payment
                ' always equals the raw difference whatever NegateCashDocument is. With total
                ' 1000, paid 400 and the flag set, the voucher holds -600 while the payment is
                ' +600.
                Core.Uhrady.Uhrada.UHRADY_Add(IDDoklad, MyID, Core.Uhrady.ZpusobyUhrady.VydajovyDoklad, 1, inte_GetMena(IDDoklad), CastkaZbyva * IIf(NegateCashDocument, -1, 1), Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "")
            End If
            Return MyID
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try
    End Function
#End Region
    ''' <summary>
    ''' vrati vysi castky pokladniho dokladu
    ''' </summary>
    ''' <param name="ID">ID pokladniho dokladu</param>
    ''' <returns>vraci vysi castky pokladniho dokladu</returns>
    Public Shared ReadOnly Property Castka(ByVal ID As Integer) As Double
        Get
            ' Reads without locks; a missing row or NULL Castka reaches cSysnum as an empty
            ' string, because Nothing or DBNull joined with "" gives "".
            Dim cmd As New SqlClient.SqlCommand("SELECT Castka FROM DOKLADY_PrijmoveDoklady with (nolock) WHERE ID=" & ID, Database.Connection)
            Castka = Database.cSysnum(cmd.ExecuteScalar & "")
            Database.Close(cmd)
        End Get
    End Property
    ''' <summary>
    ''' vrati datum vystaveni dokladu
    ''' </summary>
    ''' <param name="ID">ID dokladu</param>
    ''' <returns>databazova hodnota DATA</returns>
    Public Shared ReadOnly Property DatumVystaveni(ByVal ID As Integer) As Date
        Get
            Try
                ' A missing row makes ExecuteScalar return Nothing, which converts to the default
                ' Date. A NULL Datum fails the conversion, and the Catch returns the local current
                ' time instead.
                Dim cmd As New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY_PrijmoveDoklady with (nolock) WHERE ID=" & ID, Database.Connection)
                DatumVystaveni = cmd.ExecuteScalar
                Database.Close(cmd)
            Catch
                DatumVystaveni = Now
            End Try
        End Get
    End Property
    ''' <summary>
    ''' vrati ID meny daneho dokladu
    ''' </summary>
    ''' <param name="ID">ID dokladu</param>
    ''' <returns>Vraci ID meny daneho dokladu</returns>
    Public Shared ReadOnly Property IDMena(ByVal ID As Integer) As Integer
        Get
            ' Val of an empty string is 0, so a missing row or NULL currency yields 0.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Mena FROM DOKLADY_PrijmoveDoklady with (nolock) WHERE ID=" & ID, Database.Connection)
            IDMena = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
        End Get
    End Property
    ''' <summary>
    ''' vrati ID vlastnika dokladu ( tzn. uzivatele )
    ''' </summary>
    ''' <param name="ID">ID dokladu</param>
    ''' <returns>vraci ID vlastnika dokladu</returns>
    Public Shared Property IDUzivatel(ByVal ID As Integer) As Integer
        Get
            ' As with IDMena, a missing row or NULL owner yields 0.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Uzivatel FROM DOKLADY_PrijmoveDoklady with (nolock) WHERE ID=" & ID, Database.Connection)
            IDUzivatel = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Database.Connection
            Try
                ' The tab after UPDATE is only SQL whitespace. Failures are shown in a message box
                ' whatever the interface type and are not rethrown, and Finally closes the command
                ' on both paths.
                cmd.CommandText = "UPDATE" & vbTab & "DOKLADY_PrijmoveDoklady" & _
                " SET ID_Uzivatel=" & value & _
                " WHERE ID=" & ID
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                Database.Close(cmd)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' funkce pro upravu pokladniho dokladu
    ''' </summary>
    ''' <Date>10.8.2006</Date>
    Private Shared Function inte_GetCastka(ByVal IDDoklad As Integer) As Double
        ' Reads the document's foreign-currency amount from DOKLADY over the ADO connection with a
        ' read-only keyset cursor, returning 0 when the document row is absent.
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT Castka_Cizi from DOKLADY where ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            inte_GetCastka = Database.cSysnum(rs.Fields("Castka_Cizi").Value & "")
        Else
            inte_GetCastka = 0
        End If
        rs.Close()
        rs = Nothing
    End Function
    ''' <summary>
    ''' funkce pro upravu pokladniho dokladu
    ''' </summary>
    ''' <Date>10.8.2006</Date>
    Private Shared Function inte_GetMena(ByVal IDDoklad As Integer) As Double
        Dim rs As New ADODB.Recordset
        ' Returns the document's currency ID from DOKLADY as a Double, or -1 when the row is
        ' absent; all three create methods pass this value to UHRADY_Add as the payment currency.
        rs.Open("SELECT ID_Mena from DOKLADY where ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            inte_GetMena = Val(rs.Fields("ID_Mena").Value & "")
        Else
            inte_GetMena = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

End Class
End Namespace
