' Reads and updates asset data over one ADODB connection held by the instance: depreciation rows
' in MAJETEK_Odpisy split by ID_TypOdpisu, movement rows in MAJETEK_Pohyby, price and group
' columns in MAJETEK, and depreciation group settings. Callers get an instance from
' DefaultInstance (the current connection) or CustomInstance (a given one), and each access builds
' a fresh object. The Add methods only fill rows that already exist with the given ID.
' GetVstupniCenu builds on GetPorizovaciCenu, and the price getters sum movement amounts selected
' by kind.
Imports Core.Majetek.Enums
Imports Core.NETCore.Database
Imports Core.DateTime
Namespace Majetek
''' <summary>
''' Obsluha karty majetku
''' </summary>
Public Class KartaMajetku
    ''' <summary>
    ''' Every query and update of this instance runs on this connection, which only the constructor
    ''' sets.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing

    Public Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Each read creates a new instance bound to the current connection's ADO object; nothing is
    ''' cached, so a later change of that connection takes effect on the next access.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As KartaMajetku
        Get
            Return New KartaMajetku(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As KartaMajetku
        Get
            Return New KartaMajetku(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' Counts type-1 depreciation rows of the asset. COUNT returns one row even with no matches, so
    ''' the result is then 0. Appending an empty string turns a Null into empty text, which Val
    ''' reads as 0. Example: three matching rows give 3.
    ''' </summary>
    Public Function GetPocetOdpisyUcetni(ByVal IDMajetek As Integer) As Integer
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Rs.Open("SELECT COUNT (ID) as Pocet FROM MAJETEK_Odpisy where ID_Majetek=" & IDMajetek & "AND ID_TypOdpisu=" & 1, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.EOF = False Then
            If Val(Rs.Fields("Pocet").Value & "") > 0 Then
                GetPocetOdpisyUcetni = Val(Rs.Fields("Pocet").Value & "")
            Else
                GetPocetOdpisyUcetni = 0
            End If
        Else
            GetPocetOdpisyUcetni = 0
        End If

        'Zavřeme recordset
        Rs.Close()
        Rs = Nothing
    End Function


    ''' <summary>
    ''' Counts the same way as GetPocetOdpisyUcetni, but for ID_TypOdpisu 2.
    ''' </summary>
    Public Function GetPocetOdpisyDanove(ByVal IDMajetek As Integer) As Integer
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Rs.Open("SELECT COUNT (ID) as Pocet FROM MAJETEK_Odpisy where ID_Majetek=" & IDMajetek & "AND ID_TypOdpisu=" & 2, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.EOF = False Then
            If Val(Rs.Fields("Pocet").Value & "") > 0 Then
                GetPocetOdpisyDanove = Val(Rs.Fields("Pocet").Value & "")
            Else
                GetPocetOdpisyDanove = 0
            End If
        Else
            GetPocetOdpisyDanove = 0
        End If
        'Zavřeme recordset
        Rs.Close()
        Rs = Nothing
    End Function

    Public Sub DeleteOdpisyUcetni(ByVal IDMajetek As Integer)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Recordset.Open runs the DELETE directly, removing every type-1 depreciation row of the
        ' asset without returning rows.
        Rs.Open("DELETE MAJETEK_Odpisy where ID_Majetek=" & IDMajetek & "AND ID_TypOdpisu=" & 1, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Public Sub DeleteOdpisyDanove(ByVal IDMajetek As Integer)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Removes every type-2 depreciation row of the asset.
        Rs.Open("DELETE MAJETEK_Odpisy where ID_Majetek=" & IDMajetek & "AND ID_TypOdpisu=" & 2, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Public Sub DeletePohybyDanoveOdpisy(ByVal IDMajetek As Integer)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Removes every movement row of the asset whose ID_Druh is 5.
        Rs.Open("DELETE MAJETEK_Pohyby where ID_Majetek=" & IDMajetek & "AND ID_Druh=" & 5, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub


    ''' <summary>
    ''' Holds the parameters of one depreciation group as filled by GetOdpisovaSkupinaNastaveni;
    ''' KoefPrvniRok and DelkaOdpisu are Integer, so a fractional stored value is rounded when
    ''' assigned.
    ''' </summary>
    Public Structure NastaveniOdpisoveSkupiny
        Public SazbaPrvniRok As Double
        Public SazbaDalsiRok As Double
        Public SazbaZvysenaCena As Double
        Public KoefPrvniRok As Integer
        Public KoefDalsiRok As Double
        Public KoefZvysenaCena As Double
        Public DelkaOdpisu As Integer
    End Structure
    ''' <summary>
    ''' Vrací nastavení odpisové skupiny
    ''' </summary>
    ''' <param name="IDOdpisovaSkupina">Odpisová skupina</param>
    Public Function GetOdpisovaSkupinaNastaveni(ByVal IDOdpisovaSkupina As Integer) As NastaveniOdpisoveSkupiny
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Rs.Open("SELECT * FROM MAJETEK_CIS_OdpisoveSkupiny where ID=" & IDOdpisovaSkupina, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' When no group has this ID, every field becomes -1, so callers can tell a missing group
        ' apart from a stored one.
        If Rs.EOF = False Then
            ' Each column is turned into text first (a Null becomes empty) and then parsed by
            ' cSysnum before it is stored in the field.
            GetOdpisovaSkupinaNastaveni.SazbaPrvniRok = cSysnum(Rs.Fields("SazbaPrvniRok").Value & "")
            GetOdpisovaSkupinaNastaveni.SazbaDalsiRok = cSysnum(Rs.Fields("SazbaDalsiRok").Value & "")
            GetOdpisovaSkupinaNastaveni.SazbaZvysenaCena = cSysnum(Rs.Fields("SazbaZvysenaVstupniCena").Value & "")
            GetOdpisovaSkupinaNastaveni.KoefPrvniRok = cSysnum(Rs.Fields("KoefPrvniRok").Value & "")
            GetOdpisovaSkupinaNastaveni.KoefDalsiRok = cSysnum(Rs.Fields("KoefDalsiRok").Value & "")
            GetOdpisovaSkupinaNastaveni.KoefZvysenaCena = cSysnum(Rs.Fields("KoefZvysenaVstupniCena").Value & "")
            GetOdpisovaSkupinaNastaveni.DelkaOdpisu = cSysnum(Rs.Fields("DelkaOdpisu").Value & "")
        Else
            GetOdpisovaSkupinaNastaveni.SazbaPrvniRok = -1
            GetOdpisovaSkupinaNastaveni.SazbaDalsiRok = -1
            GetOdpisovaSkupinaNastaveni.SazbaZvysenaCena = -1
            GetOdpisovaSkupinaNastaveni.KoefPrvniRok = -1
            GetOdpisovaSkupinaNastaveni.KoefDalsiRok = -1
            GetOdpisovaSkupinaNastaveni.KoefZvysenaCena = -1
            GetOdpisovaSkupinaNastaveni.DelkaOdpisu = -1
        End If
        'Zavřeme recordset
        Rs.Close()
        Rs = Nothing
    End Function

    ''' <summary>
    ''' provede zápis daňového odpisu do databáze
    ''' </summary>
    Public Sub AddDanovyOdpis(ByVal ID As Integer, ByVal IDMajetek As Integer, ByVal datum As Date, ByVal Castka As Double, ByVal Poznamka As String, ByVal AddNewMode As Boolean)
        ' Writes only into an existing row with the given ID; if none exists nothing is stored.
        ' AddNewMode also sets asset, user, date and type; otherwise only amount and note change.
        ' Errors are passed on to the caller.
        Try
            Dim Rs As ADODB.Recordset = New ADODB.Recordset
            Rs.Open("SELECT * from MAJETEK_Odpisy where ID=" & ID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.EOF = False Then
                Rs.Fields("Castka").Value = Castka
                Rs.Fields("Poznamka").Value = Trim(Poznamka)
                If AddNewMode = True Then
                    Rs.Fields("ID_Majetek").Value = IDMajetek
                    Rs.Fields("ID_Uzivatel").Value = Core.CurrentConnection.mdCurrent.User.ID
                    Rs.Fields("Datum").Value = datum
                    Rs.Fields("ID_TypOdpisu").Value = MajetekTypOdpisu.Danovy
                End If
                ' Update writes the changed fields back to the row under optimistic locking.
                Rs.Update()
            End If

            'Zavřeme recordset
            Rs.Close()
            Rs = Nothing

        Catch
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' provede zápis účetního odpisu do databáze
    ''' </summary>
    Public Sub AddUcetniOdpis(ByVal ID As Integer, ByVal IDMajetek As Integer, ByVal datum As Date, ByVal Castka As Double, ByVal Poznamka As String, ByVal AddNewMode As Boolean)
        ' Works like AddDanovyOdpis, except that AddNewMode stores MajetekTypOdpisu.Ucetni as the
        ' type.
        Try
            Dim Rs As ADODB.Recordset = New ADODB.Recordset
            Rs.Open("SELECT * from MAJETEK_Odpisy where ID=" & ID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.EOF = False Then
                Rs.Fields("Castka").Value = Castka
                Rs.Fields("Poznamka").Value = Trim(Poznamka)
                If AddNewMode = True Then
                    Rs.Fields("ID_Majetek").Value = IDMajetek
                    Rs.Fields("ID_Uzivatel").Value = Core.CurrentConnection.mdCurrent.User.ID
                    Rs.Fields("Datum").Value = datum
                    Rs.Fields("ID_TypOdpisu").Value = MajetekTypOdpisu.Ucetni
                End If
                Rs.Update()
            End If

            'Zavřeme recordset
            Rs.Close()
            Rs = Nothing

        Catch
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Vrací pořizovací cenu majetku
    ''' </summary>
    Public Function GetPorizovaciCenu(ByVal IDMajetek As Integer) As Integer
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Dim SQL As String

        SQL = ""
        ' Sums Castka over the asset's movements with ID_Druh 8. SUM over no rows still returns
        ' one row holding Null, which Val reads as 0.
        SQL = SQL & "SELECT SUM (Castka) as CenaPorizovaci"
        SQL = SQL & " FROM         dbo.MAJETEK_Pohyby"

        'WHERE
        SQL = SQL & " WHERE     dbo.MAJETEK_Pohyby.ID_Majetek =" & IDMajetek & " AND ID_Druh =8 "

        Rs.Open(SQL, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Open sits outside the Try, so Finally only closes a recordset that did open, and it
        ' still runs after the Return.
        Try
            If Rs.EOF = False Then
                ' Val yields a Double, which the Integer return type rounds to even: 1234.5
                ' becomes 1234 and 1235.5 becomes 1236.
                Return Val(Rs.Fields("CenaPorizovaci").Value & "")
            Else
                Return 0
            End If
        Finally
            Rs.Close()
        End Try
    End Function


    ''' <summary>
    ''' Vrací zustatkovou cenu majetku
    ''' </summary>
    Public Function GetCenuZustatku(ByVal IDMajetek As Integer) As Integer
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Dim SQL As String

        SQL = ""
        SQL = SQL & "SELECT SUM (Castka) as CenaZustatku"
        SQL = SQL & " FROM         dbo.MAJETEK_Pohyby"
        ' The join lets the filter pick movements by their kind's PraceSCenou instead of by
        ' ID_Druh. Because the WHERE tests a column of the joined table, movements with no
        ' matching kind drop out.
        SQL = SQL & " LEFT OUTER JOIN dbo.MAJETEK_Pohyby_CIS_Druhy ON dbo.MAJETEK_Pohyby.ID_Druh = dbo.MAJETEK_Pohyby_CIS_Druhy.ID "

        'WHERE
        SQL = SQL & " WHERE     dbo.MAJETEK_Pohyby.ID_Majetek =" & IDMajetek & " AND dbo.MAJETEK_Pohyby_CIS_Druhy.PraceSCenou =" & 2 & " AND MAJETEK_Pohyby.datum <='" & Format(mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "dd.MM.yyyy") & " 23:59:59' "

        Rs.Open(SQL, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        Try
            If Rs.EOF = False Then
                Return Val(Rs.Fields("CenaZustatku").Value & "")
            Else
                Return 0
            End If
        Finally
            Rs.Close()
        End Try
    End Function

    ''' <summary>
    ''' Vrací vstupní cenu majetku
    ''' </summary>
    Public Function GetVstupniCenu(ByVal IDMajetek As Integer) As Integer
        ' Acquisition price is read through this instance's connection.
        Dim PorizovaciCena As Double = Me.GetPorizovaciCenu(IDMajetek)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Dim SQL As String
        Dim VstupniCena As Double

        ' Sums the movements whose kind has PraceSCenou 1; the acquisition price read earlier is
        ' added to this afterwards.
        SQL = ""
        SQL = SQL & "SELECT SUM (Castka) as CenaVstupni"
        SQL = SQL & " FROM         dbo.MAJETEK_Pohyby"
        SQL = SQL & " LEFT OUTER JOIN dbo.MAJETEK_Pohyby_CIS_Druhy ON dbo.MAJETEK_Pohyby.ID_Druh = dbo.MAJETEK_Pohyby_CIS_Druhy.ID "

        'WHERE
        SQL = SQL & " WHERE     dbo.MAJETEK_Pohyby.ID_Majetek =" & IDMajetek & " AND dbo.MAJETEK_Pohyby_CIS_Druhy.PraceSCenou =" & 1

        Rs.Open(SQL, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' On EOF VstupniCena keeps its default of 0, so the result is then the acquisition price
        ' alone.
        If Rs.EOF = False Then
            'Vstupní cena = 0 +(Zvýšení)
            VstupniCena = Val(Rs.Fields("CenaVstupni").Value & "")
        Else
            GetVstupniCenu = 0
        End If

        'Zavřeme recordset
        Rs.Close()
        Rs = Nothing

        'Pořizovací cena je vždy součásti vstupní ceny !
        VstupniCena = VstupniCena + PorizovaciCena

        ' Example: an acquisition price of 10000 plus increases totalling 2500 returns 12500; the
        ' Double is rounded to Integer on return.
        Return VstupniCena
    End Function
    ''' <summary>
    ''' Zapíše pohyb majetku
    ''' </summary>
    Public Sub AddPohybMajetku(ByVal IDPohyb As Integer, ByVal IDMajetek As Integer, ByVal IDDruh As Integer, ByVal IDLikvidacniProtokol As Integer, ByVal IDUzivatel As Integer, ByVal Datum As Date, ByVal Castka As String, ByVal poznamka As String, ByVal ID_Doklad As Integer)
        ' Overwrites the listed columns of the existing movement row chosen by IDPohyb; if no row
        ' has that ID, nothing is written.
        Dim Rs = New ADODB.Recordset
        Rs.Open("SELECT * from MAJETEK_Pohyby where ID=" & IDPohyb, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rs.EOF = False Then
            Rs.Fields("ID_Majetek").Value = IDMajetek
            Rs.Fields("ID_Druh").Value = IDDruh
            Rs.Fields("ID_LikvidacniProtokol").Value = IDLikvidacniProtokol
            Rs.Fields("ID_Doklad").Value = ID_Doklad
            Rs.Fields("ID_Uzivatel").Value = IDUzivatel
            ' Datum is stored as text in day.month.year hour:minute:second form, not as the Date
            ' value itself.
            Rs.Fields("Datum").Value = Format(Datum, "dd.MM.yyyy HH:mm:ss")
            Rs.Fields("Poznamka").Value = poznamka
            ' Castka arrives as a string and is parsed by cSysnum before it is stored.
            Rs.Fields("Castka").Value = cSysnum(Castka)
            Rs.Update()
        End If

        'Zavřeme recordset
        Rs.Close()
        Rs = Nothing
    End Sub
    ''' <summary>
    ''' Aktualizuje vstupní cenu majetku
    ''' </summary>
    Public Sub UpdateCenaVstupni(ByVal IDMajetek As Integer, ByVal Castka As String)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Str always uses a period as the decimal separator and puts a leading space before a
        ' positive number, so if Castka parses to 1500.5 the statement reads SET Cena_Vstupni=
        ' 1500.5.
        Rs.Open("UPDATE MAJETEK SET Cena_Vstupni=" & Str(cSysnum(Castka)) & " WHERE ID=" & IDMajetek, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub


    ''' <summary>
    ''' Aktualizuje zůstatkovou cenu majetku
    ''' </summary>
    Public Sub UpdateCenaZustatku(ByVal IDMajetek As Integer, ByVal Castka As String)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Same as UpdateCenaVstupni, but sets Cena_Zustatku.
        Rs.Open("UPDATE MAJETEK SET Cena_Zustatku=" & Str(cSysnum(Castka)) & " WHERE ID=" & IDMajetek, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub
    ''' <summary>
    ''' Aktualizuje odpisovou skupinu u majetku
    ''' </summary>
    Public Sub UpdateOdpisovaSkupina(ByVal IDMajetek As Integer, ByVal Value As Integer)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Stores the group ID in MAJETEK by placing the integer straight into the statement text.
        Rs.Open("UPDATE MAJETEK SET ID_OdpisovaSkupina=" & Value & "WHERE ID=" & IDMajetek, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    ''' <summary>
    ''' Aktualizuje druh odpisu u majetku
    ''' </summary>
    Public Sub UpdateDruhOdpisu(ByVal IDMajetek As Integer, ByVal Value As Integer)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Follows the same pattern as UpdateOdpisovaSkupina, for the DruhOdpisu column.
        Rs.Open("UPDATE MAJETEK SET DruhOdpisu=" & Value & "WHERE ID=" & IDMajetek, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

End Class
End Namespace
