' Records payments against documents as rows of DOKLADY_Uhrady, then carries a settled document
' over to the documents it pays. Rows are written either through sp_UHRADY or by taking an ID from
' Database.NewID and filling that row with an UPDATE. The UPDATE path converts the paid amount
' into the main trading currency with a rate. After most writes DorovnatSouvisejici runs. When the
' document is fully paid and is a factoring or offset document, it adds payments to every linked
' document through UHRADY_Add, which can cascade further.
Imports ADODB
Imports Core.CurrentConnection

Namespace Uhrady
Public Class Uhrada

    Public Enum enums_TypUhradyDokladu2 As Integer
        Rucne = 9
        System_Vyrovnani = 92
    End Enum

    ''' <summary>
    ''' Shorthand that passes -1 as IDUhrada.
    ''' </summary>
    Public Shared Sub AddNew(ByVal Datum As Date, ByVal IDTyp As ZpusobyUhrady, ByVal IDDoklad As Integer, ByVal Castka As Double, ByVal IDMenaUhrady As Integer)
        AddNew(Datum, IDTyp, IDDoklad, Castka, IDMenaUhrady, -1)
    End Sub
    ''' <summary>
    ''' All the work is done by sp_UHRADY. The date goes as dd.MM.yyyy HH:mm:ss text, and Replace
    ''' turns a comma decimal separator into a dot, so 12,5 is sent as 12.5. This path does not run
    ''' DorovnatSouvisejici.
    ''' </summary>
    Public Shared Sub AddNew(ByVal Datum As Date, ByVal IDTyp As ZpusobyUhrady, ByVal IDDoklad As Integer, ByVal Castka As Double, ByVal IDMenaUhrady As Integer, ByVal IDUhrada As Integer)
        Dim mRs As New ADODB.Recordset

        mRs.Open("EXEC sp_UHRADY '" & Format(Datum, "dd.MM.yyyy HH:mm:ss") & "', " & CInt(IDTyp) & ", " & IDDoklad & ", " & IDUhrada & ", " & Replace(Castka, ",", ".") & ", " & IDMenaUhrady, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        mRs = Nothing
    End Sub

   
    ''' <summary>
    ''' Works once per combination of document, source payment and type. A second call with the same
    ''' three values returns the existing row ID and changes nothing. Castka is in currency
    ''' IDMenaCizi. The result is the new row ID, or -1 if the first lookup failed.
    ''' </summary>
    Public Shared Function UHRADY_Add(ByVal IDDoklad As Integer, ByVal IDUhrada As Integer, ByVal IDTyp As ZpusobyUhrady, ByVal IDDruh As Integer, ByVal IDMenaCizi As Integer, ByVal Castka As Double, ByVal Datum As Date, Optional ByVal Poznamka As String = "", Optional ByVal SystemUser As Boolean = False, Optional ByVal iKurz As Double = -1) As Integer


        Dim SQL As New SqlClient.SqlCommand
        SQL.Connection = Database.Connection

        Dim IDUhradaDefined As Integer = -1
        Try


            SQL.CommandText = "SELECT ID from DOKLADY_Uhrady WHERE  ID_Doklad=" & IDDoklad & " AND        ID_Uhrada=" & IDUhrada & " AND        ID_Uhrada_Typ=" & CInt(IDTyp)

            ' ExecuteScalar gives Nothing when no row matches. Appending "" turns that into an
            ' empty string, and Val turns it into 0, so only an existing ID passes the test below.
            IDUhradaDefined = Val(SQL.ExecuteScalar & "")

            ' This Return leaves through Finally and skips DorovnatSouvisejici at the end. As a
            ' result, repeating the cascade for documents that are already linked adds nothing and
            ' starts no further cascade.
            If IDUhradaDefined > 0 Then Return IDUhradaDefined

            ' The UPDATE below fills only the row that carries this ID; no INSERT is issued here.
            IDUhradaDefined = Database.NewID("DOKLADY_Uhrady")

            Dim Kurz As Double

            ' A payment already in the main trading currency uses rate 1.0. Any other currency
            ' uses the base rate for IDMenaCizi on Datum.
            If IDMenaCizi = Setting.SettingForMenaKurz.HlavniObchodniMena Then
                Kurz = 1.0
            Else
                Dim kurzObj = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMenaCizi, Datum)
                Kurz = kurzObj.KurzZaklad
            End If

            ' An explicit iKurz, such as the one offsets pass, overrides both cases; -1 means no
            ' rate was given.
            If iKurz <> -1 Then Kurz = iKurz


            ' Castka holds the main-currency value and Castka_Cizi the amount as given, so 100 at
            ' Kurz 25 stores 2500 and 100. ID_Mena is always the main trading currency. SystemUser
            ' records user -3 instead of the current user.
            SQL.CommandText = "UPDATE     DOKLADY_Uhrady SET " &
                              "           ID_Doklad=" & IDDoklad & ", " &
                              "                   ID_Uhrada=" & IDUhrada & ", " &
                              "                   ID_Uhrada_Typ=" & CInt(IDTyp) & ", " &
                              "                   ID_Uhrada_Druh=" & IDDruh & ", " &
                              "                   Datum=" & Database.cSQLDat(Datum) & " , " &
                              "                   ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & ", " &
                              "                   ID_Mena_Cizi=" & IDMenaCizi & ", " &
                              "                   Castka=" & Database.cSQLnum(CDbl(Castka) * Kurz) & ", " &
                              "                   Castka_Cizi=" & Database.cSQLnum(CDbl(Castka)) & ", " &
                              "                   Kurz=" & Database.cSQLnum(Kurz) & ", " &
                              "                   Poznamka='" & Database.CorrectSQLString(Poznamka, 80) & "', " &
                              "                   ID_Uzivatel=" & IIf(SystemUser, -3, CurrentConnection.mdCurrent.User.ID) & " " &
                              "WHERE      ID=" & IDUhradaDefined

            SQL.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are reported and not rethrown. The Events interface gets an event, and any
            ' other gets a message box.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQL)
        End Try

        ' Runs even after a caught error. Related documents are still processed, and the returned
        ' ID may be a new one whose UPDATE failed.
        Call DorovnatSouvisejici(IDDoklad)
        Return IDUhradaDefined

    End Function
    ''' <summary>
    ''' Creates a row with -1 as source payment, type, kind and user, taking both currencies from
    ''' the document itself. The amount is in the document's foreign currency and is also stored as
    ''' Castka_Uhrady. The result is the new ID, or 0 if the error came before NewID.
    ''' </summary>
    Public Shared Function UHRADY_Add(ByVal IDDoklad As Integer, ByVal Castka As Double, ByVal Datum As Date) As Integer

        Dim SQL As New SqlClient.SqlCommand
        SQL.Connection = Database.Connection

        Dim IDUhrada As Integer
        Try


            Dim Kurz As Double

            Dim IDMena As Integer = -1


            SQL.CommandText = "SELECT ID_Mena FROM DOKLADY with(nolock) WHERE ID= " & IDDoklad

            IDMena = SQL.ExecuteScalar

            Dim IDMenaCizi As Integer = -1

            SQL.CommandText = "SELECT ID_Mena_Cizi FROM DOKLADY with(nolock) WHERE ID= " & IDDoklad

            IDMenaCizi = SQL.ExecuteScalar


            ' Uses the same rate rule as the other overload, but there is no override parameter
            ' here.
            If IDMenaCizi = Setting.SettingForMenaKurz.HlavniObchodniMena Then
                Kurz = 1.0
            Else
                Dim kurzObj = NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMenaCizi, Datum)
                Kurz = kurzObj.KurzZaklad
            End If

            IDUhrada = Database.NewID("DOKLADY_Uhrady")

            SQL.CommandText = "UPDATE     DOKLADY_Uhrady SET " &
                              "        ID_Doklad=" & IDDoklad & "," &
                              "            ID_Uhrada= -1 ," &
                              "            ID_Uhrada_Typ= -1 ," &
                              "            ID_Uhrada_Druh= - 1 ," &
                              "            Datum=" & Database.cSQLDat(Datum) & " ," &
                              "            Mena='---' ," &
                              "            ID_Mena=" & IDMena & "," &
                              "            ID_Mena_Cizi=" & IDMenaCizi & "," &
                              "            ID_Mena_Uhrady=" & IDMenaCizi & "," &
                              "            Castka=" & Database.cSQLnum(CDbl(Castka) * Kurz) & "," &
                              "            Castka_Cizi=" & Database.cSQLnum(CDbl(Castka)) & "," &
                              "            Castka_Uhrady = " & Database.cSQLnum(CDbl(Castka)) & "," &
                              "            Kurz=" & Database.cSQLnum(Kurz) & "," &
                              "            ID_Uzivatel = -1" &
                              "WHERE      ID=" & IDUhrada



            SQL.ExecuteNonQuery()

        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQL)
        End Try

        Call DorovnatSouvisejici(IDDoklad)
        Return IDUhrada

    End Function

    ''' <summary>
    ''' Changes the first row found for the document and source payment, whatever its type. Castka
    ''' here is in the main currency, the reverse of UHRADY_Add. If no row matches, nothing changes,
    ''' but DorovnatSouvisejici still runs.
    ''' </summary>
    Public Shared Sub UHRADA_Update(ByVal IDDoklad As Integer, ByVal IDUhrada As Integer, ByVal Castka As Double)

        Dim mRs As New ADODB.Recordset

        Dim IDUhradaDefined As Integer = -1

        mRs.Open("SELECT ID, Castka,Castka_Cizi, isnull(kurz,1.0) as Kurz  from DOKLADY_Uhrady WHERE  ID_Doklad=" & IDDoklad & " AND        ID_Uhrada=" & IDUhrada, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Not mRs.EOF Then
            IDUhradaDefined = Val(mRs.Fields("ID").Value & "")
            mRs.Fields("Castka").Value = Castka
            ' Castka is stored as given, and Castka_Cizi is derived from it with the stored rate,
            ' where null counts as 1.0. For example, Castka 200 at Kurz 25 gives Castka_Cizi 8.
            mRs.Fields("Castka_Cizi").Value = Castka / Database.cSysnum(mRs.Fields("Kurz").Value & "")

            mRs.Update()
        End If

        mRs.Close()
        mRs = Nothing

        DorovnatSouvisejici(IDDoklad)

    End Sub
    ''' <summary>
    ''' Performs the same update addressed by row ID. This overload does not run
    ''' DorovnatSouvisejici.
    ''' </summary>
    Public Shared Sub UHRADA_Update(ByVal ID As Integer, ByVal Castka As Double)

        Dim mRs As New ADODB.Recordset

        Dim IDUhrada As Integer = -1

        mRs.Open("SELECT ID_Doklad, Castka,Castka_Cizi, isnull(kurz,1.0) as Kurz  from DOKLADY_Uhrady WHERE  ID=" & ID, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Not mRs.EOF Then
            mRs.Fields("Castka").Value = Castka
            mRs.Fields("Castka_Cizi").Value = Castka / Database.cSysnum(mRs.Fields("Kurz").Value & "")

            IDUhrada = Val(mRs.Fields("ID_Doklad").Value & "")

            mRs.Update()

        End If

        mRs.Close()
        mRs = Nothing

    End Sub

    ''' <summary>
    ''' Runs sp_UHRADY_VyrovnaniKurzRozdilu for the document and then processes its related
    ''' documents.
    ''' </summary>
    Public Shared Sub Dorovnat(ByVal IDDoklad As Integer)

        Dim mrsVS As New ADODB.Recordset
        mrsVS.Open("EXEC sp_UHRADY_VyrovnaniKurzRozdilu " & IDDoklad, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        mrsVS = Nothing

        Call DorovnatSouvisejici(IDDoklad)


    End Sub
    ''' <summary>
    ''' Acts only when the document's payment state is Uhrazeno. Each of the two calls checks the
    ''' document's Druh itself, so at most one of them does anything. The latest payment date
    ''' becomes the date for factoring payments. Errors go to RaiseErr, not to the caller.
    ''' </summary>
    Public Shared Sub DorovnatSouvisejici(ByVal IDDoklad As Integer)
        Try
            Dim Datum As Date = DatumPosledniUhrady(IDDoklad)
            If NETCore.Doklady.UniversalController.Castka(IDDoklad).Uhrada = NETCore.Doklady.UniversalController.StavDokladu.Uhrazeno Then
                DOKLADY_Factoring_UhraditSouvisejiciDoklady(IDDoklad, Datum)
                DOKLADY_Zapocet_UhraditSouvisejiciDoklady(IDDoklad, Datum)
            End If

        Catch
            NETCore.UserInterface.UI.RaiseErr("Chyba : " & Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub

    Public Shared Sub DOKLADY_Factoring_UhraditSouvisejiciDoklady(ByVal IDFactoring As Integer, ByVal Datum As Date)
        Try
            Dim Factoring_Druh = NETCore.Doklady.UniversalController.Druh(IDFactoring)
            ' VB reads this as (Factoring_Druh = Factoring) = False, so it exits for every kind
            ' other than Factoring.
            If Factoring_Druh = Doklady.Enums.Druhy.Factoring = False Then Exit Sub

            '---------------------Propoji s Uhrazovane doklady--------------------
            Dim mrsDF As New ADODB.Recordset
            Dim CastkaOrig As Double
            Dim IDMenaCizi As Integer
            Dim IDDoklad As Integer

            ' Each row links the factoring document to a document it pays. That document gets a
            ' payment of the row's Castka in the row's ID_Mena, with the factoring ID as the
            ' source, so rows that were already paid are skipped.
            mrsDF.Open("SELECT * from DOKLADY_Factoring where ID_Factoring=" & IDFactoring, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While Not mrsDF.EOF
                Dim DokladCastka = NETCore.Doklady.UniversalController.Castka(IDFactoring)


                CastkaOrig = Database.cSysnum(mrsDF.Fields("Castka").Value & "")
                IDMenaCizi = Val(mrsDF.Fields("ID_Mena").Value & "")
                IDDoklad = Val(mrsDF.Fields("ID_Doklad").Value & "")

                ' A new payment here runs DorovnatSouvisejici on the linked document, so settling
                ' that document can cascade further.
                Call UHRADY_Add(IDDoklad, IDFactoring, ZpusobyUhrady.Factoring, 1, IDMenaCizi, CastkaOrig, Datum)

                mrsDF.MoveNext()
            Loop
            mrsDF.Close()
            mrsDF = Nothing
            '--------------------------------------------------------------------

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    Public Shared Sub DOKLADY_Zapocet_UhraditSouvisejiciDoklady(ByVal IDZapocet As Integer, ByVal Datum As Date)
        Try
            Dim Zapocet_Druh = NETCore.Doklady.UniversalController.Druh(IDZapocet)
            If Zapocet_Druh <> Doklady.Enums.Druhy.Zapocet Then Exit Sub

            '---------------------Propoji s Uhrazovane doklady--------------------
            Dim mrsDF As New ADODB.Recordset
            Dim CastkaOrig As Double
            Dim IDMenaCizi As Integer
            Dim IDDoklad As Integer

            mrsDF.Open("SELECT * from DOKLADY_Zapocty with (nolock) where ID_Zapocet=" & IDZapocet, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While Not mrsDF.EOF

                Dim ZapocetCastka = NETCore.Doklady.UniversalController.Castka(IDZapocet)
                Dim DatumVystaveni = NETCore.Doklady.Ostatni.Zapocet.DatumVystaveni(IDZapocet)

                ' Takes the row's Castka_Pouzita_Cizi and the row's own Kurz, which UHRADY_Add
                ' uses as an override unless it is -1. The date is the offset's DatumVystaveni,
                ' not Datum.
                CastkaOrig = Database.cSysnum(mrsDF.Fields("Castka_Pouzita_Cizi").Value & "")
                Dim kurz = Database.cSysnum(mrsDF.Fields("Kurz").Value & "")

                IDMenaCizi = Val(mrsDF.Fields("ID_Mena_Cizi").Value & "")
                IDDoklad = Val(mrsDF.Fields("ID_Doklad").Value & "")

                ' For Prijaty documents the amount is negated: 500 at Kurz 25 becomes Castka_Cizi
                ' -500 and Castka -12500.
                If NETCore.Doklady.UniversalController.Typ(IDDoklad) = Doklady.Enums.Typy.Prijaty Then CastkaOrig *= -1
                Call UHRADY_Add(IDDoklad, IDZapocet, ZpusobyUhrady.Zapocet, 1, IDMenaCizi, CastkaOrig, DatumVystaveni, "", False, kurz)

                mrsDF.MoveNext()
            Loop
            mrsDF.Close()
            mrsDF = Nothing
            '--------------------------------------------------------------------

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the latest payment date of the document. With no payments the SQL returns the
    ''' server's current date, and an empty result returns the local Now.
    ''' </summary>
    Public Shared Function DatumPosledniUhrady(ByVal IDDoklad As Integer) As Date

        Dim mRs As New ADODB.Recordset
        mRs.Open("SELECT isnull(MAX(Datum),getdate()) as Datum from DOKLADY_Uhrady WHERE ID_Doklad=" & IDDoklad, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            If Not mRs.EOF Then Return Core.DateTime.DateTimeFromString(mRs.Fields("Datum").Value & "") Else Return Now
        Finally
            mRs.Close()
        End Try

    End Function


    Public Shared Sub UHRADY_Show(ByVal IDDoklad As Integer)
        ' Does nothing unless the user holds permission 460.
        If Uzivatele.Opravneni.OveritOpravneni(460) = False Then Exit Sub

        With New FrmUhrady(IDDoklad)
            ' A modal active form gets a modal child that it owns. A non-modal active form gets a
            ' modeless child, which is not disposed here because disposing right after Show would
            ' close it. With no active form, the dialog is modal and has no owner.
            If Form.ActiveForm IsNot Nothing Then
                If Form.ActiveForm.Modal Then
                    .ShowDialog(Form.ActiveForm)
                    .Dispose()
                Else
                    .Show(Form.ActiveForm)
                End If
            Else
                .ShowDialog()
                .Dispose()
            End If
        End With
    End Sub

End Class
End Namespace
