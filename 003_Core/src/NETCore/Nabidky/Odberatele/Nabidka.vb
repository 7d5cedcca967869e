' Creates and maintains customer offer headers in NABIDKY and their lines in NABIDKY_Polozky,
' using SQL text built by concatenation and run on the shared Connection. Create takes an ID from
' Database.NewID and fills that header row with an UPDATE. It then calls the three ImportInfo
' methods to copy supplier, customer and recipient details onto the same row, all picked by the
' customer's currency. CreateItem writes lines the same way, Tisknuto reads and sets the printed
' flag, and the two Delete methods remove a header with its lines or a single line. The instance
' members forward to an object stored by SetNew, so SetNew has to run before any of them is used.
Imports System.Data.SqlClient
Imports Core.Doklady
Imports Core.NETCore.Partneri
Imports Core.NETCore.Nabidky.Odberatele.Interfaces


Namespace NETCore.Nabidky.Odberatele
    ''' <summary>
    ''' The shared members do all the database work themselves. The instance members implement the
    ''' interface by forwarding to one shared object, so every instance calls the same target.
    ''' </summary>
    Public Class Nabidka : Implements IxlezaInterface_Nabidky
        ''' <summary>
        ''' Each read returns a fresh instance. The instances hold no state of their own, so which
        ''' one a caller uses does not change what Add or Open do.
        ''' </summary>
        Public Shared ReadOnly Property GetNew() As Nabidka
            Get
                Return New Nabidka
            End Get
        End Property
        ''' <summary>
        ''' The object is stored in a shared field and replaces any earlier one. Every instance's
        ''' Add and Open then go to it, including instances created before this call.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Nabidky.iInterfaceClass = InterfaceClass
        End Sub
        ''' <summary>
        ''' These three members return whatever the stored object returns. Nothing is checked or
        ''' translated here.
        ''' </summary>
        Public Overloads Function Add() As Integer Implements IxlezaInterface_Nabidky.Add
            Return IxlezaInterfaceClass_Nabidky.iInterfaceClass.Add
        End Function
        Public Overloads Function Add(ByVal IDOdberatel As Integer, ByVal IDPrijemce As Integer) As Integer Implements IxlezaInterface_Nabidky.Add
            Return IxlezaInterfaceClass_Nabidky.iInterfaceClass.Add(IDOdberatel, IDPrijemce)
        End Function
        Public Overloads Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Nabidky.Open
            Return IxlezaInterfaceClass_Nabidky.iInterfaceClass.Open(ID)
        End Function


        ''' <summary>
        ''' This overload creates a header with no foreign currency: ID_Mena_Cizi is -1 and Kurz is
        ''' 1. It returns the new ID, or -1 if the ID allocation or the header UPDATE throws. Errors
        ''' inside the ImportInfo calls are handled there and do not change the return value.
        ''' </summary>
        Public Shared Function Create( _
                    ByVal IDOberatel As Integer, _
                    ByVal IDPrijemce As Integer, _
                    ByVal IDZavedl As Integer, _
                    ByVal IDVyrizuje As Integer, _
                    ByVal IDStredisko As Integer, _
                    ByVal Datum As Date) As Integer

            Dim cmd_Save As New SqlClient.SqlCommand

            Try

                ' The header is written with an UPDATE rather than an INSERT, so a row with this
                ' ID must already exist when the UPDATE runs. If none does, SQL Server changes
                ' zero rows without raising an error, and NewID is still returned.
                Dim NewID As Integer = Database.NewID("NABIDKY")

                ' ID_Typ is fixed at 2 and ID_Pripad at -1. Cislo is the value from
                ' CislenaRada_Konecna for NabidkaOdberateli, quoted as text, and Cislo_2 and
                ' Poznamka start empty. ID_Mena always comes from the main business currency
                ' setting.
                cmd_Save.CommandText = "UPDATE " & _
                "    NABIDKY " & _
                "SET  " & _
                "      ID_Typ=" & 2 & "," & _
                "      ID_Odberatel=" & IDOberatel & "," & _
                "      ID_Prijemce=" & IDPrijemce & "," & _
                "      ID_Zavedl=" & IDZavedl & "," & _
                "      ID_Vyrizuje=" & IDVyrizuje & "," & _
                "      ID_Stredisko=" & IDStredisko & "," & _
                "      ID_Pripad=-1," & _
                "      Datum=" & cSQLDat(Datum) & "," & _
                "      Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.NabidkaOdberateli) & "'," & _
                "      Cislo_2=''," & _
                "      Poznamka=''," & _
                "      ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & "," & _
                "      ID_Mena_Cizi=-1 ," & _
                "      Kurz=1 " & _
                "WHERE " & _
                "     ID=" & NewID


                cmd_Save.Connection = Connection
                cmd_Save.ExecuteNonQuery()
                ' The command is closed here before the imports, which build their own commands.
                ' The Finally block calls Close on it again.
                Database.Close(cmd_Save)

                ' All three imports receive the customer's currency from Partner.IDCurrency. That
                ' currency also chooses the supplier's bank account and the recipient's partner
                ' data. Each import swallows its own errors, so a header with some blank detail
                ' columns can still be returned as a success.
                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoDodavatel(NewID, Partner.IDCurrency(IDOberatel))
                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoOdberatel(NewID, IDOberatel, Partner.IDCurrency(IDOberatel))
                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoPrijemce(NewID, IDPrijemce, Partner.IDCurrency(IDOberatel))

                Return NewID

            Catch
                Return -1
            Finally
                Database.Close(cmd_Save)
            End Try

        End Function

        ''' <summary>
        ''' This overload matches the first one except for currency. It stores IDMenaCizi as the
        ''' foreign currency and formats Kurz through cSQLnum. For example, IDMenaCizi=3 and
        ''' Kurz=25.5 write ID_Mena_Cizi=3 and Kurz set to cSQLnum(25.5).
        ''' </summary>
        Public Shared Function Create( _
                    ByVal IDOberatel As Integer, _
                    ByVal IDPrijemce As Integer, _
                    ByVal IDZavedl As Integer, _
                    ByVal IDVyrizuje As Integer, _
                    ByVal IDStredisko As Integer, _
                    ByVal Datum As Date, ByVal IDMenaCizi As Integer, ByVal Kurz As Double) As Integer


            Dim cmd_Save As New SqlClient.SqlCommand

            Try

                Dim NewID As Integer = Database.NewID("NABIDKY")

                cmd_Save.CommandText = "UPDATE " & _
                "    NABIDKY " & _
                "SET  " & _
                "      ID_Typ=" & 2 & "," & _
                "      ID_Odberatel=" & IDOberatel & "," & _
                "      ID_Prijemce=" & IDPrijemce & "," & _
                "      ID_Zavedl=" & IDZavedl & "," & _
                "      ID_Vyrizuje=" & IDVyrizuje & "," & _
                "      ID_Stredisko=" & IDStredisko & "," & _
                "      ID_Pripad=-1," & _
                "      Datum=" & cSQLDat(Datum) & "," & _
                "      Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.NabidkaOdberateli) & "'," & _
                "      Cislo_2=''," & _
                "      Poznamka=''," & _
                "      ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & "," & _
                "      ID_Mena_Cizi=" & IDMenaCizi & "," & _
                "      Kurz=" & cSQLnum(Kurz) & " " & _
                "WHERE " & _
                "     ID=" & NewID


                cmd_Save.Connection = Connection
                cmd_Save.ExecuteNonQuery()
                Database.Close(cmd_Save)

                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoDodavatel(NewID, Partner.IDCurrency(IDOberatel))
                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoOdberatel(NewID, IDOberatel, Partner.IDCurrency(IDOberatel))
                Core.NETCore.Nabidky.Odberatele.Nabidka.ImportInfoPrijemce(NewID, IDPrijemce, Partner.IDCurrency(IDOberatel))

                Return NewID

            Catch
                Return -1
            Finally
                Database.Close(cmd_Save)
            End Try

        End Function

        ''' <summary>
        ''' Vytvori novou polozku nabidky
        ''' </summary>
        ''' <returns>Vrací ID polozky</returns>
        Public Shared Function CreateItem( _
        ByVal ID_Typ As Core.Doklady.Enums.TypPolozky, _
        ByVal ID_Nabidka As Integer, _
        ByVal ID_Produkt As Integer, _
        ByVal Popis As String, _
        ByVal CenaMJ As Double, _
        ByVal CenaCelkem As Double, _
        ByVal SlevaProcenta As Double, _
        ByVal SlevaCastka As Double, _
        ByVal CenaMJPoSleve As Double, _
        ByVal CenaCelkemPoSleve As Double, _
        ByVal Mnozstvi As Double, _
        ByVal IDMena As Integer, _
        ByVal IDMJednotka As Integer, ByVal poznamka As String) As Integer

            Dim cmd_SaveItem As New SqlClient.SqlCommand

            Try

                ' Lines use the same allocate-then-UPDATE pattern on NABIDKY_Polozky. Prices,
                ' discounts and quantity are stored exactly as passed, with nothing derived or
                ' checked, so the caller must keep them consistent. For example,
                ' Cena_Celkem_PoSleve is not recomputed from Mnozstvi and CenaMJPoSleve.
                Dim NewID As Integer = Database.NewID("NABIDKY_Polozky")

                ' Popis and poznamka go through CorrectSQLString with 70 and 250, and numbers go
                ' through cSQLnum. ID_Typ concatenates as its underlying enum value.
                cmd_SaveItem.CommandText = " UPDATE " & _
                "NABIDKY_Polozky " & _
                "SET  " & _
                "     ID_Typ=" & ID_Typ & "," & _
                "     ID_Nabidka=" & ID_Nabidka & "," & _
                "     ID_Pripad=-1," & _
                "     ID_Produkt=" & ID_Produkt & "," & _
                "     Popis='" & CorrectSQLString(Popis, 70) & "' ," & _
                "     Cena_MJ=" & cSQLnum(CenaMJ) & "," & _
                "     Cena_Celkem=" & cSQLnum(CenaCelkem) & "," & _
                "     Sleva_Procenta=" & cSQLnum(SlevaProcenta) & "," & _
                "     Sleva_Castka= " & cSQLnum(SlevaCastka) & "," & _
                "     Cena_MJ_PoSleve=" & cSQLnum(CenaMJPoSleve) & "," & _
                "     Cena_Celkem_PoSleve=" & cSQLnum(CenaCelkemPoSleve) & "," & _
                "     Mnozstvi=" & cSQLnum(Mnozstvi) & "," & _
                "     ID_MJednotka=" & IDMJednotka & "," & _
                "     Poznamka='" & CorrectSQLString(poznamka, 250) & "'," & _
                "     ID_Mena=" & IDMena & " " & _
                "WHERE " & _
                "     ID=" & NewID

                cmd_SaveItem.Connection = Connection
                cmd_SaveItem.ExecuteNonQuery()
                ' NewID is returned even when the UPDATE matched no row. Only a thrown exception
                ' gives -1.
                Return NewID
            Catch
                Return -1
            Finally
                Database.Close(cmd_SaveItem)
            End Try
        End Function

        ''' <summary>
        ''' Unlike the other members, this property has no Catch block, so database errors reach the
        ''' caller.
        ''' </summary>
        Public Shared Property Tisknuto(ByVal ID As Integer) As Boolean
            Get
                ' Appending "" turns a missing row or a NULL into "", and Val("") is 0, so both
                ' read as False. Only a value that Val reads as 1 gives True; a stored 2, for
                ' example, reads as False. The nolock hint lets this read see uncommitted changes.
                Dim ocmd As New System.Data.SqlClient.SqlCommand("SELECT Printed FROM NABIDKY with (nolock) WHERE ID=" & ID, Connection)
                Try
                    Tisknuto = IIf(Val(ocmd.ExecuteScalar & "") = 1, True, False)
                Finally
                    Database.Close(ocmd)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' The setter writes 1 for True and 0 for False. An ID with no matching row is
                ' updated silently, with no error.
                Dim ocmd As New System.Data.SqlClient.SqlCommand("UPDATE NABIDKY SET Printed=" & IIf(value, 1, 0) & "  WHERE ID=" & ID, Connection)
                Try
                    ocmd.ExecuteNonQuery()
                Finally
                    Database.Close(ocmd)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' The header and all its lines are deleted in one batch between BEGIN TRAN and COMMIT.
        ''' True means only that no exception was thrown, so an ID that matches nothing still
        ''' returns True.
        ''' </summary>
        Public Shared Function DeleteConcept(ByVal ID As Integer) As Boolean

            Dim cmd_Delete As New SqlClient.SqlCommand
            Dim sSQL As String

            Try

                sSQL = "BEGIN TRAN DELETE NABIDKY WHERE ID=" & ID & _
                      " DELETE NABIDKY_Polozky where ID_Nabidka=" & ID & " COMMIT "
                cmd_Delete.CommandText = sSQL
                cmd_Delete.Connection = Connection
                cmd_Delete.ExecuteNonQuery()
                Return True

            Catch

                Return False

            Finally

                Database.Close(cmd_Delete)

            End Try

        End Function
        ''' <summary>
        ''' Removes one line by its own ID and leaves the header and the other lines untouched. As
        ''' with DeleteConcept, True does not mean a row existed.
        ''' </summary>
        Public Shared Function DeleteItemConcept(ByVal IDItem As Integer) As Boolean

            Dim cmd_DeleteItem As New SqlClient.SqlCommand
            Try
                cmd_DeleteItem.CommandText = "BEGIN TRAN  DELETE NABIDKY_Polozky WHERE ID=" & IDItem & " COMMIT "
                cmd_DeleteItem.Connection = Connection
                cmd_DeleteItem.ExecuteNonQuery()
                Return True

            Catch

                Return False

            Finally

                Database.Close(cmd_DeleteItem)

            End Try

        End Function


        ''' <summary>
        ''' Fills the DOD columns of offer ID with the company's seat address and the bank account
        ''' configured for IDMena. Errors are handled by the Catch below as its comment describes.
        ''' </summary>
        Public Shared Sub ImportInfoDodavatel(ByVal ID As Integer, ByVal IDMena As Integer)

            Dim cmd_Import As New SqlClient.SqlCommand

            Try

                ' The address comes from settings rather than a partner record, so every offer
                ' created gets the same supplier details. They are copied at that moment, and
                ' later changes to the settings do not reach offers already written.
                Dim Adresa As Setting.Structures.Adresa = Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla


                cmd_Import.CommandText = "UPDATE " & _
                       "    NABIDKY " & _
                       "SET " & _
                       "       Adresa_DOD_Nazev='" & CorrectSQLString(Adresa.Nazev, 140) & "'," & _
                       "       Adresa_DOD_Ulice='" & CorrectSQLString(Adresa.AdrUlice, 100) & "'," & _
                       "       Adresa_DOD_Mesto='" & CorrectSQLString(Adresa.AdrMesto, 140) & "'," & _
                       "       Adresa_DOD_PSC='" & CorrectSQLString(Adresa.AdrPSC, 10) & "'," & _
                       "       Adresa_DOD_Okres='" & CorrectSQLString(Adresa.AdrOkres, 50) & "'," & _
                       "       Adresa_DOD_Kraj='" & CorrectSQLString(Adresa.AdrKraj, 30) & "'," & _
                       "       Adresa_DOD_Stat='" & CorrectSQLString(Adresa.AdrStat, 50) & "'," & _
                       "       Adresa_DOD_ICO='" & CorrectSQLString(Adresa.ICO, 20) & "'," & _
                       "       Adresa_DOD_DIC='" & CorrectSQLString(Adresa.DIC, 20) & "'," & _
                       "       DOD_Banka_Nazev='" & CorrectSQLString(Setting.SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).NazevBanky, 120) & "'," & _
                       "       DOD_Banka_Ucet='" & CorrectSQLString(Setting.SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).CisloUctuProTisk, 50) & "' " & _
                       "WHERE" & _
                       "      ID=" & ID

                cmd_Import.Connection = Connection
                cmd_Import.ExecuteNonQuery()
                Database.Close(cmd_Import)



            Catch Exc As Exception

                ' With the Events interface the error is added as a private event; otherwise a message
                ' box is shown. Either way the exception is swallowed, so the caller gets no
                ' signal and these columns keep their previous values.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally

                Database.Close(cmd_Import)

            End Try


        End Sub
        ''' <summary>
        ''' Reads the customer through Partner.PartnerInfo for IDOdberatel and IDMena. It copies
        ''' name, address, ICO, DIC, phone and bank account into the ODB columns, with the same
        ''' error handling as ImportInfoDodavatel.
        ''' </summary>
        Public Shared Sub ImportInfoOdberatel(ByVal ID As Integer, ByVal IDOdberatel As Integer, ByVal IDMena As Integer)

            Dim cmd_Import As New SqlClient.SqlCommand

            Try

                ' If PartnerInfo throws, control goes to the Catch, no UPDATE runs and the ODB
                ' columns keep their earlier values.
                Dim Odberatel As Partner.PartnerData = Partner.PartnerInfo(IDOdberatel, IDMena)

                cmd_Import.CommandText = "UPDATE " &
                       "    NABIDKY " &
                       "SET " &
                       "       Adresa_ODB_Nazev='" & CorrectSQLString(Odberatel.NazevFirmy, 120) & "'," &
                       " Adresa_ODB_Ulice='" & CorrectSQLString(Odberatel.Adresa_Ulice, 100) & "'," &
                       " Adresa_ODB_Mesto='" & CorrectSQLString(Odberatel.Adresa_Mesto, 140) & "'," &
                       " Adresa_ODB_PSC='" & CorrectSQLString(Odberatel.Adesa_PSC, 10) & "'," &
                       " Adresa_ODB_Okres='" & CorrectSQLString(Odberatel.Adresa_Okres, 50) & "'," &
                       " Adresa_ODB_Kraj='" & CorrectSQLString(Odberatel.Adresa_Kraj, 30) & "'," &
                       " Adresa_ODB_Stat='" & CorrectSQLString(Odberatel.Adresa_Stat, 50) & "'," &
                       " Adresa_ODB_ICO='" & CorrectSQLString(Odberatel.nums_ICO, 20) & "'," &
                       " Adresa_ODB_DIC='" & CorrectSQLString(Odberatel.nums_DIC, 20) & "'," &
                       " Adresa_ODB_Tel='" & CorrectSQLString(Odberatel.kontakt_Telefon, 30) & "'," &
                       " ODB_Banka_Nazev='" & CorrectSQLString(Odberatel.BankovniUcet.NazevBanky, 120) & "'," &
                       " ODB_Banka_Ucet='" & CorrectSQLString(Odberatel.BankovniUcet.Ucet_Kompletni, 50) & "' " &
                       "WHERE" &
                       "      ID=" & ID

                cmd_Import.Connection = Connection
                cmd_Import.ExecuteNonQuery()
                Database.Close(cmd_Import)

            Catch Exc As Exception

                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally

                Database.Close(cmd_Import)

            End Try


        End Sub


        ''' <summary>
        ''' Works like ImportInfoOdberatel but writes the PRJ columns for the recipient. No bank
        ''' details are stored, and the phone goes to PRJ_Telefon rather than an Adresa_PRJ_ column.
        ''' When called from Create, IDMena is the customer's currency, not the recipient's.
        ''' </summary>
        Public Shared Sub ImportInfoPrijemce(ByVal ID As Integer, ByVal IDPrijemce As Integer, ByVal IDMena As Integer)

            Dim cmd_Import As New SqlClient.SqlCommand

            Try


                ' A failure here or in the UPDATE below is only reported, so the caller carries on
                ' with the recipient columns unchanged.
                Dim Prijemce As Partner.PartnerData = Partner.PartnerInfo(IDPrijemce, IDMena)

                cmd_Import.CommandText = "UPDATE " &
                       "    NABIDKY " &
                       "SET " &
                       "       Adresa_PRJ_Nazev='" & CorrectSQLString(Prijemce.NazevFirmy, 120) & "'," &
                       " Adresa_PRJ_Ulice='" & CorrectSQLString(Prijemce.Adresa_Ulice, 100) & "'," &
                       " Adresa_PRJ_Mesto='" & CorrectSQLString(Prijemce.Adresa_Mesto, 140) & "'," &
                       " Adresa_PRJ_PSC='" & CorrectSQLString(Prijemce.Adesa_PSC, 10) & "'," &
                       " Adresa_PRJ_Okres='" & CorrectSQLString(Prijemce.Adresa_Okres, 50) & "'," &
                       " Adresa_PRJ_Kraj='" & CorrectSQLString(Prijemce.Adresa_Kraj, 30) & "'," &
                       " Adresa_PRJ_Stat='" & CorrectSQLString(Prijemce.Adresa_Stat, 50) & "'," &
                       " Adresa_PRJ_ICO='" & CorrectSQLString(Prijemce.nums_ICO, 20) & "'," &
                       " Adresa_PRJ_DIC='" & CorrectSQLString(Prijemce.nums_DIC, 20) & "'," &
                       " PRJ_Telefon='" & CorrectSQLString(Prijemce.kontakt_Telefon, 30) & "' " &
                       "WHERE" &
                       "      ID=" & ID

                cmd_Import.Connection = Connection
                cmd_Import.ExecuteNonQuery()

                ' As in the other imports, Close runs here on success and again in Finally.
                Database.Close(cmd_Import)

            Catch Exc As Exception

                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally

                Database.Close(cmd_Import)

            End Try

        End Sub


    End Class

End Namespace
