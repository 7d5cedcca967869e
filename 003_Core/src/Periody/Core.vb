' Tracks which accounting months are closed using rows in PERIODY_Uzamceni keyed by year and
' month, and can spread that closure onto journal, VAT and document rows. It also holds a
' modulo-36 check character routine, a rounding helper and a global auto-generate switch. The
' period checks and Lock/UnLock run SQL over the shared SqlClient connection from
' Core.NETCore.Database, while the per-document check and the setting use the ADO connection from
' CurrentConnection.mdCurrent. Lock consults Uzamceno before inserting, so it adds no second lock
' row for a month. UnLock reverts only rows stamped with the same -56 marker that Lock writes.
Imports System.Data.SqlClient
Imports ADODB

Namespace Periody
    Public Class Overovani

        ''' <summary>
        ''' Returns the first day of the month after the latest locked one. The outer query takes
        ''' the highest locked year and the inner one the highest month locked in that year, so Rok
        ''' Y with Mesic 5 gives day 1 of month 6 of Y. With Mesic 12, DateSerial rolls month 13
        ''' over to January of Y+1.
        ''' </summary>
        Public Shared ReadOnly Property MinDate() As Date
            Get
                Dim cnnCommand As New SqlCommand("SELECT Roky.Rok,Mesice.Mesic FROM (SELECT max(Rok) as Rok FROM PERIODY_Uzamceni) Roky INNER JOIN (SELECT Max(Mesic) as Mesic,Rok FROM PERIODY_Uzamceni GROUP BY Rok) Mesice ON Mesice.Rok=Roky.Rok ", Core.NETCore.Database.Connection)
                Dim rs As SqlDataReader

                rs = cnnCommand.ExecuteReader
                If rs.Read Then
                    ' An empty lock table gives no joined row, and NULL values read as 0 through
                    ' Val. Both paths fall back to the same fixed default date.
                    If Val(rs("Rok") & "") > 0 And Val(rs("Mesic") & "") > 0 Then
                        MinDate = DateSerial(CInt(Val(rs("Rok") & "")), CInt(Val(rs("Mesic") & "") + 1), 1)
                    Else
                        MinDate = DateSerial(2000, 1, 1)
                    End If
                Else
                    MinDate = DateSerial(2000, 1, 1)
                End If
                ' The reader and command go to the shared close helper before returning, and the
                ' property queries again on every read.
                Core.NETCore.Database.Close(rs, cnnCommand)
            End Get
        End Property

        ''' <summary>
        ''' A month counts as locked when at least one PERIODY_Uzamceni row matches its year and
        ''' month, whatever its Zamek_Ucto value.
        ''' </summary>
        Public Shared ReadOnly Property Uzamceno(ByVal Rok As Integer, ByVal Mesic As Integer) As Boolean
            Get
                Dim cnnCommand As New SqlCommand("SELECT count(ID) FROM PERIODY_Uzamceni WHERE Rok=" & Rok & " AND Mesic=" & Mesic, Core.NETCore.Database.Connection)

                Dim Ret As Boolean
                Dim Cnt As Integer

                ' Appending an empty string and applying Val turns a null scalar into 0, which
                ' reads as unlocked.
                Cnt = Val(cnnCommand.ExecuteScalar & "")
                If Cnt > 0 Then
                    Ret = True
                Else
                    Ret = False
                End If


                Core.NETCore.Database.Close(cnnCommand)

                Return Ret
            End Get
        End Property

        ''' <summary>
        ''' Runs the same test as the year/month overload, with year and month taken from the date;
        ''' the day and time of Datum play no part.
        ''' </summary>
        Public Shared ReadOnly Property Uzamceno(ByVal Datum As Date) As Boolean
            Get
                Dim cnnCommand As New SqlCommand("SELECT count(ID) FROM PERIODY_Uzamceni WHERE Rok=" & Year(Datum) & " AND Mesic=" & Month(Datum), Core.NETCore.Database.Connection)

                Dim Ret As Boolean
                Dim Cnt As Integer

                Cnt = Val(cnnCommand.ExecuteScalar & "")
                If Cnt > 0 Then
                    Ret = True
                Else
                    Ret = False
                End If


                Core.NETCore.Database.Close(cnnCommand)

                Return Ret
            End Get
        End Property

        ''' <summary>
        ''' Rozhodnuti, zda obchodni pripad je uzavren za ucetni obdobi, na ktere se vztahuje datum obchodniho pripadu
        ''' </summary>
        Public Shared ReadOnly Property Uzamceno(ByVal IDDoklad As Integer) As Boolean
            Get
                ' Looks the document up over the ADO connection rather than the SqlClient one,
                ' then passes its UCT_Rok and UCT_Mesic to the year/month overload. A NULL field
                ' becomes 0 through Val and is tested as year 0 or month 0.
                Dim rs As New RecordsetClass
                rs.Open("SELECT * FROM DOKLADY WHERE ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    If Uzamceno(CInt(Val(rs.Fields("UCT_Rok").Value & "")), CInt(Val(rs.Fields("UCT_Mesic").Value & ""))) Then
                        Uzamceno = True
                    Else
                        Uzamceno = False
                    End If
                Else
                    ' A document ID with no row is reported as not locked.
                    Uzamceno = False
                End If
                rs.Close()
                rs = Nothing
            End Get
        End Property

        ''' <summary>
        ''' Arguments come month first, then year. Without WithAccounting only the period row is
        ''' written. With it, the period is also flagged Zamek_Ucto, and journal, VAT and document
        ''' rows of that month are stamped locked.
        ''' </summary>
        Public Shared Function Lock(ByVal WithAccounting As Boolean, ByVal M As Integer, ByVal Y As Integer) As Boolean
            Dim cmdCommand As SqlCommand
            Try
                ' Skipping the insert when a row exists keeps repeated calls from adding duplicate
                ' lock rows. The new ID is the current maximum plus one, or 1 on an empty table.
                If Overovani.Uzamceno(Y, M) = False Then
                    cmdCommand = New SqlCommand("INSERT INTO PERIODY_Uzamceni         (ID,Rok,Mesic,ID_Uzamknul,Datum_Uzamknul,Zamek_Ucto) SELECT (isnull((SELECT Max(ID) FROM PERIODY_Uzamceni),0) + 1)," & Y & "," & M & "," & CurrentConnection.mdCurrent.User.ID & ",GetDate()," & IIf(WithAccounting, 1, 0) & " ", Core.NETCore.Database.Connection)
                    ' The timeout is in seconds, so these bulk statements get a very long time
                    ' before failing.
                    cmdCommand.CommandTimeout = 90000
                    cmdCommand.ExecuteNonQuery()
                    Core.NETCore.Database.Close(cmdCommand)
                End If

                If WithAccounting Then
                    ' Runs even when the period row already existed, so a month first locked
                    ' without accounting gets Zamek_Ucto=1 on a later call with WithAccounting.
                    cmdCommand = New SqlCommand("UPDATE    PERIODY_Uzamceni SET       Zamek_Ucto=1 WHERE     Rok=" & Y & " AND Mesic=" & M, Core.NETCore.Database.Connection)
                    cmdCommand.CommandTimeout = 90000
                    cmdCommand.ExecuteNonQuery()
                    Core.NETCore.Database.Close(cmdCommand)

                    ' Only rows not yet locked are stamped, with NULL counting as 0, and the user
                    ' ID is set to -56. Rows already locked keep their own date and user, and
                    ' UnLock later reverts only rows carrying -56.
                    cmdCommand = New SqlCommand("UPDATE    UCTO_Denik SET       Uzamceno=1,           Uzamceno_Datum=GetDate(),           Uzamceno_IDUzivatel=" & -56 & " WHERE     Year(Datum)=" & Y & " AND Month(Datum)=" & M & " AND isnull(Uzamceno,0)=0 ", Core.NETCore.Database.Connection)
                    cmdCommand.CommandTimeout = 90000
                    cmdCommand.ExecuteNonQuery()
                    Core.NETCore.Database.Close(cmdCommand)

                    cmdCommand = New SqlCommand("UPDATE    UCTO_DPH SET       Uzamceno=1,           Uzamceno_Datum=GetDate(),           Uzamceno_IDUzivatel=" & -56 & " WHERE     Year(Datum)=" & Y & " AND Month(Datum)=" & M & " AND isnull(Uzamceno,0)=0 ", Core.NETCore.Database.Connection)
                    cmdCommand.CommandTimeout = 90000
                    cmdCommand.ExecuteNonQuery()
                    Core.NETCore.Database.Close(cmdCommand)

                    ' Documents are matched by their accounting year and month columns, while
                    ' journal and VAT rows are matched by the year and month of Datum.
                    cmdCommand = New SqlCommand("UPDATE    DOKLADY SET       UCT_Zamek=1,           UCT_Zamek_Datum=GetDate(),           UCT_Zamek_IDUzivatel=" & -56 & " WHERE     UCT_Rok=" & Y & " AND UCT_Mesic=" & M & " AND isnull(UCT_Zamek,0)=0 ", Core.NETCore.Database.Connection)
                    cmdCommand.CommandTimeout = 90000
                    cmdCommand.ExecuteNonQuery()
                    Core.NETCore.Database.Close(cmdCommand)
                End If

                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reverses Lock for one month, again month first. The period row is deleted whatever its
        ''' Zamek_Ucto value, then journal, VAT and document rows are reopened.
        ''' </summary>
        Public Shared Function UnLock(ByVal M As Integer, ByVal Y As Integer) As Boolean
            Dim cmdCommand As SqlCommand
            Try
                cmdCommand = New SqlCommand("DELETE    PERIODY_Uzamceni WHERE     Rok=" & Y & " AND Mesic=" & M, Core.NETCore.Database.Connection)
                cmdCommand.CommandTimeout = 90000
                cmdCommand.ExecuteNonQuery()
                Core.NETCore.Database.Close(cmdCommand)

                ' Only rows still locked with user ID -56 are reopened, getting -1 as user and a
                ' NULL date. Rows locked with any other user ID stay locked after the period row
                ' is gone.
                cmdCommand = New SqlCommand("UPDATE    UCTO_Denik SET       Uzamceno=0,           Uzamceno_Datum=NULL,           Uzamceno_IDUzivatel=" & -1 & " WHERE     Year(Datum)=" & Y & " AND Month(Datum)=" & M & " AND isnull(Uzamceno,0)=1 AND Uzamceno_IDUzivatel=" & -56, Core.NETCore.Database.Connection)
                cmdCommand.CommandTimeout = 90000
                cmdCommand.ExecuteNonQuery()
                Core.NETCore.Database.Close(cmdCommand)

                cmdCommand = New SqlCommand("UPDATE    UCTO_DPH SET       Uzamceno=0,           Uzamceno_Datum=NULL,           Uzamceno_IDUzivatel=" & -1 & " WHERE     Year(Datum)=" & Y & " AND Month(Datum)=" & M & " AND isnull(Uzamceno,0)=1 AND  Uzamceno_IDUzivatel=" & -56, Core.NETCore.Database.Connection)
                cmdCommand.CommandTimeout = 90000
                cmdCommand.ExecuteNonQuery()
                Core.NETCore.Database.Close(cmdCommand)

                cmdCommand = New SqlCommand("UPDATE    DOKLADY SET       UCT_Zamek=0,           UCT_Zamek_Datum=NULL,           UCT_Zamek_IDUzivatel=" & -1 & " WHERE     UCT_Rok=" & Y & " AND UCT_Mesic=" & M & " AND isnull(UCT_Zamek,0)=1 AND  UCT_Zamek_IDUzivatel=" & -56, Core.NETCore.Database.Connection)
                cmdCommand.CommandTimeout = 90000
                cmdCommand.ExecuteNonQuery()
                Core.NETCore.Database.Close(cmdCommand)

                ' Returns True even when the month had no lock row, since zero affected rows raise
                ' no error.
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function

    End Class
End Namespace

Namespace StringFunctions
    Public Class ControlChars
        ''' <summary>
        ''' Computes one check character from the digits of InputString. Each character's Val, which
        ''' is 0 for a non-digit, is added to a running value kept in 1..36; the sum is then doubled
        ''' and reduced by 37 when above 36. The result is 37 minus that value, with 36 mapped to 0,
        ''' so it lies in 0..35 and is written as 0-9 or A-Z. For "12": 36+1=37 becomes 1, doubled
        ''' gives 2; 2+2=4, doubled gives 8; 37-8=29, which is T.
        ''' </summary>
        Public Shared Function GetControlChar(ByVal InputString As String, ByVal Type As ControlCharType) As String
            Dim S As Integer

            ' Any Type other than Modulo36 leaves this empty string as the result.
            GetControlChar = ""
            Select Case Type
                Case ControlCharType.Modulo36
                    Dim Modulo As Integer
                    Dim ZatimniModul As Integer
                    Dim Pozice As Integer
                    Dim Textovareprezentace As String

                    Modulo = 36
                    ZatimniModul = Modulo
                    ' An empty InputString skips the loop, and 37-36 gives the result "1".
                    For Pozice = 1 To Len(InputString)
                        S = Val(Mid(InputString, Pozice, 1))
                        ZatimniModul = ZatimniModul + S
                        If ZatimniModul > Modulo Then ZatimniModul = ZatimniModul - Modulo
                        ZatimniModul = ZatimniModul * 2
                        If ZatimniModul > Modulo Then ZatimniModul = ZatimniModul - Modulo - 1
                    Next
                    ZatimniModul = Modulo + 1 - ZatimniModul
                    If ZatimniModul = Modulo Then ZatimniModul = 0
                    ' The string holds a single value in 0..35. At most one Replace matches, and
                    ' the letter it leaves can match no later pattern.
                    Textovareprezentace = ZatimniModul
                    Textovareprezentace = Replace(Textovareprezentace, "10", "A")
                    Textovareprezentace = Replace(Textovareprezentace, "11", "B")
                    Textovareprezentace = Replace(Textovareprezentace, "12", "C")
                    Textovareprezentace = Replace(Textovareprezentace, "13", "D")
                    Textovareprezentace = Replace(Textovareprezentace, "14", "E")
                    Textovareprezentace = Replace(Textovareprezentace, "15", "F")
                    Textovareprezentace = Replace(Textovareprezentace, "16", "G")
                    Textovareprezentace = Replace(Textovareprezentace, "17", "H")
                    Textovareprezentace = Replace(Textovareprezentace, "18", "I")
                    Textovareprezentace = Replace(Textovareprezentace, "19", "J")
                    Textovareprezentace = Replace(Textovareprezentace, "20", "K")
                    Textovareprezentace = Replace(Textovareprezentace, "21", "L")
                    Textovareprezentace = Replace(Textovareprezentace, "22", "M")
                    Textovareprezentace = Replace(Textovareprezentace, "23", "N")
                    Textovareprezentace = Replace(Textovareprezentace, "24", "O")
                    Textovareprezentace = Replace(Textovareprezentace, "25", "P")
                    Textovareprezentace = Replace(Textovareprezentace, "26", "Q")
                    Textovareprezentace = Replace(Textovareprezentace, "27", "R")
                    Textovareprezentace = Replace(Textovareprezentace, "28", "S")
                    Textovareprezentace = Replace(Textovareprezentace, "29", "T")
                    Textovareprezentace = Replace(Textovareprezentace, "30", "U")
                    Textovareprezentace = Replace(Textovareprezentace, "31", "V")
                    Textovareprezentace = Replace(Textovareprezentace, "32", "W")
                    Textovareprezentace = Replace(Textovareprezentace, "33", "X")
                    Textovareprezentace = Replace(Textovareprezentace, "34", "Y")
                    Textovareprezentace = Replace(Textovareprezentace, "35", "Z")

                    GetControlChar = Textovareprezentace

            End Select
        End Function

        ''' <summary>
        ''' Modulo36 is the only kind GetControlChar handles.
        ''' </summary>
        Public Enum ControlCharType
            Modulo36 = 1
        End Enum
    End Class
End Namespace

Namespace NumericFunctions
    Public Class Zaokrouhlovani

        ''' <summary>
        ''' Rounds n to the step chosen by Digits and returns the original value, the rounded value
        ''' and their difference, rounded minus original, to four decimals. Math rounds halves away
        ''' from zero, Down truncates toward zero, and Up moves away from zero to the next step.
        ''' </summary>
        Public Shared Function Zaokrouhlit(ByVal n As Double, ByVal Digits As Enums.RoundStyle, ByVal Mode As Enums.RoundType) As Zaokrouhleni
            Dim DIG As Integer
            ' The style enum variable is reused to hold a decimal count, from 4 down to -3 for
            ' thousands. Unknown styles and no rounding both mean four decimals.
            Select Case Digits
                Case Enums.RoundStyle.Nezaokrouhlovat
                    Digits = 4
                Case Enums.RoundStyle.Na_0001
                    Digits = 3
                Case Enums.RoundStyle.Na_001
                    Digits = 2
                Case Enums.RoundStyle.Na_01
                    Digits = 1
                Case Enums.RoundStyle.Na_1
                    Digits = 0
                Case Enums.RoundStyle.Na_10
                    Digits = -1
                Case Enums.RoundStyle.Na_100
                    Digits = -2
                Case Enums.RoundStyle.Na_1000
                    Digits = -3
                Case Else
                    Digits = 4
            End Select

            ' DIG keeps the absolute count for Down and Up, whose loops run Digits down to 0.
            ' There it only rounds floating noise off an already whole quotient.
            DIG = Math.Abs(CShort(Digits))
            Dim ret As New Zaokrouhleni

            ret.Cislo_Puvodni = n

            Select Case Mode
                Case Enums.RoundType.Math
                    Dim Krok As Long

                    Krok = 1
                    ' A negative count becomes a divisor. -2 gives Krok = 100 and Digits 0, so 1250
                    ' becomes 12.5, rounds away from zero to 13 and returns 1300.
                    Do While Digits < 0
                        Krok = Krok * 10
                        Digits = Digits + 1
                    Loop

                    ' For non-negative counts Krok stays 1 and Math.Round works alone. With Digits
                    ' 1, 2.25 becomes 2.3 and the difference is 0.05.
                    ret.Cislo_Zaokrouhlene = Math.Round(n / Krok, CInt(Digits), MidpointRounding.AwayFromZero) * Krok
                    ret.Cislo_Rozdil = Math.Round(ret.Cislo_Zaokrouhlene - ret.Cislo_Puvodni, 4)

                Case Enums.RoundType.Down
                    Dim Krok As Double
                    Dim Korekce As Double

                    Krok = 1
                    Korekce = 0

                    ' Down and Up turn Digits into a Double step in both directions, so Digits is
                    ' 0 after these loops. -3 gives Krok 1000 and 1 gives 0.1.
                    Do While Digits < 0
                        Krok = Krok * 10
                        Digits = Digits + 1
                    Loop
                    ' A positive count becomes a fractional step: 2 gives Krok = 0.01.
                    Do While Digits > 0
                        Krok = Krok / 10
                        Digits = Digits - 1
                    Loop

                    ' Dropping the fractional part of n/Krok truncates toward zero. With two
                    ' decimals, 1.239 gives 123.9, then 123, then 1.23, and -1.239 gives -1.23.
                    Korekce = n / Krok - Math.Truncate(n / Krok)

                    ret.Cislo_Zaokrouhlene = Math.Round(n / Krok - Korekce, DIG, MidpointRounding.AwayFromZero) * Krok
                    ret.Cislo_Rozdil = Math.Round(ret.Cislo_Zaokrouhlene - ret.Cislo_Puvodni, 4)
                Case Enums.RoundType.Up
                    Dim Krok As Double
                    Dim Korekce As Double

                    Krok = 1
                    Korekce = 0

                    Do While Digits < 0
                        Krok = Krok * 10
                        Digits = Digits + 1
                    Loop
                    Do While Digits > 0
                        Krok = Krok / 10
                        Digits = Digits - 1
                    Loop

                    ' A fractional part is lifted to the next step away from zero. 1.231 gives
                    ' 123.1, plus 0.9, so 1.24. Whole multiples stay as they are.
                    Korekce = IIf(n / Krok - Math.Truncate(n / Krok) <> 0, Math.Sign(n / Krok - Math.Truncate(n / Krok)) - (n / Krok - Math.Truncate(n / Krok)), 0)
                    ' Negative input mirrors this: -1.231 gives -123.1, the correction is -0.9,
                    ' and the result is -1.24.
                    ret.Cislo_Zaokrouhlene = Math.Round((n / Krok) + Korekce, DIG, MidpointRounding.AwayFromZero) * Krok
                    ret.Cislo_Rozdil = Math.Round(ret.Cislo_Zaokrouhlene - ret.Cislo_Puvodni, 4)
            End Select
            Return ret
        End Function
    End Class
End Namespace

Namespace ObchodniPripady
    Public Class Seting
        ''' <summary>
        ''' Fallback value returned when the setting row is missing or reading it fails; it starts
        ''' as False.
        ''' </summary>
        Private Shared iAutoGenerate As Boolean = False

        ''' <summary>
        ''' Reads or writes SET_VALUE of the global setting row with SET_ID 10001 on every access,
        ''' over the ADO connection. Only a numeric value of 1 reads as True.
        ''' </summary>
        Public Shared Property UseAutoGenerate() As Boolean
            Get
                Try
                    Dim rsSETTINGS_AutoGenerate As New RecordsetClass
                    rsSETTINGS_AutoGenerate.Open("SELECT SET_VALUE FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=" & 10001 & " ", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rsSETTINGS_AutoGenerate.EOF Then
                        ' Assigning to the property name sets the Get result. The value is stored
                        ' as text, and Val makes '1' read as 1.
                        If Val(rsSETTINGS_AutoGenerate.Fields("SET_VALUE").Value & "") = 1 Then
                            UseAutoGenerate = True
                        Else
                            UseAutoGenerate = False
                        End If
                    Else
                        rsSETTINGS_AutoGenerate.Close()
                        Return iAutoGenerate
                    End If
                    rsSETTINGS_AutoGenerate.Close()
                    rsSETTINGS_AutoGenerate = Nothing
                Catch
                    ' Errors go to RaiseErr with the current method, and the fallback is returned
                    ' instead of throwing.
                    Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
                    Return iAutoGenerate
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' The UPDATE runs through Recordset.Open and yields no rows, so the recordset is
                ' only released. When no row with that SET_ID exists, nothing is written and Get
                ' keeps returning the fallback. Errors here are not caught.
                Dim rsSETTINGS_AutoGenerate As New RecordsetClass
                If Value = True Then
                    rsSETTINGS_AutoGenerate.Open("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1'  WHERE SET_ID=" & 10001 & " ", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Else
                    rsSETTINGS_AutoGenerate.Open("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0'  WHERE SET_ID=" & 10001 & " ", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                End If
                rsSETTINGS_AutoGenerate = Nothing
            End Set
        End Property
    End Class


    Public Class Pripad

    End Class
End Namespace
