' Builds the address of the head office and of a branch, and reads and writes warehouse and yes/no
' settings, all through SQL queries on the shared Database.Connection. The head-office address
' comes from the single GLOBAL_SidloFirmy row, or from the current cost centre's own row when that
' centre is flagged as a separate firm. The branch address starts from that head-office result and
' replaces only its street and contact fields when the branch row says its address differs. Each
' warehouse setting and each flag maps to one SET_ID row of Z_SYSTEM_GLOBAL_SETTING and is read on
' every get and written on every set, with nothing cached. Database values are appended to an
' empty string before Trim or Val, so null columns become empty text or zero.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.Strediska
Imports Core.Setting.Structures

Namespace Setting
    ''' <summary>
    ''' Has only shared members, so it is used without an instance; each property access runs its
    ''' own query, so reading a property in a loop costs one query per read.
    ''' </summary>
    Public Class SettingForProvozovnyStrediskaSklady

        ''' <summary>
        ''' The getter picks its source from the current cost centre's separate-firm flag, not from
        ''' whether the centre's address is filled in. It fills fields on the property's implicit
        ''' return value, which is what the getter hands back.
        ''' </summary>
        Public Shared ReadOnly Property AdresaSidla() As Adresa
            'Ziskani adresy stredisko, pokud pro stredisko neni vyplnena tak je adresa firmy 
            Get
                ' If any step throws, the catch reports the error and the getter still returns
                ' whatever fields were filled before the failure.
                Try
                    Dim cmd As SqlCommand
                    Dim srdr As SqlDataReader

                    ' False means the centre shares the company's head office, so the company-wide
                    ' row is read; True takes the centre's own row from PROVOZOVNY_CIS_Strediska.
                    If Stredisko.SamostatnaFirma(CurrentConnection.mdCurrent.IDStredisko) = False Then
                        ' Only the row with ID 1 is ever read, so the head-office table is treated
                        ' as holding a single record.
                        cmd = New SqlCommand("SELECT * FROM GLOBAL_SidloFirmy with (nolock) WHERE ID=1 ", Database.Connection)
                        srdr = cmd.ExecuteReader()
                        If srdr.Read() Then
                            ' A DBNull column appended to an empty string gives an empty string,
                            ' so Trim never receives a null value.
                            AdresaSidla.Nazev = Trim(srdr("ADR_Nazev") & "")
                            AdresaSidla.AdrUlice = Trim(srdr("ADR_Ulice") & "")
                            AdresaSidla.AdrMesto = Trim(srdr("ADR_Mesto") & "")
                            AdresaSidla.AdrPSC = Trim(srdr("ADR_PSC") & "")
                            AdresaSidla.AdrOkres = Trim(srdr("ADR_Okres") & "")
                            AdresaSidla.AdrKraj = Trim(srdr("ADR_Kraj") & "")
                            AdresaSidla.AdrStat = Trim(srdr("ADR_Stat") & "")
                            ' Derived from the same ADR_IDStat column that fills AdrIDStat below,
                            ' passed through Ciselnik.GetItem with 3 as its second argument.
                            AdresaSidla.AdrStatZkratka = NETCore.Ciselniky.Ciselnik.GetItem(Val(srdr("ADR_IDStat") & ""), 3)
                            AdresaSidla.AdrTelefon = Trim(srdr("ADR_Telefon") & "")
                            AdresaSidla.AdrFax = Trim(srdr("ADR_Fax") & "")
                            AdresaSidla.AdrMobil = Trim(srdr("ADR_Mobil") & "")
                            AdresaSidla.AdrEmail = Trim(srdr("ADR_Email") & "")
                            AdresaSidla.AdrWww = Trim(srdr("ADR_Www") & "")
                            ' Val of the empty string gives 0, so a found row with a null
                            ' ADR_IDStat yields 0, not the -1 set when no row exists.
                            AdresaSidla.AdrIDStat = Val(srdr("ADR_IDStat") & "")
                            AdresaSidla.ICO = Trim(srdr("ICO") & "")
                            AdresaSidla.DIC = Trim(srdr("DIC") & "")
                            AdresaSidla.DIC2 = Trim(srdr("ICDPH") & "")
                            ' Only a value of exactly 1 sets the flag; null, 0 or any other number
                            ' leaves it False.
                            If Val(srdr("PlatceDPH") & "") = 1 Then
                                AdresaSidla.PlatceDPH = True
                            Else
                                AdresaSidla.PlatceDPH = False
                            End If
                            AdresaSidla.SpisZnacka1 = Trim(srdr("SpisovaZnacka1") & "")
                            AdresaSidla.SpisZnacka2 = Trim(srdr("SpisovaZnacka2") & "")
                            AdresaSidla.SpisZnacka3 = Trim(srdr("SpisovaZnacka3") & "")
                            AdresaSidla.SpisZnacka4 = Trim(srdr("SpisovaZnacka4") & "")
                            ' Joins the four parts with single spaces and no trimming, so parts
                            ' "C", "1234", "" and "" give "C 1234" followed by two spaces.
                            AdresaSidla.SpisZnacka = AdresaSidla.SpisZnacka1 & " " & AdresaSidla.SpisZnacka2 & " " & AdresaSidla.SpisZnacka3 & " " & AdresaSidla.SpisZnacka4
                        Else
                            ' With no head-office row, every text field is emptied and AdrIDStat
                            ' gets -1, so callers receive a blank address rather than an error.
                            AdresaSidla.Nazev = ""
                            AdresaSidla.AdrUlice = ""
                            AdresaSidla.AdrMesto = ""
                            AdresaSidla.AdrPSC = ""
                            AdresaSidla.AdrOkres = ""
                            AdresaSidla.AdrKraj = ""
                            AdresaSidla.AdrStat = ""
                            AdresaSidla.AdrTelefon = ""
                            AdresaSidla.AdrFax = ""
                            AdresaSidla.AdrMobil = ""
                            AdresaSidla.AdrEmail = ""
                            AdresaSidla.AdrWww = ""
                            ' The -1 lets callers tell a missing row apart from a row whose state
                            ' column was empty, which gives 0.
                            AdresaSidla.AdrIDStat = -1
                            AdresaSidla.ICO = ""
                            AdresaSidla.DIC = ""
                            AdresaSidla.DIC2 = ""
                            AdresaSidla.PlatceDPH = False
                            AdresaSidla.SpisZnacka1 = ""
                            AdresaSidla.SpisZnacka2 = ""
                            AdresaSidla.SpisZnacka3 = ""
                            AdresaSidla.SpisZnacka4 = ""
                        End If
                        Database.Close(srdr, cmd)
                    Else 'Samostatna firma
                        ' The centre ID is taken from the current connection and inserted into the
                        ' query text.
                        cmd = New SqlCommand("SELECT * FROM PROVOZOVNY_CIS_Strediska with (nolock) WHERE ID= " & CurrentConnection.mdCurrent.IDStredisko, Database.Connection)
                        srdr = cmd.ExecuteReader()
                        If srdr.Read() Then
                            AdresaSidla.Nazev = Trim(srdr("ADR_Nazev") & "")
                            AdresaSidla.AdrUlice = Trim(srdr("ADR_Ulice") & "")
                            AdresaSidla.AdrMesto = Trim(srdr("ADR_Mesto") & "")
                            AdresaSidla.AdrPSC = Trim(srdr("ADR_PSC") & "")
                            AdresaSidla.AdrOkres = Trim(srdr("ADR_Okres") & "")
                            AdresaSidla.AdrKraj = Trim(srdr("ADR_Kraj") & "")
                            AdresaSidla.AdrStat = Trim(srdr("ADR_Stat") & "")
                            AdresaSidla.AdrStatZkratka = NETCore.Ciselniky.Ciselnik.GetItem(Val(srdr("ADR_IDStat") & ""), 3)
                            AdresaSidla.AdrTelefon = Trim(srdr("ADR_Telefon") & "")
                            AdresaSidla.AdrFax = Trim(srdr("ADR_Fax") & "")
                            AdresaSidla.AdrMobil = Trim(srdr("ADR_Mobil") & "")
                            AdresaSidla.AdrEmail = Trim(srdr("ADR_Email") & "")
                            AdresaSidla.AdrWww = Trim(srdr("ADR_Www") & "")
                            AdresaSidla.AdrIDStat = Val(srdr("ADR_IDStat") & "")
                            ' A centre row stores its registration numbers under ADR_ICO and
                            ' ADR_DIC instead of the ICO and DIC columns of the head-office table.
                            AdresaSidla.ICO = Trim(srdr("ADR_ICO") & "")
                            AdresaSidla.DIC = Trim(srdr("ADR_DIC") & "")
                            AdresaSidla.DIC2 = ""
                            ' A separate-firm centre is always reported as a VAT payer when its
                            ' row is found; no column is read for this.
                            AdresaSidla.PlatceDPH = True
                            AdresaSidla.SpisZnacka1 = ""
                            AdresaSidla.SpisZnacka2 = ""
                            AdresaSidla.SpisZnacka3 = ""
                            AdresaSidla.SpisZnacka4 = ""
                            ' Centre rows carry no register entries, so all five SpisZnacka fields
                            ' are emptied, including the joined one.
                            AdresaSidla.SpisZnacka = ""
                        Else
                            AdresaSidla.Nazev = ""
                            AdresaSidla.AdrUlice = ""
                            AdresaSidla.AdrMesto = ""
                            AdresaSidla.AdrPSC = ""
                            AdresaSidla.AdrOkres = ""
                            AdresaSidla.AdrKraj = ""
                            AdresaSidla.AdrStat = ""
                            AdresaSidla.AdrTelefon = ""
                            AdresaSidla.AdrFax = ""
                            AdresaSidla.AdrMobil = ""
                            AdresaSidla.AdrEmail = ""
                            AdresaSidla.AdrWww = ""
                            AdresaSidla.AdrIDStat = -1
                            AdresaSidla.ICO = ""
                            AdresaSidla.DIC = ""
                            AdresaSidla.DIC2 = ""
                            AdresaSidla.PlatceDPH = False
                            AdresaSidla.SpisZnacka1 = ""
                            AdresaSidla.SpisZnacka2 = ""
                            AdresaSidla.SpisZnacka3 = ""
                            AdresaSidla.SpisZnacka4 = ""
                        End If
                        ' Reader and command are passed to Database.Close only on the normal path;
                        ' the catch below does not call it.
                        Database.Close(srdr, cmd)
                    End If


                Catch
                    ' The error text comes from the legacy Err object rather than a caught
                    ' exception variable.
                    NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodInfo.GetCurrentMethod(), True)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Uses the branch ID of the current connection; an ID below 1 there falls through to the
        ''' head-office address in the overload below.
        ''' </summary>
        Public Shared ReadOnly Property AdresaProvozovny() As Adresa
            Get
                Return AdresaProvozovny(CurrentConnection.mdCurrent.IDProvozovna)
            End Get
        End Property

        ''' <summary>
        ''' The column is read with isnull(..., 1), so a null ADR_JakoSidlo counts as the same as
        ''' the head office. A missing branch row makes ExecuteScalar return Nothing, which becomes
        ''' "" and then 0, so the result is False; for example branch ID 0 returns False even though
        ''' AdresaProvozovny(0) returns the head-office address.
        ''' </summary>
        Public Shared ReadOnly Property AdresaProvozovnyStejnaJakoSidlo(ByVal IDProvozovna As Integer) As Boolean

            Get
                Dim mc As New SqlCommand("SELECT isnull(ADR_JakoSidlo,1) as ADR_JakoSidlo FROM PROVOZOVNY with (nolock) WHERE ID=" & IDProvozovna, Database.Connection)
                Dim value As Boolean
                ' Any non-zero number counts as True, so stored values 1 and 2 both mean the same
                ' as the head office.
                value = Val(mc.ExecuteScalar & "") <> 0
                Database.Close(mc)

                If value Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Returns the head-office address with its street, town, postcode, region, state and
        ''' contact fields replaced from the branch row, but only when that row has ADR_JakoSidlo
        ''' explicitly set to 0.
        ''' </summary>
        Public Shared ReadOnly Property AdresaProvozovny(ByVal ID As Integer) As Adresa
            Get
                Try
                    ' Zero and negative IDs, including -1, mean no branch and need no query.
                    If ID < 1 Then
                        Return AdresaSidla
                    Else
                        ' Starting from AdresaSidla keeps the head-office name, ICO, DIC, VAT flag
                        ' and register entries in the result, because the branch row only ever
                        ' overwrites address and contact fields.
                        AdresaProvozovny = AdresaSidla
                        Dim cmd As New SqlCommand("SELECT * FROM PROVOZOVNY with (nolock) WHERE ID=" & ID, Database.Connection)
                        Dim srdr As SqlDataReader = cmd.ExecuteReader()
                        If srdr.Read() Then 'Provozni adresa
                            ' The branch's own address is used only when ADR_JakoSidlo reads as 0.
                            ' A null here counts as same as head office, as in
                            ' AdresaProvozovnyStejnaJakoSidlo.
                            If Not IsDBNull(srdr("ADR_JakoSidlo")) AndAlso Val(srdr("ADR_JakoSidlo") & "") = 0 Then
                                AdresaProvozovny.AdrUlice = Trim(srdr("ADR_Ulice") & "")
                                AdresaProvozovny.AdrMesto = Trim(srdr("ADR_Mesto") & "")
                                AdresaProvozovny.AdrPSC = Trim(srdr("ADR_PSC") & "")
                                AdresaProvozovny.AdrOkres = Trim(srdr("ADR_Okres") & "")
                                AdresaProvozovny.AdrKraj = Trim(srdr("ADR_Kraj") & "")
                                AdresaProvozovny.AdrStat = Trim(srdr("ADR_Stat") & "")
                                AdresaProvozovny.AdrStatZkratka = NETCore.Ciselniky.Ciselnik.GetItem(Val(srdr("ADR_IDStat") & ""), 3)
                                AdresaProvozovny.AdrTelefon = Trim(srdr("ADR_Telefon") & "")
                                AdresaProvozovny.AdrFax = Trim(srdr("ADR_Fax") & "")
                                AdresaProvozovny.AdrMobil = Trim(srdr("ADR_Mobil") & "")
                                AdresaProvozovny.AdrEmail = Trim(srdr("ADR_Email") & "")
                                AdresaProvozovny.AdrWww = Trim(srdr("ADR_Www") & "")
                                AdresaProvozovny.AdrIDStat = Val(srdr("ADR_IDStat") & "")
                            End If
                        Else
                            ' For an unknown branch ID the address and contact fields are blanked
                            ' and AdrIDStat becomes -1, while the name and registration fields
                            ' copied from the head office remain.
                            AdresaProvozovny.AdrUlice = ""
                            AdresaProvozovny.AdrMesto = ""
                            AdresaProvozovny.AdrPSC = ""
                            AdresaProvozovny.AdrOkres = ""
                            AdresaProvozovny.AdrKraj = ""
                            AdresaProvozovny.AdrStatZkratka = ""
                            AdresaProvozovny.AdrStat = ""
                            AdresaProvozovny.AdrTelefon = ""
                            AdresaProvozovny.AdrFax = ""
                            AdresaProvozovny.AdrMobil = ""
                            AdresaProvozovny.AdrEmail = ""
                            AdresaProvozovny.AdrWww = ""
                            AdresaProvozovny.AdrIDStat = -1

                        End If
                        Database.Close(srdr, cmd)
                    End If

                Catch ex As Exception
                    ' On the Events interface the error goes to the private event list. Otherwise it
                    ' is shown in a message box.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Stores a warehouse ID under SET_ID 1001. The getter returns -1 for a missing row, a null
        ''' value or any value of zero or less; for example "12" reads as 12, while "0" or no row
        ''' reads as -1.
        ''' </summary>
        Public Shared Property SkladPrimarniZbozi() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1001", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                ' Callers can therefore test for -1 alone instead of checking for both 0 and
                ' negative values.
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                ' Service.VerifySetID runs before the UPDATE, with "-1" as its second argument;
                ' the UPDATE itself only changes a row that already has this SET_ID, so the call
                ' must come first.
                Service.VerifySetID(1001, "-1")
                ' The value is written as text without checks, so storing 0 reads back as -1
                ' through the getter.
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1001", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property

        ''' <summary>
        ''' Same read and write pattern as SkladPrimarniZbozi, on SET_ID 1002, with zero or less
        ''' read back as -1.
        ''' </summary>
        Public Shared Property SkladPrimarniMaterial() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1002", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(1002, "-1")
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1002", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern on SET_ID 1000101; a stored 0, a null or a missing row all read as -1.
        ''' </summary>
        Public Shared Property SkladNedodaneZbozi() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1000101", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(1000101, "-1")
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1000101", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property
        ''' <summary>
        ''' Same pattern on SET_ID 1000102, with -1 as the default passed to VerifySetID.
        ''' </summary>
        Public Shared Property SkladPoskozeneZbozi() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1000102", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(1000102, "-1")
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1000102", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property
        ''' <summary>
        ''' Same pattern on SET_ID 1000103, with any value of zero or less returned as -1.
        ''' </summary>
        Public Shared Property SkladNeobjednaneZbozi() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1000103", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(1000103, "-1")
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1000103", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern on SET_ID 1000104; for example a stored "-5" reads as -1, and a stored "7"
        ''' reads as 7.
        ''' </summary>
        Public Shared Property SkladReklamace() As Integer

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1000104", Database.Connection)
                Dim value As Integer
                value = Val(mc.ExecuteScalar & "")
                If value <= 0 Then value = -1
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(1000104, "-1")
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=1000104", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set
        End Property

        ''' <summary>
        ''' Stores a yes/no flag under SET_ID 700100040 as the text 1 or 0.
        ''' </summary>
        Public Shared Property PovolitPrijemNaVedlejsiSklady() As Boolean

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100040", Database.Connection)
                Dim value As Boolean
                ' Only a value that Val reads as exactly 1 gives True; a missing row, a null, 0 or
                ' 2 all give False.
                value = IIf(Val(mc.ExecuteScalar & "") = 1, True, False)
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Boolean)
                ' VerifySetID gets "0" as its second argument here, the same text the setter
                ' stores for False.
                Service.VerifySetID(700100040, "0")
                ' IIf returns 1 or 0 and the string concatenation turns it into the text '1' or
                ' '0', which is the form the getter compares against.
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=700100040", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set

        End Property
        ''' <summary>
        ''' Same flag pattern as PovolitPrijemNaVedlejsiSklady, on SET_ID 700100041, where only a
        ''' stored 1 reads as True.
        ''' </summary>
        Public Shared Property NabizetPrevodChybvDodavce() As Boolean

            Get
                Dim mc As New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100041 ", Database.Connection)
                Dim value As Boolean
                value = IIf(Val(mc.ExecuteScalar & "") = 1, True, False)
                Database.Close(mc)

                Return value
            End Get
            Set(ByVal value As Boolean)
                Service.VerifySetID(700100041, "0")
                ' Writes '1' for True and '0' for False, after VerifySetID has run for the same
                ' SET_ID.
                Dim mc As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=700100041 ", Database.Connection)
                mc.ExecuteNonQuery()
                Database.Close(mc)
            End Set

        End Property
    End Class

End Namespace
