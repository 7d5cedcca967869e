' Loads GLOBAL_BankovniUcty rows for the current IDStredisko and derives each Ucet's end balance:
' its Stav_Castka plus the BANKA_Vypisy_Polozky amounts dated after its Stav_Datum day. Ucty
' stores Ucet objects in an array that always keeps one empty trailing slot. Add grows the array
' by one and writes into the previous last slot, and Pocet leaves that slot out.
Imports Core.CurrentConnection.mdCurrent
Public Class Ucty
    Dim iUcty() As Ucet

    Public Sub New()
        ReDim Preserve iUcty(0)
    End Sub
    Public Sub New(ByVal kDatu As Date)
        ReDim Preserve iUcty(0)
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from GLOBAL_BankovniUcty where  Je_Platny=1 AND ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & " order by CisloUctu_Text ", ADO, 2, 3)
        Do Until rs.EOF
            Dim item As New Ucet
            item.ID = Val(rs.Fields("ID").Value)
            item.Cislo = Trim(rs.Fields("CisloUctu_System").Value & "")
            item.Mena = Core.NETCore.WorldRegions.Currency.Currency(Val(rs.Fields("ID_Mena").Value & ""))
            item.NazevBanky = Trim(Trim(rs.Fields("Banka_Text").Value & ""))


            item.Pocatek_Datum = Core.DateTime.mdDateTime.DateTimeFromString(rs.Fields("Stav_Datum").Value & "")
            item.Pocatek_Stav = NETCore.Database.cSysnum(rs.Fields("Stav_Castka").Value & "")
            item.Konec_Datum = kDatu
            ' stavuctukdatu returns a String, which is converted to Double for this addition.
            item.Konec_Stav = item.Pocatek_Stav + stavuctukdatu(item.Cislo, item.Pocatek_Datum, item.Konec_Datum)
            Dim D As Date = GetPosledniDatum(item.Cislo, item.Pocatek_Datum, item.Konec_Datum)
            ' Date.MinValue means either no BANKA_Vypisy_Polozky row after the start day or a
            ' start date later than kDatu, so the end date and balance fall back to the start
            ' ones.
            If D <> Date.MinValue Then
                item.Konec_Datum = D
            Else
                item.Konec_Datum = item.Pocatek_Datum
                item.Konec_Stav = item.Pocatek_Stav
            End If


            ReDim Preserve iUcty(iUcty.Length)
            iUcty(iUcty.Length - 2) = item
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
    End Sub
#Region "Support methods"
    ''' <summary>
    ''' Returns the latest BANKA_Vypisy_Polozky date after the start day, capped at Datum. For
    ''' example, with start 1.3. and Datum 31.3., a latest row on 20.3. gives 20.3., and a latest
    ''' row on 5.4. gives 31.3. With no row the result is Nothing, which for a Date is
    ''' Date.MinValue.
    ''' </summary>
    Private Function GetPosledniDatum(ByVal Ucet As String, ByVal DatumStart As Date, ByVal Datum As Date) As Date
        If DatumStart > Datum Then Return Date.MinValue
        Dim Datum1 As Date
        Dim Datum2 As Date
        Dim rs As New ADODB.Recordset
        rs.Open("select TOP 1 Datum_Splatnost from BANKA_Vypisy_Polozky WHERE      CisloUctu like '" & Replace(Ucet, "'", "''") & _
            "' AND            Datum_Splatnost>='" & Format(DatumStart, "dd.MM.yyyy") & " 23:59:59' order by Datum_Splatnost Desc", ADO, 2, 3)
        If rs.EOF = False Then
            Datum1 = Core.DateTime.mdDateTime.DateTimeFromString(rs.Fields("Datum_Splatnost").Value & "")
            If Datum1 >= Datum Then
                'Žádný výpis po datum, nebo výpis stejný datum -> použijeme výchozí datum. 
                Datum2 = Datum
            Else
                'Výpis před uvedeným datum. Vrátíme jeho datum. 
                Datum2 = Datum1
            End If
        Else
            Datum2 = Nothing
        End If
        rs.Close()
        rs = Nothing
        Return Datum2
    End Function
    ''' <summary>
    ''' Sums Castka over rows after the start day up to DatumKonec at 00:00:00, so rows timed later
    ''' on the end day are left out; ret keeps the string of 0 only if the recordset is empty.
    ''' </summary>
    Private Function stavuctukdatu(ByVal Ucet As String, ByVal DatumPocatek As Date, ByVal DatumKonec As Date) As String
        Dim ret As String = CStr(0#)

        Dim rs As New ADODB.Recordset
        rs.Open("SELECT sum(Castka) as Castka from (select * from BANKA_Vypisy_Polozky WHERE      Datum_Splatnost<='" & Format(DatumKonec, "dd.MM.yyyy") & _
                " 00:00:00' AND            Datum_Splatnost>'" & Format(DatumPocatek, "dd.MM.yyyy") & _
                " 23:59:59' AND            CisloUctu like '" & Replace(Ucet, "'", "''") & "' ) DTBL ", ADO, 2, 3)
        If rs.EOF = False Then
            ret = NETCore.Database.cSysnum(rs.Fields("Castka").Value & "")
        End If
        rs.Close()
        Return ret
    End Function
#End Region

    Public Sub Add(ByVal Ucet As Ucet)
        ' With Length n, the array becomes n+1 and the item goes to index n-1, the former empty
        ' last slot; for example, the first Add on the one-slot array stores at 0 and Pocet
        ' becomes 1.
        ReDim Preserve iUcty(iUcty.Length)
        iUcty(iUcty.Length - 2) = Ucet
    End Sub

    Public ReadOnly Property Pocet() As Integer
        Get
            Return iUcty.Length - 1
        End Get
    End Property
    ''' <summary>
    ''' Valid indexes run from 0 to Pocet-1; index Pocet is the empty trailing slot.
    ''' </summary>
    Default Public Property Ucet(ByVal Index As Integer) As Ucet
        Get
            Return iUcty(Index)
        End Get
        Set(ByVal Value As Ucet)
            iUcty(Index) = Value
        End Set
    End Property


End Class

Public Class Ucet
    Public ID As Integer
    Public Cislo As String
    Public Mena As Core.NETCore.WorldRegions.Currency.CurrencyInfo
    Public Pocatek_Datum As Date
    Public Pocatek_Stav As Double
    Public Konec_Datum As Date
    Public Konec_Stav As Double
    Public NazevBanky As String
End Class
