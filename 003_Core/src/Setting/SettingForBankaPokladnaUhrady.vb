' Reads and writes bank, cash-desk and payment settings through shared properties. Each property
' opens its own command on Database.Connection and closes it through Database.Close. BankovniUcet
' builds a NastaveniBankovnihoUctu for one currency. It reads from GLOBAL_BankovniUcty, or from
' the current stredisko's own row when Stredisko.SamostatnaFirma says that stredisko is a separate
' firm. The other properties each map one row of Z_SYSTEM_GLOBAL_SETTING, keyed by SET_ID, to a
' typed value. Getters parse SET_VALUE and replace missing or out-of-range values with a default,
' and setters call Service.VerifySetID with the same SET_ID and a default before running their
' UPDATE.
Imports System.Data.SqlClient
Imports Core.Setting.Structures
Imports Core.Setting.Enums
Imports Core.NETCore
Imports Core.NETCore.Strediska
Imports Core.NETCore.UserInterface
Imports Core.NETCore.WorldRegions
Imports Core.Periody
Namespace Setting

Public Class SettingForBankaPokladnaUhrady


#Region "Bankovní účet"

    ''' <summary>
    ''' Returns the account for currency MenaUctu. If an exception occurs, it is passed to
    ''' UI.RaiseErr, and after that call returns, the Ucet filled so far is returned.
    ''' </summary>
    Public Shared ReadOnly Property BankovniUcet(ByVal MenaUctu As Integer) As NastaveniBankovnihoUctu
        Get

            Dim cmd As SqlCommand
            Dim dr As SqlDataReader

            Dim cmdS As SqlCommand
            Dim drS As SqlDataReader

            Dim Ucet As New NastaveniBankovnihoUctu

            Try

                ' SamostatnaFirma picks the source. False searches the bank-account table with up
                ' to three queries, and True uses the account text stored on the stredisko row.
                If Stredisko.SamostatnaFirma(CurrentConnection.mdCurrent.IDStredisko) = False Then

                    ' These defaults are what the caller gets when none of the three queries finds
                    ' a row, so ID_Mena = -1 marks that no account was found.
                    Ucet.NazevBanky = ""
                    Ucet.KodBanky = ""

                    Ucet.ID_Mena = -1
                    Ucet.Mena = ""

                    Ucet.Ucet_Predcisli = ""
                    Ucet.Ucet_Cislo = ""
                    Ucet.Ucet_Kompletni = ""
                    Ucet.VolbyTisku = 0

                    Ucet.num_BLZ = ""
                    Ucet.num_IBAN = ""
                    Ucet.num_Swift = ""

                    Ucet.JePlatny = False
                    Ucet.JeHlavni = False

                    Ucet.Popis = ""
                    Ucet.SystemoveCisloUctu = ""
                    Ucet.CisloUctuProTisk = ""

                    ' The first attempt matches provozovna, stredisko and currency.
                    ' ISNULL(Je_Hlavni,0) DESC puts the main account first and treats NULL as not
                    ' main, and only the first row is read below.
                    cmd = New SqlCommand("SELECT " & _
                                  "    * " & _
                                  "FROM " & _
                                  "    " & vbCrLf & _
                                  "GLOBAL_BankovniUcty with (nolock) Where " & _
                                  "    ID_Provozovna=" & CurrentConnection.mdCurrent.IDProvozovna & " AND " & vbCrLf & _
                                  "           ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & " AND " & vbCrLf & _
                                  "           ID_Mena=" & MenaUctu & " " & vbCrLf & _
                                  "ORDER BY " & vbCrLf & _
                                  "  Isnull(Je_Hlavni,0) Desc ", Database.Connection)
                    dr = cmd.ExecuteReader

                    'pokud nejsou data, vybere se libovolny ucet provozovny v dane mene
                    If dr.HasRows = False Then
                        ' The previous reader is closed before a new one runs on the same
                        ' connection, because ADO.NET allows only one open reader per connection
                        ' unless MARS is enabled.
                        Database.Close(dr, cmd)
                        ' The second attempt drops the stredisko filter, so any account of the
                        ' provozovna in the requested currency qualifies.
                        cmd = New SqlCommand("SELECT " & _
                                      "    * " & _
                                      "FROM   " & vbCrLf & _
                                      "GLOBAL_BankovniUcty with (nolock) Where     " & _
                                      "ID_Provozovna=" & CurrentConnection.mdCurrent.IDProvozovna & " AND  " & vbCrLf & _
                                      "           ID_Mena=" & MenaUctu & " " & vbCrLf & _
                                      "ORDER BY  " & vbCrLf & _
                                      "  Isnull(Je_Hlavni,0) Desc ", Database.Connection)
                        dr = cmd.ExecuteReader
                    End If
                    'pokud nejsou stale data, vybere se ucet provozovny v hlavni obchodni mene
                    If dr.HasRows = False Then
                        Database.Close(dr, cmd)
                        ' The third attempt ignores MenaUctu and uses HlavniObchodniMena. The
                        ' returned ID_Mena can therefore differ from the requested one: asking for
                        ' currency 3 may give back an account in the main trading currency.
                        cmd = New SqlCommand("SELECT " & _
                                      "    * " & _
                                      "FROM " & _
                                      "    " & vbCrLf & _
                                      "GLOBAL_BankovniUcty with (nolock) Where     " & _
                                      "ID_Provozovna=" & CurrentConnection.mdCurrent.IDProvozovna & " AND  " & vbCrLf & _
                                      "           ID_Mena=" & SettingForMenaKurz.HlavniObchodniMena & " " & vbCrLf & _
                                      "ORDER BY  " & vbCrLf & _
                                      "  Isnull(Je_Hlavni,0) Desc ", Database.Connection)
                        dr = cmd.ExecuteReader
                    End If

                    ' Only the first row is read, so with the ordering above a main account wins
                    ' over other accounts of the same query.
                    If dr.Read Then

                        Ucet.NazevBanky = ArrangeServices.DatabaseValueToString(dr("Banka_Text"))
                        Ucet.KodBanky = ArrangeServices.DatabaseValueToString(dr("CisloUctu_KodBanky"))

                        Ucet.Ucet_Predcisli = ArrangeServices.DatabaseValueToString(dr("CisloUctu_Predcisli"))
                        Ucet.Ucet_Cislo = ArrangeServices.DatabaseValueToString(dr("CisloUctu_Text"))
                        ' Format is prefix, space, number, slash, bank code. If DatabaseValueToString gives 19,
                        ' 123456 and 0100, the result is "19 123456/0100".
                        Ucet.Ucet_Kompletni = Trim(ArrangeServices.DatabaseValueToString(Ucet.Ucet_Predcisli) & " " & ArrangeServices.DatabaseValueToString(Ucet.Ucet_Cislo) & "/" & ArrangeServices.DatabaseValueToString(Ucet.KodBanky))
                        ' Trim in the composed number above also drops the leading space when the
                        ' prefix is empty: "", "123456" and "0100" give "123456/0100".
                        Ucet.SystemoveCisloUctu = ArrangeServices.DatabaseValueToString(dr("CisloUctu_System"))

                        Ucet.ID_Mena = Val(dr("ID_Mena"))
                        Ucet.Mena = Ciselniky.Ciselnik.GetItem(Val(dr("ID_Mena")), 2)

                        Ucet.VolbyTisku = Val(dr("VolbaTisku"))

                        Ucet.num_BLZ = ArrangeServices.DatabaseValueToString(dr("BLZ"))
                        Ucet.num_IBAN = ArrangeServices.DatabaseValueToString(dr("IBAN"))
                        Ucet.num_Swift = ArrangeServices.DatabaseValueToString(dr("Swift"))

                        ' Only a stored 1 counts as true. Any other number, such as 0 or 2, gives
                        ' False, and Je_Platny below follows the same rule.
                        If Val(dr("Je_Hlavni")) = 1 Then
                            Ucet.JeHlavni = True
                        Else
                            Ucet.JeHlavni = False
                        End If

                        If Val(dr("Je_Platny")) = 1 Then
                            Ucet.JePlatny = True
                        Else
                            Ucet.JePlatny = False
                        End If

                        Ucet.Popis = ArrangeServices.DatabaseValueToString(dr("Popis"))

                        ' VolbyTisku decides which number gets printed. A value matching neither
                        ' case leaves CisloUctuProTisk at the empty string set at the start.
                        Select Case Ucet.VolbyTisku

                            Case Enums.VolbyTiskuBankovnihoUctu.TisknoutUcet

                                Ucet.CisloUctuProTisk = Ucet.Ucet_Kompletni

                            Case Enums.VolbyTiskuBankovnihoUctu.TisknoutIBAN

                                Ucet.CisloUctuProTisk = Ucet.num_IBAN

                        End Select

                    End If

                    Core.NETCore.Database.Close(dr, cmd)


                Else

                    cmdS = New SqlCommand
                    cmdS.Connection = Database.Connection
                    ' A separate firm reads its single stredisko row by ID instead of the
                    ' bank-account table.
                    cmdS.CommandText = "SELECT * FROM PROVOZOVNY_CIS_Strediska with (nolock) where ID=" & CurrentConnection.mdCurrent.IDStredisko

                    drS = cmdS.ExecuteReader

                    ' Without a stredisko row, Ucet keeps the values it got from New.
                    If drS.Read Then

                        ' The whole ADR_BankUcet text serves as number, complete number and system
                        ' number without being split into prefix and bank code. The account is
                        ' marked as main and valid, in the main trading currency.
                        Ucet.NazevBanky = Trim(ArrangeServices.DatabaseValueToString(drS("ADR_BankUcetBanka")))
                        Ucet.KodBanky = ""
                        Ucet.Ucet_Predcisli = ""
                        Ucet.Ucet_Cislo = Trim(ArrangeServices.DatabaseValueToString(drS("ADR_BankUcet")))
                        Ucet.Ucet_Kompletni = Trim(ArrangeServices.DatabaseValueToString(drS("ADR_BankUcet")))
                        Ucet.SystemoveCisloUctu = Trim(ArrangeServices.DatabaseValueToString(drS("ADR_BankUcet")))

                        Ucet.CisloUctuProTisk = Ucet.Ucet_Kompletni

                        Ucet.ID_Mena = SettingForMenaKurz.HlavniObchodniMena
                        Ucet.Mena = ""

                        Ucet.JeHlavni = True
                        Ucet.JePlatny = True

                        Ucet.VolbyTisku = 0

                        Ucet.num_BLZ = ""
                        Ucet.num_IBAN = ""
                        Ucet.num_Swift = ""
                        Ucet.Popis = ""

                    End If

                    Database.Close(drS, cmdS)

                End If

            Catch ex As Exception
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            End Try

            Return Ucet

        End Get
    End Property


#End Region


#Region " Bankovní výpisy "

    Public Shared Property AdresarProBankovniVypisy() As String
        Get
            Dim cmd As SqlCommand
            Dim Adres As String
            ' A missing row makes ExecuteScalar return Nothing, and & "" turns it into "", so the
            ' getter returns an empty string instead of failing.
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=4", Database.Connection)
            Adres = Trim(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            Return Adres
        End Get

        Set(ByVal Value As String)
            ' VerifySetID runs before the UPDATE, which changes nothing when no row with SET_ID 4
            ' exists. The value is trimmed before it is stored.
            Service.VerifySetID(4, " ")
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=4", Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Trim(Value))
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' The value is parsed with MdCore.df.NUMERIC_GetFromString, while UhradaToleranceMinus parses
    ''' with Database.cSysnum. Any result of 0 or less becomes 0, so a stored "-5" reads as 0.
    ''' </summary>
    Public Shared Property UhradaTolerancePlus() As Double
        Get
            Dim cmd As SqlCommand
            Dim cislo As Double
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=72", Database.Connection)
            cislo = MdCore.df.NUMERIC_GetFromString(cmd.ExecuteScalar & "")
            If cislo <= 0 Then cislo = 0
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Double)
            Service.VerifySetID(72, "0")
            ' The value is formatted with Database.cSQLnum, and this setter does not clamp
            ' negatives, so a negative value is stored and then read back as 0.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Database.cSQLnum(Value) & "' where SET_ID=72", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    Public Shared Property UhradaToleranceMinus() As Double
        Get
            Dim cmd As SqlCommand
            Dim cislo As Double
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=71", Database.Connection)
            ' The tolerance is used as a non-negative amount: parsed with cSysnum and clamped so
            ' that negatives read as 0.
            cislo = Database.cSysnum(cmd.ExecuteScalar & "")
            If cislo <= 0 Then cislo = 0
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Double)
            Service.VerifySetID(71, "0")
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Database.cSQLnum(Value) & "' where SET_ID=71", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    Public Shared Property PokladniDokladVydanychDobropisu() As Pokladna.Enums.TypPohybu
        Get
            Dim cmd As SqlCommand
            Dim cislo As Pokladna.Enums.TypPohybu

            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=100771 ", Database.Connection)
            ' Val reads the leading number. A missing row or non-numeric text gives 0, which
            ' becomes Vydajovydoklad, so a stored 0 never comes back as itself.
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            If cislo = 0 Then cislo = Pokladna.Enums.TypPohybu.Vydajovydoklad
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Pokladna.Enums.TypPohybu)
            ' This default is passed as the integer 2, not as text as elsewhere. The setter stores
            ' Val(Value), the enum's numeric value.
            Service.VerifySetID(100771, 2)
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Val(Value) & "' where SET_ID=100771 ", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    Public Shared Property PouzivatRozvozovePokladny() As Boolean
        Get
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            Dim Used As Boolean

            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=73", Database.Connection)
            dr = cmd.ExecuteReader
            ' Only exactly 1 means True. A missing row, "0" or "2" all give False.
            If dr.Read = True Then
                If Val(dr("SET_VALUE") & "") = 1 Then
                    Used = True
                Else
                    Used = False
                End If
            Else
                Used = False
            End If
            Database.Close(dr, cmd)

            Return Used
        End Get

        Set(ByVal Value As Boolean)
            Service.VerifySetID(73, "0")
            ' IIf picks 1 or 0, which is written as the text '1' or '0'.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' where SET_ID=73", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

#End Region


#Region " Kursovné "

    'Sazba kursovne
    Public Shared Property PenaltyValue() As Double
        Get
            Dim cmd As SqlCommand
            Dim cislo As Double
            ' This follows the same pattern as UhradaToleranceMinus: parsed with cSysnum and
            ' clamped to 0 or more.
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=80000001", Database.Connection)
            cislo = Database.cSysnum(cmd.ExecuteScalar & "")
            If cislo <= 0 Then cislo = 0
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Double)
            Service.VerifySetID(80000001, "0")
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Database.cSQLnum(Value) & "' where SET_ID=80000001", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

#End Region

End Class
End Namespace
