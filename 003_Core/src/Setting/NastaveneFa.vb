' Exposes application settings as shared properties with no cached state: each read or write goes
' straight to the database. Nearly all of them map to one row of Z_SYSTEM_GLOBAL_SETTING, chosen
' by a fixed SET_ID. The exception is the blocked-modules value, which is kept on an
' Uzivatele_Ucty row. Every getter builds a SqlCommand on NETCore.Database.Connection, reads one
' scalar, converts it to the property type, sometimes swaps a 0 for a default, and then hands the
' command to NETCore.Database.Close. Every setter on the global table first calls
' Service.VerifySetID with the same SET_ID and a string, then writes the value as text with an
' UPDATE and closes the command the same way.
Namespace Setting

    Public Class SettingForLicence

#Region "logika licence"
#End Region

    End Class

    ''' <summary>
    ''' Settings that concern user accounts: one global value and one value stored per account.
    ''' </summary>
    Public Class SettingForUzivatele

#Region "logika uzivatelu"
        ''' <summary>
        ''' Stored as text under SET_ID 1 and read back as a whole number. A missing, empty or zero
        ''' value is reported as 365 rather than 0.
        ''' </summary>
        Public Shared Property DobaPlatnostiUctu() As Integer
            'V_SETTING_NAME	Global_Setting
            'V_SETTING_DESCRIPTION	Při přidávání nového uživatele je tato délka použita k nastavení doby platnosti účtu
            'M_SETTING_VALUE	365
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1", NETCore.Database.Connection)
                ' Appending an empty string turns Nothing (no row) or a NULL column into "". Val
                ' then reads only the leading number, giving 0 for empty or non-numeric text. The
                ' Double from Val is converted to Integer on assignment.
                DobaPlatnostiUctu = Val(Cmd.ExecuteScalar & "")
                ' Worked example: a stored "30" returns 30, while "", "0" or "abc" all end up as
                ' 365. A caller therefore never sees 0 from this getter.
                If DobaPlatnostiUctu = 0 Then DobaPlatnostiUctu = 365
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Integer)
                ' Runs before the UPDATE, which changes nothing if no row with SET_ID 1 exists.
                Service.VerifySetID(1, "1")
                ' Trim converts the Integer to text, so 30 is written as "30".
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(value) & "' where SET_ID=1", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Per-account value kept in the BlockedModules column of the Uzivatele_Ucty row whose ID
        ''' equals IDUcet. It does not use the global settings table.
        ''' </summary>
        Public Shared Property BlokovaneModuly(ByVal IDUcet As Integer) As String
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT BlockedModules from Uzivatele_Ucty where ID=" & IDUcet, NETCore.Database.Connection)
                ' Returns "" when the account row does not exist or the column is NULL.
                ' Surrounding spaces are removed.
                BlokovaneModuly = Trim(Cmd.ExecuteScalar & "")
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As String)
                ' The new value goes in as a parameter, while the account ID is part of the SQL
                ' text. If no row has that ID, the UPDATE affects no rows and no error is raised
                ' here.
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Uzivatele_Ucty SET BlockedModules=@BlockedModules where ID=" & IDUcet, NETCore.Database.Connection)
                Cmd.Parameters.AddWithValue("@BlockedModules", Trim(Value))
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property


    End Class

    Public Class SettingForBonusovyProgram

#Region "bonusove programy"

        ''' <summary>
        ''' On/off flag stored under SET_ID 60 as "1" or "0".
        ''' </summary>
        Public Shared Property PouzivatBonusovyProgram() As Boolean
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=60", NETCore.Database.Connection)
                ' Only a value that reads as exactly 1 gives True. Missing, empty, "0" or "2" all
                ' give False.
                If Val(Cmd.ExecuteScalar & "") = 1 Then
                    PouzivatBonusovyProgram = True
                Else
                    PouzivatBonusovyProgram = False
                End If
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(60, "0")
                ' The setter writes a literal "1" or "0", so values written here always read back
                ' through the check above.
                If Value Then
                    Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=60", NETCore.Database.Connection)
                    Cmd.ExecuteNonQuery()
                    NETCore.Database.Close(Cmd)
                Else
                    Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=60", NETCore.Database.Connection)
                    Cmd.ExecuteNonQuery()
                    NETCore.Database.Close(Cmd)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal value under SET_ID 61. Text is converted by NETCore.Database.cSysnum when read
        ''' and produced by cSQLnum when written. SET_IDs 62 and 63 below follow the same pattern.
        ''' </summary>
        Public Shared Property HodnotaBoduProFaktury() As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=61", NETCore.Database.Connection)
                ' The raw scalar is passed to cSysnum here. The getter for SET_ID 62 instead
                ' appends "" first, so a missing row reaches cSysnum as "" rather than Nothing.
                HodnotaBoduProFaktury = NETCore.Database.cSysnum(Cmd.ExecuteScalar)
                If HodnotaBoduProFaktury = 0 Then HodnotaBoduProFaktury = 0
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Double)
                Service.VerifySetID(61, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(value) & "' where SET_ID=61", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property HodnotaBoduProDobropis() As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=62", NETCore.Database.Connection)
                HodnotaBoduProDobropis = NETCore.Database.cSysnum(Cmd.ExecuteScalar & "")
                If HodnotaBoduProDobropis = 0 Then HodnotaBoduProDobropis = 0
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Double)
                Service.VerifySetID(62, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(value) & "' where SET_ID=62", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property HodnotaBoduPriPouziti() As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=63 ", NETCore.Database.Connection)
                HodnotaBoduPriPouziti = NETCore.Database.cSysnum(Cmd.ExecuteScalar)
                If HodnotaBoduPriPouziti = 0 Then HodnotaBoduPriPouziti = 0
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Double)
                Service.VerifySetID(63, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(value) & "' where SET_ID=63 ", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property
#End Region

    End Class

    Public Class SettingForAutomatickeUzamykaniObdobi

#Region "automaticke uzamykani"
        ''' <summary>
        ''' Members are stored by their numeric value, 0 or 1, under SET_ID 302.
        ''' </summary>
        Public Enum UzamykatDobropisy
            DleUcetnihoObdobi = 0
            DlePotvrzenehoPrijeti = 1
        End Enum

        Public Shared Property UzamykatDobropisyDle() As UzamykatDobropisy
            'Global_Setting	automatické uzamykání - Uzamykat dobropisy podle
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=302", NETCore.Database.Connection)
                ' A missing or empty value becomes 0, which is DleUcetnihoObdobi. Any other stored
                ' number is cast to the enum as it is, even if no member has that value.
                UzamykatDobropisyDle = Val(Cmd.ExecuteScalar & "")
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As UzamykatDobropisy)
                Service.VerifySetID(302, "0")
                ' Trim converts the enum to its underlying number as text, so
                ' DlePotvrzenehoPrijeti is written as "1".
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(value) & "' where SET_ID=302", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property IntervalUzamykani() As Integer
            'Global_Setting	automatické uzamykání - interval uzamykání
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=301", NETCore.Database.Connection)
                ' No default is substituted here, so a missing row reads as 0.
                IntervalUzamykani = Val(Cmd.ExecuteScalar & "")
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Integer)
                Service.VerifySetID(301, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(value) & "' where SET_ID=301", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property PouzivatAutomatickyUzamykani() As Boolean
            'Global_Setting	automatické uzamykání - používat automatické uzamykání
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=300", NETCore.Database.Connection)
                Dim intValue As Integer = Val(Cmd.ExecuteScalar & "")
                ' Same rule as the other flags: only a stored 1 means True.
                If intValue = 1 Then PouzivatAutomatickyUzamykani = True Else PouzivatAutomatickyUzamykani = False
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal value As Boolean)
                Service.VerifySetID(300, "0")
                ' Writes a literal "1" or "0" under SET_ID 300.
                If value Then
                    Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=300", NETCore.Database.Connection)
                    Cmd.ExecuteNonQuery()
                    NETCore.Database.Close(Cmd)
                Else
                    Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=300", NETCore.Database.Connection)
                    Cmd.ExecuteNonQuery()
                    NETCore.Database.Close(Cmd)
                End If
            End Set
        End Property

#End Region

    End Class

    ''' <summary>
    ''' Settings for warehouse and product cards. Several getters turn a stored 0 into -1 or into a
    ''' named enum member.
    ''' </summary>
    Public Class SettingForSkladProdukty

#Region "Sklady, sklady produkty"

        ''' <summary>
        ''' _NA has the value -1; 1 is not used by any member.
        ''' </summary>
        Public Enum TypyUmisteniVeSkladu
            _NA = -1 'v DB bylo NULL
            Zakladni = 0
            Zjednodusene = 2
        End Enum

        ''' <summary>
        ''' Integer under SET_ID 17. A stored 0 or a missing value reads as -1.
        ''' </summary>
        Public Shared Property KartaProduktuDPHSazba() As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=17", NETCore.Database.Connection)
                KartaProduktuDPHSazba = Val(Cmd.ExecuteScalar & "")
                ' Worked example: "" gives Val 0, which becomes -1; a stored "5" gives 5. Because
                ' of this mapping, the "0" passed to VerifySetID on write also reads back as -1.
                If KartaProduktuDPHSazba = 0 Then KartaProduktuDPHSazba = -1
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(17, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=17", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        ''' <summary>
        ''' Same handling as SET_ID 17, applied to SET_ID 18: 0 becomes -1.
        ''' </summary>
        Public Shared Property KartaSluzbyDPHSazba() As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=18", NETCore.Database.Connection)
                KartaSluzbyDPHSazba = Val(Cmd.ExecuteScalar & "")
                If KartaSluzbyDPHSazba = 0 Then KartaSluzbyDPHSazba = -1
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(18, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=18", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property SkladovaKartaMinimum() As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=19", NETCore.Database.Connection)
                ' Stored text is parsed by df.NUMERIC_GetFromString. An empty or missing value is
                ' passed in as "".
                SkladovaKartaMinimum = df.NUMERIC_GetFromString(Cmd.ExecuteScalar & "")
                If SkladovaKartaMinimum = 0 Then SkladovaKartaMinimum = 0
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(19, "0")
                ' Trim turns the Double into text using VB's standard conversion before it is
                ' embedded in the UPDATE.
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=19", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property SkladovaKartaMaximum() As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=20", NETCore.Database.Connection)
                ' Same pattern as the minimum, applied to SET_ID 20.
                SkladovaKartaMaximum = df.NUMERIC_GetFromString(Cmd.ExecuteScalar & "")
                If SkladovaKartaMaximum = 0 Then SkladovaKartaMaximum = 0
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Double)
                Service.VerifySetID(20, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=20", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property KartaProduktuMerneJednotky() As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=21", NETCore.Database.Connection)
                KartaProduktuMerneJednotky = Val(Cmd.ExecuteScalar & "")
                ' A stored or missing 0 reads as -1, matching the "-1" string given to VerifySetID
                ' for SET_ID 21.
                If KartaProduktuMerneJednotky = 0 Then KartaProduktuMerneJednotky = -1
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(21, "-1")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=21", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property KartaSluzbyMerneJednotky() As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=22", NETCore.Database.Connection)
                ' Unlike SET_ID 21, there is no 0-to--1 substitution here, so a missing row reads
                ' as 0 even though VerifySetID is called with "-1".
                KartaSluzbyMerneJednotky = Val(Cmd.ExecuteScalar & "")
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(22, "-1")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=22", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        ''' <summary>
        ''' FIFO, with the value 1, is the only member.
        ''' </summary>
        Public Enum MetodyVypoctuVydejniCeny
            FIFO = 1
        End Enum

        Public Shared Property VypocetVydejniCeny() As MetodyVypoctuVydejniCeny
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=14", NETCore.Database.Connection)
                VypocetVydejniCeny = Val(Cmd.ExecuteScalar & "")
                ' A missing or zero value reads as FIFO. Any other number is cast to the enum
                ' unchanged.
                If VypocetVydejniCeny = 0 Then VypocetVydejniCeny = MetodyVypoctuVydejniCeny.FIFO
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As MetodyVypoctuVydejniCeny)
                Service.VerifySetID(14, "1")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=14", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        ''' <summary>
        ''' Integer under SET_ID 105. A stored or missing 0 becomes -1.
        ''' </summary>
        Public Shared Property PravidloReferencniCenySkupiny() As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=105", NETCore.Database.Connection)
                PravidloReferencniCenySkupiny = Val(Cmd.ExecuteScalar & "")
                If PravidloReferencniCenySkupiny = 0 Then PravidloReferencniCenySkupiny = -1
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(105, "-1")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=105", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        ''' <summary>
        ''' Stored as 1 or 2 under SET_ID 999875602.
        ''' </summary>
        Public Enum OchranaMinMarzeSkupiny
            ProtiNCDodavatele = 1
            ProtiNCSkupiny = 2
        End Enum

        Public Shared Property OchranaMinimalniMarzeSkupiny() As OchranaMinMarzeSkupiny
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=999875602", NETCore.Database.Connection)
                OchranaMinimalniMarzeSkupiny = Val(Cmd.ExecuteScalar & "")
                ' A missing or zero value falls back to ProtiNCDodavatele (1).
                If OchranaMinimalniMarzeSkupiny = 0 Then OchranaMinimalniMarzeSkupiny = OchranaMinMarzeSkupiny.ProtiNCDodavatele
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As OchranaMinMarzeSkupiny)
                Service.VerifySetID(999875602, "1")
                ' Val on the enum yields its number, and Trim makes it text. ProtiNCSkupiny, for
                ' example, is written as "2".
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Val(Value)) & "' where SET_ID=999875602", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        Public Shared Property TypUmisteniVeSkladu() As TypyUmisteniVeSkladu
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=70000001", NETCore.Database.Connection)
                ' Read through an Integer first. A NULL or missing value becomes 0, which is
                ' Zakladni, so _NA is returned only when -1 is actually stored.
                Dim tmpTypUmisteniVeSkladu As Integer = Val(Cmd.ExecuteScalar & "")
                TypUmisteniVeSkladu = tmpTypUmisteniVeSkladu
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As TypyUmisteniVeSkladu)
                ' Written as the enum's number; Zjednodusene, for example, becomes "2".
                Service.VerifySetID(70000001, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=70000001", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

        ''' <summary>
        ''' Members are stored by value, 1 to 3, under SET_ID 70000002.
        ''' </summary>
        Public Enum PriorityMinMaxZustatkuSkladovaKarta
            SkupinovaKarta = 1
            SkladovaKarta = 2
            BezPriority = 3
        End Enum
        Public Shared Property PrioritaMinMaxZustatkuSkladovaKarta() As PriorityMinMaxZustatkuSkladovaKarta
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=70000002", NETCore.Database.Connection)
                PrioritaMinMaxZustatkuSkladovaKarta = Val(Cmd.ExecuteScalar & "")
                ' Each Case reassigns the same member, so the result always equals the stored
                ' number. A 0 from a missing row matches no Case and is returned as 0, which no
                ' member names.
                Select Case PrioritaMinMaxZustatkuSkladovaKarta
                    Case PriorityMinMaxZustatkuSkladovaKarta.SkladovaKarta : PrioritaMinMaxZustatkuSkladovaKarta = PriorityMinMaxZustatkuSkladovaKarta.SkladovaKarta
                    Case PriorityMinMaxZustatkuSkladovaKarta.SkupinovaKarta : PrioritaMinMaxZustatkuSkladovaKarta = PriorityMinMaxZustatkuSkladovaKarta.SkupinovaKarta
                    Case PriorityMinMaxZustatkuSkladovaKarta.BezPriority : PrioritaMinMaxZustatkuSkladovaKarta = PriorityMinMaxZustatkuSkladovaKarta.BezPriority
                End Select
                NETCore.Database.Close(Cmd)
            End Get
            Set(ByVal Value As PriorityMinMaxZustatkuSkladovaKarta)
                ' The setter writes the enum's number as text, so BezPriority is stored as "3".
                Service.VerifySetID(70000002, "0")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=70000002", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property

#End Region

    End Class

End Namespace
