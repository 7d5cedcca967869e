Namespace Setting


    ''' <summary>
    ''' Each setting is one row of Z_SYSTEM_GLOBAL_SETTING keyed by SET_ID, and nothing is cached.
    ''' Every Get runs a SELECT and every Set runs an UPDATE on NETCore.Database.Connection, so a
    ''' loop that reads a property pays a round trip each time. Reads use NOLOCK, so they do not
    ''' wait on locks and can return a value whose write is not yet committed. Errors from
    ''' ExecuteScalar or ExecuteNonQuery are not caught here and reach the caller.
    ''' </summary>
    Public Class SettingForIxlezaWeb

        ''' <summary>
        ''' ViewDiscount keeps its flag under SET_ID 200000290. That ID has nine digits and starts
        ''' with 2000, so it belongs to neither the eight-digit 20000xxx family nor the 7001000xx
        ''' family used by the other properties. A search over either family will not find it.
        ''' </summary>
        Public Shared Property ViewDiscount As Boolean
            Get
                ' Each Get builds a new SqlCommand on the shared NETCore.Database.Connection.
                ' Nothing in this class opens that connection, so ExecuteScalar runs against
                ' whatever state the connection is in at that moment.
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=200000290", NETCore.Database.Connection)
                ' ExecuteScalar gives Nothing when no row matches and DBNull when the column is
                ' NULL. Appending "" turns both into "", which Val reads as 0, so a missing or
                ' empty setting comes back False. Only text whose leading number equals 1 gives
                ' True: "1" and " 1.0" do, while "2", "true" and "yes" do not. Assigning to
                ' ViewDiscount inside Get sets the return value and does not call the setter.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewDiscount = True Else ViewDiscount = False
                ' The Boolean result is already assigned to ViewDiscount before the command is
                ' handed to Close. The returned value therefore does not depend on anything Close
                ' does.
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                ' The UPDATE below never inserts a row. With no row for this SET_ID it matches
                ' zero rows and the new value is lost without an error, so VerifySetID must run
                ' before it. The second argument is the default text handed to VerifySetID.
                Service.VerifySetID(200000290, "0")
                ' Writes 1 or 0, the only values the getter's Val test maps back to True and
                ' False.
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & If(Value, 1, 0) & " where SET_ID=200000290", NETCore.Database.Connection)
                ' The row count that ExecuteNonQuery returns is discarded. The setter gives the
                ' caller no sign of whether the UPDATE matched a row.
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ViewOrders uses SET_ID 700100025. ViewInvoices, ViewSellInfo and
        ''' ViewMechanicalItemsDetail follow at 700100026, 700100027 and 700100028. ViewBonusInfo
        ''' sits apart at 700100050, and each of these flags has its own row.
        ''' </summary>
        Public Shared Property ViewOrders As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100025", NETCore.Database.Connection)
                ' There is no Return statement. The getter returns whatever was last assigned to
                ' the property name, and a Boolean that is never assigned would come back False.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewOrders = True Else ViewOrders = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100025, "0")
                ' Unlike ViewDiscount, this setter quotes the value, so SQL Server receives the
                ' character literal '1' or '0' rather than an integer literal. IIf returns Object,
                ' and the & turns the boxed Integer into "1" or "0". The getter's Val test treats
                ' both forms alike.
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100025", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ViewInvoices sits at SET_ID 700100026, one above ViewOrders. Its getter and setter copy
        ''' that property line for line, so any change to how these flags are stored has to be
        ''' repeated in every copy.
        ''' </summary>
        Public Shared Property ViewInvoices As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100026", NETCore.Database.Connection)
                ' Val ignores leading zeros and stops at the first character that is not part of a
                ' number. A stored "01" and a stored "1abc" both read as 1 and give True.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewInvoices = True Else ViewInvoices = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                ' VerifySetID runs on every Set, not once per session. Each write costs that call
                ' plus the UPDATE, which matters when a setter is called in a loop.
                Service.VerifySetID(700100026, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100026", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ViewSellInfo reads and writes SET_ID 700100027, using the quoted '1'/'0' form of the
        ''' setter.
        ''' </summary>
        Public Shared Property ViewSellInfo As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100027", NETCore.Database.Connection)
                ' Val only accepts "." as a decimal separator, whatever the current culture. A
                ' stored "1,0" stops at the comma and reads as 1, giving True. A stored "1.5"
                ' reads as 1.5, giving False.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewSellInfo = True Else ViewSellInfo = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100027, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100027", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ViewBonusInfo uses SET_ID 700100050 with the same quoted write and Val read as
        ''' ViewOrders.
        ''' </summary>
        Public Shared Property ViewBonusInfo As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100050", NETCore.Database.Connection)
                ' Val also understands the &H and &O prefixes. A stored "&H1" or "&O1" therefore
                ' reads as 1 and gives True.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewBonusInfo = True Else ViewBonusInfo = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100050, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100050", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ViewMechanicalItemsDetail, at SET_ID 700100028, closes the run of consecutive View flags
        ''' that starts at 700100025.
        ''' </summary>
        Public Shared Property ViewMechanicalItemsDetail As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100028", NETCore.Database.Connection)
                ' Val removes spaces anywhere in the text before it reads the number. A stored " 1
                ' " gives True, while "1 0" reads as 10 and gives False.
                If Val(Sql.ExecuteScalar() & "") = 1 Then ViewMechanicalItemsDetail = True Else ViewMechanicalItemsDetail = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100028, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100028", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ShowTecDocMarks and ShowTecDocParams use the consecutive IDs 700100075 and 700100076,
        ''' and DefaultViewTypeStock takes 700100077. These are separate rows and are read
        ''' independently.
        ''' </summary>
        Public Shared Property ShowTecDocMarks As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100075", NETCore.Database.Connection)
                If Val(Sql.ExecuteScalar() & "") = 1 Then ShowTecDocMarks = True Else ShowTecDocMarks = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100075, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100075", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' ShowTecDocParams stores its flag at SET_ID 700100076. It is written with the quoted form
        ''' and read with the Val test.
        ''' </summary>
        Public Shared Property ShowTecDocParams As Boolean
            Get
                ' The space after 700100076 inside the SQL string has no effect on the match. SQL
                ' Server ignores trailing whitespace after the number.
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100076 ", NETCore.Database.Connection)
                If Val(Sql.ExecuteScalar() & "") = 1 Then ShowTecDocParams = True Else ShowTecDocParams = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100076, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=700100076 ", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' DefaultViewTypeStock is a number, not a flag. Here the default handed to VerifySetID is
        ''' "0", the same value a missing row reads as, so for this property the two cases agree.
        ''' </summary>
        Public Shared Property DefaultViewTypeStock As Integer
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100077 ", NETCore.Database.Connection)
                ' Val returns a Double, and the implicit conversion to Integer rounds to even:
                ' "2.5" reads as 2 and "3.5" as 4. A missing row reads as 0, and a number beyond
                ' the Integer range throws OverflowException.
                DefaultViewTypeStock = Val(Sql.ExecuteScalar() & "")
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(700100077, "0")
                ' The Integer is concatenated between quotes. For example, a Value of -3 produces
                ' SET_VALUE='-3', and Val reads that back as -3.
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=700100077 ", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property

        ''' <summary>
        ''' Sleva_VsechnyDny and each Sleva_DenN are a flag paired with a _Hodnota amount on the
        ''' next SET_ID, flag first. VsechnyDny uses 700100001 and 700100002, Den0 uses 700100003
        ''' and 700100004, and so on up to Den7 with 700100017 and 700100018.
        ''' </summary>
        Public Shared Property Sleva_VsechnyDny As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100001", NETCore.Database.Connection)
                ' This follows the same rule as the If form: only a stored 1 yields True. IIf
                ' returns Object, which is converted back to Boolean on assignment.
                Sleva_VsechnyDny = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100001, "0")
                ' The line continuation joins the two string pieces. For True, the command text
                ' becomes SET SET_VALUE='1' WHERE SET_ID=700100001, and the space before WHERE
                ' comes from the "' " at the end of the first piece.
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100001", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Sleva_VsechnyDny_Hodnota is the Double half of the first pair. For an empty or missing
        ''' row, the getter passes "" to cSysnum, so what comes back is decided by cSysnum, not by
        ''' this property.
        ''' </summary>
        Public Shared Property Sleva_VsechnyDny_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100002", NETCore.Database.Connection)
                ' Amounts are read with cSysnum and written with cSQLnum, never with Val. The
                ' stored text must stay in a form cSysnum accepts, so change both sides together.
                Sleva_VsechnyDny_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100002, "0")
                ' Whatever text cSQLnum returns is placed between quotes and stored as it is in
                ' SET_VALUE for 700100002. The getter's cSysnum must then be able to read that
                ' exact text.
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100002", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Sleva_Den0 is the flag half of the Den0 pair, and its amount is Sleva_Den0_Hodnota at
        ''' 700100004. Setting the flag leaves the amount untouched, so switching it on reuses
        ''' whatever amount was last written.
        ''' </summary>
        Public Shared Property Sleva_Den0 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100003", NETCore.Database.Connection)
                ' IIf always evaluates both value arguments. That costs nothing here because both
                ' are the constants True and False.
                Sleva_Den0 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100003, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100003", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den0_Hodnota reads SET_ID 700100004 through cSysnum and writes through cSQLnum,
        ''' with "0" as the default handed to VerifySetID.
        ''' </summary>
        Public Shared Property Sleva_Den0_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100004", NETCore.Database.Connection)
                Sleva_Den0_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100004, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100004", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' For DenN, the flag uses SET_ID 700100003 + 2N and the amount uses 700100004 + 2N. For
        ''' Den1 (N = 1), that gives 700100005 and 700100006, as used here.
        ''' </summary>
        Public Shared Property Sleva_Den1 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100005", NETCore.Database.Connection)
                Sleva_Den1 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100005, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100005", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den1_Hodnota, at 700100006, is the amount that belongs to the Sleva_Den1 flag just
        ''' above.
        ''' </summary>
        Public Shared Property Sleva_Den1_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100006", NETCore.Database.Connection)
                Sleva_Den1_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100006, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100006", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den2 flag: 700100003 + 2 × 2 = 700100007. Its amount is at the next ID, 700100008.
        ''' </summary>
        Public Shared Property Sleva_Den2 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100007", NETCore.Database.Connection)
                Sleva_Den2 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100007, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100007", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den2_Hodnota, at 700100008, reads and writes through cSysnum and cSQLnum like
        ''' every other _Hodnota property in this class.
        ''' </summary>
        Public Shared Property Sleva_Den2_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100008", NETCore.Database.Connection)
                Sleva_Den2_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100008, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100008", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den3 flag: 700100003 + 2 × 3 = 700100009. Its amount is Sleva_Den3_Hodnota at 700100010.
        ''' </summary>
        Public Shared Property Sleva_Den3 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100009", NETCore.Database.Connection)
                Sleva_Den3 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100009, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100009", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den3_Hodnota uses SET_ID 700100010. Writing it does not change the Sleva_Den3
        ''' flag.
        ''' </summary>
        Public Shared Property Sleva_Den3_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100010", NETCore.Database.Connection)
                Sleva_Den3_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100010, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100010", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den4 flag: 700100003 + 2 × 4 = 700100011. Its amount is at 700100012.
        ''' </summary>
        Public Shared Property Sleva_Den4 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100011", NETCore.Database.Connection)
                Sleva_Den4 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100011, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100011", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den4_Hodnota reads SET_ID 700100012. Its getter and setter match the other amount
        ''' properties apart from the ID.
        ''' </summary>
        Public Shared Property Sleva_Den4_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100012", NETCore.Database.Connection)
                Sleva_Den4_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100012, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100012", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den5 flag: 700100003 + 2 × 5 = 700100013. Its amount is at 700100014.
        ''' </summary>
        Public Shared Property Sleva_Den5 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100013", NETCore.Database.Connection)
                Sleva_Den5 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100013, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100013", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den5_Hodnota uses SET_ID 700100014. It is the amount for the Sleva_Den5 flag.
        ''' </summary>
        Public Shared Property Sleva_Den5_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100014", NETCore.Database.Connection)
                Sleva_Den5_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100014, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100014", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den6 flag: 700100003 + 2 × 6 = 700100015. Its amount is at 700100016.
        ''' </summary>
        Public Shared Property Sleva_Den6 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100015", NETCore.Database.Connection)
                Sleva_Den6 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100015, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100015", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den6_Hodnota uses SET_ID 700100016, the amount paired with Sleva_Den6.
        ''' </summary>
        Public Shared Property Sleva_Den6_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100016", NETCore.Database.Connection)
                Sleva_Den6_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100016, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100016", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Den7 flag: 700100003 + 2 × 7 = 700100017. This is the last pair, and 700100019 is taken
        ''' by Sleva_Den_ZobrazitPopis.
        ''' </summary>
        Public Shared Property Sleva_Den7 As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100017", NETCore.Database.Connection)
                Sleva_Den7 = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100017, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100017", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' Sleva_Den7_Hodnota, at 700100018, is the last amount in the run. The next ID belongs to
        ''' a flag, not to an amount.
        ''' </summary>
        Public Shared Property Sleva_Den7_Hodnota As Double
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100018", NETCore.Database.Connection)
                Sleva_Den7_Hodnota = NETCore.Database.cSysnum(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(700100018, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' WHERE SET_ID=700100018", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' Sleva_Den_ZobrazitPopis (700100019) and Sleva_Den_Popis (700100020) are a flag and its
        ''' text. The text is kept in a different column from the flag.
        ''' </summary>
        Public Shared Property Sleva_Den_ZobrazitPopis As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100019", NETCore.Database.Connection)
                ' This flag is read with the same IIf and Val test as the DenN flags. A stored 1
                ' is the only value that makes it True.
                Sleva_Den_ZobrazitPopis = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100019, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' " & _
                "WHERE SET_ID=700100019", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        Public Shared Property Sleva_Den_Popis As String
            Get
                ' Unlike every other property here, this text lives in SET_VALUE_N, not SET_VALUE.
                ' Reading or writing SET_VALUE for 700100020 touches a different column.
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE_N from Z_SYSTEM_GLOBAL_SETTING with (nolock) WHERE SET_ID=700100020", NETCore.Database.Connection)
                ' Trim removes leading and trailing spaces, so a description saved as " Sale "
                ' reads back as "Sale".
                Sleva_Den_Popis = Trim(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As String)
                ' The default "0" handed to VerifySetID is the same one the flags use, even though
                ' this property holds text in SET_VALUE_N.
                Service.VerifySetID(700100020, "0")
                ' The text is passed through CorrectSQLString with 500 and then placed between
                ' quotes, unlike the string setters further down, which use a parameter.
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE_N='" & NETCore.Database.CorrectSQLString(Value, 500) & "' WHERE SET_ID=700100020", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property

        ''' <summary>
        ''' PovolenPristupKatalogAutoelektrika (700100029) and PovolenPristupKatalogMechanika
        ''' (700100030) are flags written without quotes. IIf(Value = True, 1, 0) gives the same 1
        ''' or 0 as IIf(Value, 1, 0).
        ''' </summary>
        Public Shared Property PovolenPristupKatalogAutoelektrika As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100029", NETCore.Database.Connection)
                If Val(Sql.ExecuteScalar() & "") = 1 Then PovolenPristupKatalogAutoelektrika = True Else PovolenPristupKatalogAutoelektrika = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100029, "0")
                ' For True, the command text is SET_VALUE=1 where SET_ID=700100029. The integer
                ' literal is converted to the column's type when SQL Server stores it.
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value = True, 1, 0) & " where SET_ID=700100029", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property
        ''' <summary>
        ''' PovolenPristupKatalogMechanika, at SET_ID 700100030, reads and writes exactly like the
        ''' preceding Autoelektrika flag.
        ''' </summary>
        Public Shared Property PovolenPristupKatalogMechanika As Boolean
            Get
                Dim Sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100030", NETCore.Database.Connection)
                If Val(Sql.ExecuteScalar() & "") = 1 Then PovolenPristupKatalogMechanika = True Else PovolenPristupKatalogMechanika = False
                NETCore.Database.Close(Sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100030, "0")
                Dim Sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value = True, 1, 0) & " where SET_ID=700100030", NETCore.Database.Connection)
                Sql.ExecuteNonQuery()
                NETCore.Database.Close(Sql)
            End Set
        End Property

        ''' <summary>
        ''' VisualStyle stores these by number in SET_ID 20000009. Members may be renamed, but their
        ''' numbers must not change or existing rows will point at another style. The default the
        ''' setter hands to VerifySetID, "1", is RedPlanet.
        ''' </summary>
        Public Enum WebVisualStyles
            RedPlanet = 1
            Mint = 2
            Pear = 3
            RubberBlack = 4
            Trendy = 5
            Caribbean = 6
            Claymation = 7
            Harvest = 8
            Appletini = 9
            Nautilus = 10
            ''' <summary>
            ''' ElectricBlue = 11 is the highest member. A stored 12 still converts to
            ''' WebVisualStyles without an error, but it matches none of the names.
            ''' </summary>
            ElectricBlue = 11
        End Enum

        ''' <summary>
        ''' KatalogItemNumberViewMode stores these numbers in SET_ID 20000001, so renumbering a
        ''' member changes what existing rows mean.
        ''' </summary>
        Public Enum WebKatalogItemNumberViewModes
            ''' <summary>
            ''' No member has the number 0. Yet KatalogItemNumberViewMode's setter hands "0" to
            ''' VerifySetID and a missing row reads as 0, so callers can receive a value outside
            ''' both members.
            ''' </summary>
            GroupNumber = 1
            ItemNumber = 2
        End Enum
        ''' <summary>
        ''' KatalogItemSupplierViewMode stores these numbers in SET_ID 20000002, so the numbers must
        ''' stay fixed.
        ''' </summary>
        Public Enum WebKatalogItemSupplierViewModes
            ''' <summary>
            ''' KatalogItemSupplierViewMode also hands "0" to VerifySetID, and 0 matches none of
            ''' these five members.
            ''' </summary>
            HideSupplier = 1
            ViewSupplierShort = 2
            ViewSupplierShortOnlyHead = 3
            ViewSupplierLong = 4
            ViewSupplierLongOnlyHead = 5
        End Enum
        ''' <summary>
        ''' PageAfterLogin stores these numbers in SET_ID 20000018. Its setter's default "1" is
        ''' SelectCatalog.
        ''' </summary>
        Public Enum WebKatalogShowAfterLogin
            ''' <summary>
            ''' PageAfterLogin writes these numbers without quotes, for example SET_VALUE=4 for
            ''' CatalogKarosarina.
            ''' </summary>
            SelectCatalog = 1
            CatalogMechanika = 2
            CatalogElektro = 3
            CatalogKarosarina = 4
        End Enum

        ''' <summary>
        ''' KatalogItemNumberViewMode stores an enum as its number in SET_ID 20000001. It is read
        ''' back through Val and CInt into a local variable before being returned.
        ''' </summary>
        Public Shared Property KatalogItemNumberViewMode As WebKatalogItemNumberViewModes
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000001", NETCore.Database.Connection)
                ' There is no range check, so any number converts. A missing row gives 0 and a
                ' stored 7 gives 7, and neither is a member of WebKatalogItemNumberViewModes, so
                ' comparisons against the members find no match.
                Dim Temp As WebKatalogItemNumberViewModes = CInt(Val(SQL.ExecuteScalar & ""))
                NETCore.Database.Close(SQL)
                ' Temp is filled before Close is called, so the returned value is already fixed
                ' when the command is handed to Close.
                Return Temp
            End Get
            Set(ByVal Value As WebKatalogItemNumberViewModes)
                Service.VerifySetID(20000001, "0")
                ' CInt stores the member's number, not its name, e.g. ItemNumber is saved as 2.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CInt(Value) & "' where SET_ID=20000001", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' KatalogItemSupplierViewMode holds its number in SET_ID 20000002, and the range is
        ''' checked neither on read nor on write.
        ''' </summary>
        Public Shared Property KatalogItemSupplierViewMode As WebKatalogItemSupplierViewModes
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000002", NETCore.Database.Connection)
                ' CInt rounds to even and throws OverflowException outside the Integer range. A
                ' stored "4.5" gives 4 (ViewSupplierLong), while "5.5" gives 6, which is no
                ' member.
                Dim Temp As WebKatalogItemSupplierViewModes = CInt(Val(SQL.ExecuteScalar & ""))
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As WebKatalogItemSupplierViewModes)
                Service.VerifySetID(20000002, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CInt(Value) & "' where SET_ID=20000002", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' KatalogItemSupplierAlternateTextShort (20000003) and
        ''' KatalogItemSupplierAlternateTextLong (20000004) are free text. They are sent as a
        ''' parameter, so a quote inside Value reaches the column as typed.
        ''' </summary>
        Public Shared Property KatalogItemSupplierAlternateTextShort As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000003", NETCore.Database.Connection)
                ' Trim drops surrounding spaces, so text saved with them does not read back
                ' unchanged.
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000003, "0")
                ' The value goes in as a parameter, and If(Value, "") stores an empty string,
                ' never NULL, when Value is Nothing.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000003", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' This is the long counterpart at SET_ID 20000004. It is read with the same Trim and
        ''' written with the same parameter as the short text.
        ''' </summary>
        Public Shared Property KatalogItemSupplierAlternateTextLong As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000004", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000004, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000004", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ConnectIDProvozovna, ConnectIDStredisko and ConnectIDSklad use SET_IDs 20000006,
        ''' 20000007 and 20000008. Each is written as quoted text, so a Value of -1 is stored as
        ''' '-1' and Val reads it back as -1.
        ''' </summary>
        Public Shared Property ConnectIDProvozovna As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000006", NETCore.Database.Connection)
                ' A missing row reads as 0, while the default handed to VerifySetID is -1, so the
                ' two cases give different numbers.
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000006, "-1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=20000006", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ConnectIDStredisko, at 20000007, follows ConnectIDProvozovna exactly, including the "-1"
        ''' default handed to VerifySetID.
        ''' </summary>
        Public Shared Property ConnectIDStredisko As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000007", NETCore.Database.Connection)
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000007, "-1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=20000007", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ConnectIDSklad, at 20000008, is separate from IDSklad1, IDSklad2 and IDSklad3, which use
        ''' the unquoted write and IDs 20000014 to 20000016.
        ''' </summary>
        Public Shared Property ConnectIDSklad As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000008", NETCore.Database.Connection)
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000008, "-1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=20000008", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' VisualStyle stores a WebVisualStyles number in SET_ID 20000009 and reads it back with
        ''' CInt(Val(...)).
        ''' </summary>
        Public Shared Property VisualStyle As WebVisualStyles
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000009", NETCore.Database.Connection)
                ' As with the other enum reads, a missing row gives 0, which is no WebVisualStyles
                ' member, although the setter's default is 1.
                Dim Temp As WebVisualStyles = CInt(Val(SQL.ExecuteScalar & ""))
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As WebVisualStyles)
                ' The default "1" is a real member here, unlike the "0" default of the two
                ' KatalogItem view-mode setters.
                Service.VerifySetID(20000009, "1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CInt(Value) & "' where SET_ID=20000009", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' DefaultPageSize keeps an Integer in SET_ID 20000010, and its getter converts from the
        ''' Double that Val returns.
        ''' </summary>
        Public Shared Property DefaultPageSize As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000010", NETCore.Database.Connection)
                ' A missing row reads as 0, not the 5 handed to VerifySetID, so a caller dividing
                ' by this value must expect 0.
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000010, "5")
                ' The number is written between quotes. For example, 20 becomes SET_VALUE='20',
                ' and Val reads it back as 20.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=20000010", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' The three ZobrazovatStavSkladu flags use SET_IDs 20000011 to 20000013. Each setter
        ''' updates only its own row, so changing one never changes the others.
        ''' </summary>
        Public Shared Property ZobrazovatStavSkladu1 As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000011", NETCore.Database.Connection)
                ' Temp starts as False, the default for a Boolean, and then both branches of the
                ' If assign it explicitly.
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000011, "0")
                ' The value is written unquoted as 1 or 0, and the getter reads it with the same
                ' Val test as the quoted form.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000011", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ZobrazovatStavSkladu2, at SET_ID 20000012, repeats the ZobrazovatStavSkladu1 pattern.
        ''' </summary>
        Public Shared Property ZobrazovatStavSkladu2 As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000012", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000012, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000012", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ZobrazovatStavSkladu3, at SET_ID 20000013, is the last of the three flags.
        ''' </summary>
        Public Shared Property ZobrazovatStavSkladu3 As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000013", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000013, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000013", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' IDSklad1, IDSklad2 and IDSklad3 are Integer values at SET_IDs 20000014, 20000015 and
        ''' 20000016. Each has its own row and its own "-1" default.
        ''' </summary>
        Public Shared Property IDSklad1 As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000014", NETCore.Database.Connection)
                ' A missing row reads as 0, while the default handed to VerifySetID is -1. The
                ' setter writes the number unquoted, including the minus sign of negative values.
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000014, "-1")
                ' For a Value of -1, the command text is SET SET_VALUE=-1 where SET_ID=20000014,
                ' and SQL Server reads -1 as a negative integer literal.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=20000014", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' IDSklad2, at 20000015, matches IDSklad1 apart from the SET_ID.
        ''' </summary>
        Public Shared Property IDSklad2 As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000015", NETCore.Database.Connection)
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000015, "-1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=20000015", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' IDSklad3, at 20000016, is the third of the unquoted Integer settings in this group.
        ''' </summary>
        Public Shared Property IDSklad3 As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000016", NETCore.Database.Connection)
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000016, "-1")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=20000016", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' UseTecDoc lives at 20000017, apart from the ShowTecDocMarks and ShowTecDocParams rows at
        ''' 700100075 and 700100076. Each of the three is read independently.
        ''' </summary>
        Public Shared Property UseTecDoc As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000017", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000017, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000017", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' PageAfterLogin keeps a WebKatalogShowAfterLogin number in SET_ID 20000018. Unlike the
        ''' other enum getters, it converts Val's Double straight to the enum without CInt.
        ''' </summary>
        Public Shared Property PageAfterLogin As WebKatalogShowAfterLogin
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000018", NETCore.Database.Connection)
                ' Val returns a Double, and the implicit conversion to the enum rounds to even: a
                ' stored "2.5" reads as 2 (CatalogMechanika) and "3.5" as 4 (CatalogKarosarina). A
                ' missing row gives 0, which is no member.
                Dim Temp As WebKatalogShowAfterLogin = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As WebKatalogShowAfterLogin)
                Service.VerifySetID(20000018, "1")
                ' Concatenating the enum writes its number, e.g. CatalogElektro is saved as 3,
                ' which is the form the Val read expects.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=20000018", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' UmoznitFreeLogin is a flag at SET_ID 20000028. It is written without quotes and read
        ''' with the Val = 1 test.
        ''' </summary>
        Public Shared Property UmoznitFreeLogin As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000028", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000028, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000028", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ZobrazovatCislaSkupinvElektroKatalogu is a flag at SET_ID 20000031, the highest 20000xxx
        ''' ID in this class.
        ''' </summary>
        Public Shared Property ZobrazovatCislaSkupinvElektroKatalogu As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000031", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000031, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=20000031", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property

        ''' <summary>
        ''' The SMTP settings take consecutive IDs: SMTPServer 20000019, SMTPServerPort 20000020,
        ''' UseSMTPSSL 20000021, SMTPServerLogin 20000022, SMTPServerPass 20000023 and
        ''' SMTPServerMailFrom 20000024.
        ''' </summary>
        Public Shared Property SMTPServer As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000019", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                ' The default handed to VerifySetID is a single space. A stored single space reads
                ' back as "" through the getter's Trim.
                Service.VerifySetID(20000019, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000019", NETCore.Database.Connection)
                ' AddWithValue sends the string as nvarchar, and Nothing becomes "", so this
                ' column is never set to NULL here.
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' SMTPServerPort is an Integer at SET_ID 20000020, converted from Val's Double when it is
        ''' read.
        ''' </summary>
        Public Shared Property SMTPServerPort As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000020", NETCore.Database.Connection)
                ' A missing row reads as 0, not the 25 handed to VerifySetID.
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(20000020, "25")
                ' The port goes in without quotes. For example, 587 produces SET_VALUE=587 where
                ' SET_ID=20000020.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=20000020", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' SMTPServerLogin, at 20000022, is trimmed on read and sent as a parameter on write, like
        ''' SMTPServer.
        ''' </summary>
        Public Shared Property SMTPServerLogin As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000022", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000022, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000022", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' SMTPServerPass, at 20000023, is the only SMTP string whose getter leaves the stored text
        ''' as it is.
        ''' </summary>
        Public Shared Property SMTPServerPass As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000023", NETCore.Database.Connection)
                ' There is no Trim here, so spaces around the stored text are returned as they
                ' are. A stored single space comes back as " ", not "".
                Dim Temp As String = SQL.ExecuteScalar & ""
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000023, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000023", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        Public Shared Property SMTPServerMailFrom As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000024", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000024, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000024", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' EmailSubject, at 20000025, follows the same read and write pattern as the other text
        ''' settings.
        ''' </summary>
        Public Shared Property EmailSubject As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000025", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000025, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000025", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        Public Shared Property EmailText As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000026", NETCore.Database.Connection)
                ' VB's Trim removes only space characters. A trailing line break or tab in the
                ' stored EmailText survives the read.
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000026, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000026", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ZapatiKontakt, at SET_ID 20000029, is free text that is trimmed on read and sent as a
        ''' parameter on write.
        ''' </summary>
        Public Shared Property ZapatiKontakt As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000029", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000029, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000029", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ZkratkaStavuSkladuDodavatele, at SET_ID 20000030, uses the same parameterised write and
        ''' trimmed read.
        ''' </summary>
        Public Shared Property ZkratkaStavuSkladuDodavatele As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000030", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000030, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000030", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' EshopName uses SET_ID 20000027, which lies between EmailText (20000026) and
        ''' UmoznitFreeLogin (20000028) even though it appears later in this class.
        ''' </summary>
        Public Shared Property EshopName As String
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000027", NETCore.Database.Connection)
                Dim Temp As String = Trim(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(20000027, " ")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=20000027", NETCore.Database.Connection)
                SQL.Parameters.AddWithValue("@Value", If(Value, ""))
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' UseSMTPSSL is the Boolean at SET_ID 20000021, between the port and the login in the SMTP
        ''' run.
        ''' </summary>
        Public Shared Property UseSMTPSSL As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20000021", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(20000021, "0")
                ' The value is quoted as '1' or '0'. The getter's Val test treats this the same as
                ' the unquoted form used elsewhere.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=20000021", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' ProviderEmailSend, at 700100035, is a flag written unquoted. It pairs with the address
        ''' text at 700100036.
        ''' </summary>
        Public Shared Property ProviderEmailSend As Boolean
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100035", NETCore.Database.Connection)
                ' Only a stored 1 yields True. A missing row yields False.
                ProviderEmailSend = IIf(Val(sql.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100035, "0")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=700100035", NETCore.Database.Connection)
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        Public Shared Property ProviderEmailSendAdress As String
            Get
                Dim sql As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100036", NETCore.Database.Connection)
                ' The trimmed text is assigned to the property name, and that assignment is what
                ' the getter returns. No Temp variable is used.
                ProviderEmailSendAdress = Trim(sql.ExecuteScalar & "")
                NETCore.Database.Close(sql)
            End Get
            Set(ByVal Value As String)
                ' This setter hands "" rather than " " to VerifySetID. Either one reads back as ""
                ' after Trim.
                Service.VerifySetID(700100036, "")
                Dim sql As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=700100036", NETCore.Database.Connection)
                sql.Parameters.AddWithValue("@Value", If(Value, ""))
                sql.ExecuteNonQuery()
                NETCore.Database.Close(sql)
            End Set
        End Property
        ''' <summary>
        ''' UzamykaniUctu_Pouzivat (700100032), UzamykaniUctu_UzamykatTrvale (700100033) and
        ''' UzamykaniUctu_PovolenaHodnotaPoctuHledani (700100034) are separate rows. Writing one
        ''' leaves the other two unchanged.
        ''' </summary>
        Public Shared Property UzamykaniUctu_Pouzivat As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100032", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100032, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=700100032", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' UzamykaniUctu_PovolenaHodnotaPoctuHledani is an Integer at 700100034, read from Val's
        ''' Double.
        ''' </summary>
        Public Shared Property UzamykaniUctu_PovolenaHodnotaPoctuHledani As Integer
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100034", NETCore.Database.Connection)
                ' A missing row reads as 0, not the 50 handed to VerifySetID. A stored fraction
                ' rounds to even, e.g. "10.5" gives 10.
                Dim Temp As Integer = Val(SQL.ExecuteScalar & "")
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(700100034, "50")
                ' Written without quotes. For example, 50 gives SET_VALUE=50 where
                ' SET_ID=700100034.
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=700100034", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' UzamykaniUctu_UzamykatTrvale, at 700100033, is a flag with the unquoted 1/0 write.
        ''' </summary>
        Public Shared Property UzamykaniUctu_UzamykatTrvale As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100033", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100033, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=700100033", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
        ''' <summary>
        ''' IPBlackList_Pouzivat, at 700100031, is the lowest ID in the 700100031 to 700100036
        ''' group, and its flag is stored as 1 or 0 without quotes.
        ''' </summary>
        Public Shared Property IPBlackList_Pouzivat As Boolean
            Get
                Dim SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=700100031", NETCore.Database.Connection)
                Dim Temp As Boolean
                If Val(SQL.ExecuteScalar & "") = 1 Then Temp = True Else Temp = False
                NETCore.Database.Close(SQL)
                Return Temp
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(700100031, "0")
                Dim SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & IIf(Value, 1, 0) & " where SET_ID=700100031", NETCore.Database.Connection)
                SQL.ExecuteNonQuery()
                NETCore.Database.Close(SQL)
            End Set
        End Property
    End Class

End Namespace
