' Reads and writes invoicing and receivables settings. Each setting is a text SET_VALUE row in
' Z_SYSTEM_GLOBAL_SETTING, keyed by a numeric SET_ID. Every property runs a new SqlCommand on
' Core.NETCore.Database.Connection on each access, so nothing is cached and each read shows the
' table as it is at that moment. Most getters turn the stored text into numbers with Val, so a
' missing row, a NULL or non-numeric text reads as zero. Every setter first calls
' Service.VerifySetID with the ID and a default text, then updates that row. The rounding and
' partner due-days lookups consult GLOBAL_Meny_Zaokrouhleni or SYSTEM_Kontakty first and fall back
' to the global rows.
Namespace Setting

    ''' <summary>
    ''' Has only shared members and keeps no fields. No member opens the connection itself: each
    ''' command simply takes Core.NETCore.Database.Connection and passes the command to
    ''' NETCore.Database.Close when finished.
    ''' </summary>
    Public Class SettingForDokladyFakturace

#Region " Doklady fakturace"

        ''' <summary>
        ''' Flag kept under SET_ID 28, stored as the text 1 or 0.
        ''' </summary>
        Public Shared Property UkladatDoDokladuAktualniStavPohledavek() As Boolean
            Get
                ' ExecuteScalar returns Nothing when no row has this SET_ID. Appending "" turns
                ' that, or a NULL, into an empty string.
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=28", Core.NETCore.Database.Connection)

                ' Val of an empty string is 0, so a flag never written reads False. Only text that
                ' parses to 1 gives True. For example, 2 or the word true both read False.
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    UkladatDoDokladuAktualniStavPohledavek = True
                Else
                    UkladatDoDokladuAktualniStavPohledavek = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                ' An UPDATE changes only rows that already exist, so VerifySetID runs first with
                ' the ID and the default text "0". With no row for ID 28, the write below would
                ' affect nothing.
                Service.VerifySetID(28, "0")
                ' IIf returns a boxed 1 or 0, and string concatenation turns it into the quoted
                ' text '1' or '0'. That is the only form the getter reads as True or False.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=28", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Same read and write pattern as the flag above, but for SET_ID 29, default "0".
        ''' </summary>
        Public Shared Property UkladatDoDokladuAktualniStavBonusovychBodu() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=29", Core.NETCore.Database.Connection)

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    UkladatDoDokladuAktualniStavBonusovychBodu = True
                Else
                    UkladatDoDokladuAktualniStavBonusovychBodu = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(29, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=29", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Flag under SET_ID 100129, read as True only when the stored text parses to 1.
        ''' </summary>
        Public Shared Property AktualizovatNakupniCenuPodlePrijemky() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=100129", Core.NETCore.Database.Connection)

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    AktualizovatNakupniCenuPodlePrijemky = True
                Else
                    AktualizovatNakupniCenuPodlePrijemky = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                ' Default "0", so a newly created row makes the getter read False.
                Service.VerifySetID(100129, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=100129", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 109909129, same 1/0 convention.
        ''' </summary>
        Public Shared Property AktualizovatProdejniCenuProVydejku() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=109909129", Core.NETCore.Database.Connection)

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    AktualizovatProdejniCenuProVydejku = True
                Else
                    AktualizovatProdejniCenuProVydejku = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(109909129, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=109909129", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 109909131, same 1/0 convention and default "0".
        ''' </summary>
        Public Shared Property OpravneniProZmenuCeny() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=109909131", Core.NETCore.Database.Connection)

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    OpravneniProZmenuCeny = True
                Else
                    OpravneniProZmenuCeny = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(109909131, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=109909131", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Global number of days under SET_ID 5. The partner overload Splatnost(IDPartner) also
        ''' returns this whenever the partner has no manual value.
        ''' </summary>
        Public Shared Property Splatnost() As Integer
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=5", Core.NETCore.Database.Connection)
                ' Val returns a Double, and assigning it to an Integer rounds to even: stored 14
                ' gives 14, and 14.5 gives 14. A missing or blank row gives 0.
                Splatnost = Val(cmd.ExecuteScalar & "")
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Integer)
                ' Default text "14" for a row created before the update.
                Service.VerifySetID(5, "14")
                ' Trim converts the Integer to text, so 30 is written as '30'.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=5", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Rounding style of a total. IDMena -1 asks for the global style under SET_ID 12. Any
        ''' other value asks for that currency's own style first.
        ''' </summary>
        Public Shared Property ZaokrouhleniCelkoveCastky(ByVal IDMena As Integer) As Core.NumericFunctions.Enums.RoundStyle
            Get

                ' A single command object is reused for up to two queries by switching
                ' CommandText. The Finally block then closes it once.
                Dim m_Command As New System.Data.SqlClient.SqlCommand
                m_Command.Connection = Core.NETCore.Database.Connection

                Try

                    If IDMena = -1 Then

                        m_Command.CommandText = "SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=12 "
                        ' The Double from Val is converted implicitly to the RoundStyle enum. A
                        ' missing row therefore yields the enum member whose value is 0.
                        ZaokrouhleniCelkoveCastky = Val(m_Command.ExecuteScalar & "")

                        ' Both branches return the value just read. The global value is passed
                        ' back unchanged whether or not it is Nezaokrouhlovat.
                        If ZaokrouhleniCelkoveCastky = NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat Then
                            Return NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat
                        End If
                        Return ZaokrouhleniCelkoveCastky


                    Else

                        ' The inner isnull returns -1 when the currency row exists but ID_Hodnota
                        ' is NULL. The outer Isnull returns -1 when no row matches IDMena, because
                        ' the subquery is then NULL. For example, a currency with no rounding row
                        ' yields -1.
                        m_Command.CommandText = "SELECT Isnull((SELECT" & _
"		isnull(GLOBAL_Meny_Zaokrouhleni.ID_Hodnota,-1) as Hodnota" & _
" FROM" & _
"			GLOBAL_Meny_Zaokrouhleni " & _
" WHERE" & _
"		ID_Mena=" & IDMena & "),-1) DTBL "


                        ZaokrouhleniCelkoveCastky = Val(m_Command.ExecuteScalar & "")
                        ' Falls back to the global SET_ID 12 only when the currency lookup gives
                        ' the _NA member. Any other style from GLOBAL_Meny_Zaokrouhleni is
                        ' returned as is.
                        If ZaokrouhleniCelkoveCastky = NumericFunctions.Enums.RoundStyle._NA Then
                            m_Command.CommandText = "SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=12 "
                            ZaokrouhleniCelkoveCastky = Val(m_Command.ExecuteScalar & "")
                            If ZaokrouhleniCelkoveCastky = NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat Then
                                Return NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat
                            End If
                        End If
                    End If
                    ' Exit Property returns whatever was last assigned to the property name. That
                    ' is either the currency's style or the global fallback.
                    Exit Property
                Catch ex As Exception
                    ' Any database or conversion error is shown in a message box, and the getter
                    ' then yields Nezaokrouhlovat. Finally still closes the command on this path
                    ' and on the normal one.
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                    Return NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat
                Finally
                    NETCore.Database.Close(m_Command)
                End Try
            End Get
            Set(ByVal Value As Core.NumericFunctions.Enums.RoundStyle)
                ' The setter ignores IDMena and writes only the global SET_ID 12, with default
                ' "3". Rows in GLOBAL_Meny_Zaokrouhleni are not touched here.
                Service.VerifySetID(12, "3")
                ' CType to Integer stores the enum's numeric value as text, which the getter reads
                ' back through Val.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(CType(Value, Integer)) & "' where SET_ID=12 ", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Rounding type of a total, resolved like ZaokrouhleniCelkoveCastky: the currency row
        ''' first, then global SET_ID 13. Here a global 0 is mapped to RoundType.Math.
        ''' </summary>
        Public Shared Property ZaokrouhleniCelkoveCastky_Typ(ByVal IDMena As Integer) As Core.NumericFunctions.Enums.RoundType
            Get
                Dim m_Command As New System.Data.SqlClient.SqlCommand

                m_Command.Connection = Core.NETCore.Database.Connection
                Try


                    If IDMena = -1 Then
                        m_Command.CommandText = "SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=13 "
                        Dim Hodnota As Integer = Val(m_Command.ExecuteScalar & "")
                        ' A missing, blank or zero global value returns RoundType.Math instead of
                        ' the enum member with value 0.
                        If Hodnota = 0 Then Return NumericFunctions.Enums.RoundType.Math
                        ZaokrouhleniCelkoveCastky_Typ = Hodnota
                        Return ZaokrouhleniCelkoveCastky_Typ
                    Else
                        ' Same lookup as for the style, but on ID_Zpusob. A missing row or a NULL
                        ' column both come back as -1.
                        m_Command.CommandText = "SELECT isnull((SELECT" & _
"		isnull(GLOBAL_Meny_Zaokrouhleni.ID_Zpusob,-1) as Zpusob" & _
" FROM" & _
"			GLOBAL_Meny_Zaokrouhleni " & _
" WHERE" & _
"		ID_Mena=" & IDMena & "),-1) DTBL "
                        Dim Hodnota As Integer = Val(m_Command.ExecuteScalar & "")
                        ' Values below 1 cover -1 (no row or NULL) and a stored 0. For example, a
                        ' currency row with ID_Zpusob 2 returns 2 at once. A missing row gives -1,
                        ' so the global value is read, and if that is blank it becomes Math.
                        If Hodnota < 1 Then
                            m_Command.CommandText = "SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=13 "
                            Hodnota = Val(m_Command.ExecuteScalar & "")
                            If Hodnota = 0 Then Return NumericFunctions.Enums.RoundType.Math
                        End If
                        ZaokrouhleniCelkoveCastky_Typ = Hodnota
                    End If
                    Exit Property
                Catch ex As Exception
                    ' Errors are shown in a message box, and the getter yields RoundType.Math.
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                    Return NumericFunctions.Enums.RoundType.Math
                Finally : NETCore.Database.Close(m_Command)
                End Try
            End Get
            Set(ByVal Value As Core.NumericFunctions.Enums.RoundType)
                ' As with the style, the setter writes only the global SET_ID 13 (default "2"),
                ' whatever IDMena is passed.
                Service.VerifySetID(13, "2")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(CType(Value, Integer)) & "' where SET_ID=13", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Due days for one partner, taken from the SYSTEM_Kontakty row whose ID equals IDPartner.
        ''' </summary>
        Public Shared ReadOnly Property Splatnost(ByVal IDPartner As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT Splatnost_Typ,Splatnost from SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Core.NETCore.Database.Connection)
                Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()
                If Reader.Read Then
                    ' Val of a NULL Splatnost_Typ is 0, so a partner without a type uses the
                    ' global value.
                    Select Case CInt(Val(Reader.Item("Splatnost_Typ") & ""))
                        Case 2 'manualni
                            ' Type 2 takes the partner's own Splatnost. For example, a stored 30
                            ' gives 30 regardless of the global setting.
                            Splatnost = Val(Reader.Item("Splatnost") & "")
                        Case Else 'globalni
                            ' Any other type reads the global Splatnost property, which runs its
                            ' own query on the same connection. For example, type 1 with a global
                            ' 14 gives 14.
                            Splatnost = Core.Setting.SettingForDokladyFakturace.Splatnost

                    End Select
                Else
                    ' An unknown IDPartner, with no matching row, also gets the global due days
                    ' instead of 0.
                    Splatnost = Core.Setting.SettingForDokladyFakturace.Splatnost
                End If
                ' The reader and the command are both passed to NETCore.Database.Close once the
                ' value is decided.
                NETCore.Database.Close(Reader, Cmd)
            End Get
        End Property


        ''' <summary>
        ''' Text value chosen by document kind: Faktura uses SET_ID 25 and Dobropis uses SET_ID 26.
        ''' Every other kind shares the Faktura row 25.
        ''' </summary>
        Public Shared Property KonstantniSymbol(ByVal DruhDokladu As Core.Doklady.Enums.Druhy) As String
            Get
                Dim Set_ID As Integer
                Select Case DruhDokladu
                    Case Doklady.Enums.Druhy.Faktura
                        Set_ID = 25
                    Case Doklady.Enums.Druhy.Dobropis
                        Set_ID = 26
                    Case Else
                        Set_ID = 25
                End Select
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=" & Set_ID, Core.NETCore.Database.Connection)
                Dim reader As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader
                ' With no row the getter returns "0000". A row holding NULL gives an empty string,
                ' because the value concatenated with "" becomes "".
                If reader.Read Then KonstantniSymbol = reader.Item("SET_VALUE") & "" Else KonstantniSymbol = "0000"
                NETCore.Database.Close(reader, cmd)
            End Get
            Set(ByVal Value As String)
                Dim Set_ID As Integer

                ' This mapping must match the getter's, or a value would be written to one row and
                ' read from another.
                Select Case DruhDokladu
                    Case Doklady.Enums.Druhy.Faktura
                        Set_ID = 25
                    Case Doklady.Enums.Druhy.Dobropis
                        Set_ID = 26
                    Case Else
                        Set_ID = 25
                End Select
                ' Default "0000" matches what the getter returns when the row is absent.
                Service.VerifySetID(Set_ID, "0000")
                ' The value is passed as the @SetValue parameter, so any text is stored exactly as
                ' given. Appending "" turns a Nothing into an empty string.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@SetValue where SET_ID=" & Set_ID, Core.NETCore.Database.Connection)
                cmd.Parameters.AddWithValue("@SetValue", Value & "")
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Print-form number under SET_ID 90, where -1 marks that none is set.
        ''' </summary>
        Public Shared Property TiskopisDodacihoListu() As Integer
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=90", Core.NETCore.Database.Connection)
                TiskopisDodacihoListu = Val(cmd.ExecuteScalar & "")
                ' Zero is turned into -1, so a missing row, a blank value or non-numeric text all
                ' read as -1. This matches the default "-1" passed to VerifySetID.
                If TiskopisDodacihoListu = 0 Then TiskopisDodacihoListu = -1
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(90, "-1")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=90", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Flag under SET_ID 23. The setter writes the literal '1' or '0' instead of building it
        ''' with IIf.
        ''' </summary>
        Public Shared Property TisknoutStitek() As Boolean
            Get

                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=23", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    TisknoutStitek = True
                Else
                    TisknoutStitek = False
                End If
                NETCore.Database.Close(cmd)


            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(23, "0")

                ' Each branch runs its own command with the value fixed in the SQL text. Only one
                ' UPDATE runs per call.
                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=23", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=23", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 24, default "0", same literal '1'/'0' writes.
        ''' </summary>
        Public Shared Property VytvoritNakladovyList() As Boolean
            Get

                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=24", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    VytvoritNakladovyList = True
                Else
                    VytvoritNakladovyList = False
                End If
                NETCore.Database.Close(cmd)



            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(24, "0")

                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=24", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=24", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Flag under SET_ID 24901. Its default for VerifySetID is "1", yet a missing row still
        ''' reads False until the first write creates it.
        ''' </summary>
        Public Shared Property HledatObjednaciCislaPresne() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=24901", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    HledatObjednaciCislaPresne = True
                Else
                    HledatObjednaciCislaPresne = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(24901, "1")
                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=24901", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=24901", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Flag under SET_ID 24919, default "0".
        ''' </summary>
        Public Shared Property StornoDokladyVeStandartniRadeDokladu() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=24919", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    StornoDokladyVeStandartniRadeDokladu = True
                Else
                    StornoDokladyVeStandartniRadeDokladu = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(24919, "0")
                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=24919", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=24919", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 2491101, default "0", read True only for a stored 1.
        ''' </summary>
        Public Shared Property ZakazatExpedici() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=2491101", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    ZakazatExpedici = True
                Else
                    ZakazatExpedici = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(2491101, "0")
                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=2491101", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=2491101", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 2491105. Unlike the simpler flags, a failed read is reported and
        ''' turned into False instead of propagating.
        ''' </summary>
        Public Shared Property DnesniDUZP() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=2491105", Core.NETCore.Database.Connection)
                Try
                    ' IIf evaluates both of its arguments. Both are constants here, so the result
                    ' is just the comparison with 1.
                    DnesniDUZP = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
                    ' Exit Property returns the value just assigned. The Finally block still runs
                    ' and closes the command.
                    Exit Property
                Catch ex As Exception
                    ' The error is added as a private event when the user's interface type is Events,
                    ' and shown in a message box for any other type. Either way the flag reads
                    ' False.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else : MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                Finally : NETCore.Database.Close(cmd)
                End Try

            End Get
            Set(ByVal Value As Boolean)
                ' Default "0", then the same IIf-built '1' or '0' write as the other flags.
                Service.VerifySetID(2491105, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=2491105", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 24911009, default "0".
        ''' </summary>
        Public Shared Property Kredit_BlokovatVydejky() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=24911009", Core.NETCore.Database.Connection)
                Try
                    Kredit_BlokovatVydejky = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
                    Exit Property
                Catch ex As Exception
                    ' Same error handling as DnesniDUZP: the event goes to the log under Events
                    ' and to a message box otherwise, and the flag reads False.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else : MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                Finally : NETCore.Database.Close(cmd)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(24911009, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=24911009", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Flag under SET_ID 24911010, default "0".
        ''' </summary>
        Public Shared Property Kredit_BlokovatFaktury() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=24911010", Core.NETCore.Database.Connection)
                Try
                    Kredit_BlokovatFaktury = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
                    Exit Property
                Catch ex As Exception
                    ' Same error handling as DnesniDUZP: the event goes to the log under Events
                    ' and to a message box otherwise, and the flag reads False.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else : MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                Finally : NETCore.Database.Close(cmd)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(24911010, "0")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=24911010", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Flag under SET_ID 27, default "0", written as literal '1' or '0'.
        ''' </summary>
        Public Shared Property NabidnoutPridaniPolozkySluzba() As Boolean
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=27", Core.NETCore.Database.Connection)
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    NabidnoutPridaniPolozkySluzba = True

                Else
                    NabidnoutPridaniPolozkySluzba = False
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(27, "0")
                If Value = True Then
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=27", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                Else
                    Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=27", Core.NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If
            End Set
        End Property

#Region " Pohledavky"

        ''' <summary>
        ''' Whole number under SET_ID 6. Assigning Val's Double rounds to even, and a missing row
        ''' gives 0.
        ''' </summary>
        Public Shared Property PohledavkyToleranceSplatnost() As Integer
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=6", Core.NETCore.Database.Connection)
                PohledavkyToleranceSplatnost = Val(cmd.ExecuteScalar & "")
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Integer)
                ' Default text "25" for a row created before the update.
                Service.VerifySetID(6, "25")
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=6", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Amount under SET_ID 133301, stored as text with a dot as the decimal separator.
        ''' </summary>
        Public Shared Property PohledavkyToleranceCastka() As Double
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=133301", Core.NETCore.Database.Connection)
                ' Val always treats a dot as the decimal point, whatever the regional settings, so
                ' the text written by the setter reads back unchanged.
                PohledavkyToleranceCastka = Val(cmd.ExecuteScalar & "")
                If PohledavkyToleranceCastka = 0 Then
                    PohledavkyToleranceCastka = 0
                End If
                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(133301, "0")
                ' Str also writes a dot and puts a leading space before non-negative numbers,
                ' which Trim removes. For example, 12.5 becomes ' 12.5', then '12.5', and reads
                ' back as 12.5.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Str(Value)) & "' where SET_ID=133301", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Date under SET_ID 133302, stored as text in the day.month.year form the setter writes.
        ''' </summary>
        Public Shared Property PohledavkyPocatecniDatumProReseni() As Date
            Get
                Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=133302", Core.NETCore.Database.Connection)

                ' The stored text, or an empty string when the row or value is missing, is handed
                ' to DateTime.mdDateTime.DateTimeFromString to get the Date.
                PohledavkyPocatecniDatumProReseni = DateTime.mdDateTime.DateTimeFromString(cmd.ExecuteScalar & "")

                NETCore.Database.Close(cmd)
            End Get
            Set(ByVal Value As Date)
                ' The default passed for a new row is a single space, not a date.
                Service.VerifySetID(133302, " ")
                ' Format writes a two-digit day, a two-digit month and a four-digit year joined by
                ' dots. The dot is literal in a custom format, so the text does not depend on
                ' regional settings.
                Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Format(Value, "dd.MM.yyyy") & "' where SET_ID=133302", Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End Set
        End Property
#End Region


    End Class

End Namespace
