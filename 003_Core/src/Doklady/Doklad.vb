' Recalculates a stored document's totals from its item rows and exposes item-based
' classifications of the document. PrepocetDokladu drives the recalculation: it sizes a rounding
' item from the unrounded foreign total, rebuilds the per-rate VAT summary rows, writes the header
' totals, then recounts bonus points. Every step works directly on the shared
' NETCore.Database.Connection through SQL against DOKLADY (header), DOKLADY_Polozky (items) and
' DOKLADY_DPH (VAT summary). Items flagged Je_Zaokrouhleni=1 form the rounding item, and the Get_
' helpers sum either only that item or everything except it. Obsah and StavObsahu classify the
' items by their warehouse-receipt flags.
Imports Core.NumericFunctions
Imports Core.Doklady.Enums
Imports Core.NETCore.Doklady.Vydane
Imports Core.NETCore.Doklady
Imports Core.Doklady.BonusSystem

Imports Core.NETCore.Doklady.Vydane.Doklad
Namespace Doklady
Public Class Doklad


    Default ReadOnly Property TypZalohoveFaktury(ByVal IDDoklad As Int32) As Enums.TypZalohy
        Get
            Return Enums.TypZalohy.NaSluzby
        End Get
    End Property

    Private Shared Property z
    ''' <summary>
    ''' Shared entry point for one document. The order of steps matters: the rounding item must be
    ''' written before the VAT summary and header totals are rebuilt, because both read the rounding
    ''' item back from DOKLADY_Polozky.
    ''' </summary>
    Public Shared Sub PrepocetDokladu(IDDoklad As Int32)
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection
        Dim dt As SqlClient.SqlDataReader
        Try

            Dim IDMenaCizi = NETCore.Doklady.Vydane.Doklad.IDMenaCizi(IDDoklad)


            ' Rounding style and type come from the settings for the document's foreign currency.
            ' They are only the fallback: a found DOKLADY row replaces them below.
            Dim Zaokrouhleni_Styl As Int16 = Core.Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(IDMenaCizi)
            Dim Zaokrouhleni_Typ As Int32 = Core.Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky_Typ(IDMenaCizi)
            Dim CenaTyp As Enums.TypCeny = Enums.TypCeny.VcetneDPH
            Dim Kurz As Double = NETCore.Doklady.Vydane.Doklad.Kurz(IDDoklad)

            cms.CommandText = "SELECT * from DOKLADY where ID=" & IDDoklad
            dt = cms.ExecuteReader
            If dt.Read Then

                ' Val of the column text plus "" turns a NULL column into 0, so a stored NULL
                ' yields 0 here rather than keeping the setting value.
                Zaokrouhleni_Styl = Val(dt.Item("Zaokrouhleni_Styl") & "")
                Zaokrouhleni_Typ = Val(dt.Item("Zaokrouhleni_Typ") & "")
                CenaTyp = Val(dt.Item("ID_TypCeny") & "")

                ' A missing or zero ID_TypCeny falls back to VAT-inclusive pricing, so the Select
                ' Case below always has a matching branch for values below 1.
                If CenaTyp < 1 Then CenaTyp = Enums.TypCeny.VcetneDPH

            End If



            ' The reader must be closed before the same command runs further statements on the
            ' shared connection.
            dt.Close()

            ' The rounding base is the foreign-currency base plus tax of all non-rounding items,
            ' so an existing rounding item never feeds into its own recalculation. Zaokrouhlit
            ' returns the rounded figure and its difference in Cislo_Rozdil.
            Dim Zaokrouhleno As Zaokrouhleni = NumericFunctions.Zaokrouhlovani.Zaokrouhlit(Doklad.Get_Zaklad_Nezaokrouhleny_Cizi(IDDoklad) + Doklad.Get_Dan_Nezaokrouhlena_Cizi(IDDoklad), Zaokrouhleni_Styl, Zaokrouhleni_Typ)


            ' The home-currency rounding amount is the foreign difference times the exchange rate.
            ' For example, a difference of 0.37 at a rate of 25 stores 9.25 at home and 0.37
            ' foreign.
            Add_Zaokrouhleni(IDDoklad, Zaokrouhleno.Cislo_Rozdil * Kurz, Zaokrouhleno.Cislo_Rozdil)


            ' All VAT summary rows for the document are removed first, so a rate that no longer
            ' appears on any item leaves no stale row behind.
            cms.CommandText = "DELETE     DOKLADY_DPH WHERE      ID_Doklad=" & IDDoklad
            cms.ExecuteNonQuery()

            Select Case CenaTyp
                ' VAT-inclusive case. The inner query groups by rate, rate name and the rounding
                ' flag, and the outer query merges those groups per rate. The rounding item is not
                ' excluded, and since it carries rate 0 it lands in the 0% row.
                Case Enums.TypCeny.VcetneDPH : cms.CommandText = "SELECT     ID_Doklad,            SUM(Zaklad) AS Zaklad,            SUM(ZakladCizi) AS ZakladCizi,            DPHSazba,            Nazev_Sazby,            sum(Dan) as Dan,             sum(DanCizi) as DanCizi " &
" FROM      (SELECT     DOKLADY_Polozky.ID_Doklad,                         SUM(DOKLADY_Polozky.Cena_Celkem_PoSleve) AS Zaklad,                         SUM(DOKLADY_Polozky.Cena_Celkem_DPH) AS Dan,                         SUM(DOKLADY_Polozky.Cena_Celkem_PoSleve_Cizi) AS ZakladCizi, " &
"                        SUM(DOKLADY_Polozky.Cena_Celkem_DPH_Cizi) AS DanCizi,                         DOKLADY_Polozky.DPHSazba,                         a_Ciselnik.Val_1 AS Nazev_Sazby " &
"FROM                   DOKLADY_Polozky LEFT OUTER JOIN                        a_Ciselnik ON DOKLADY_Polozky.ID_DPH = a_Ciselnik.ID " &
"GROUP BY   DOKLADY_Polozky.ID_Doklad,             DOKLADY_Polozky.DPHSazba,             a_Ciselnik.Val_1,             DOKLADY_Polozky.Je_Zaokrouhleni HAVING    (DOKLADY_Polozky.ID_Doklad = " & IDDoklad & ")) DTBL GROUP BY   ID_Doklad, DPHSazba, Nazev_Sazby  "
                ' Without-VAT case. It produces a single row with rate 0, the fixed name 'DPH 0%'
                ' and zero tax, summing only the after-discount bases. The HAVING clause leaves
                ' the rounding item out of that base.
                Case Enums.TypCeny.BezDPH : cms.CommandText = "SELECT     ID_Doklad,            SUM(Zaklad) AS Zaklad,            SUM(ZakladCizi) AS ZakladCizi,            0.0 as DPHSazba ,            'DPH 0%' as Nazev_Sazby,            0.0 as Dan,            0.0 as DanCizi " &
"FROM      (SELECT     DOKLADY_Polozky.ID_Doklad,                         SUM(DOKLADY_Polozky.Cena_Celkem_PoSleve) AS Zaklad,                         SUM(DOKLADY_Polozky.Cena_Celkem_DPH) AS Dan, " &
"                       SUM(DOKLADY_Polozky.Cena_Celkem_PoSleve_Cizi) AS ZakladCizi,                         SUM(DOKLADY_Polozky.Cena_Celkem_DPH_Cizi) AS DanCizi             FROM                   DOKLADY_Polozky            GROUP BY   DOKLADY_Polozky.ID_Doklad ,DOKLADY_Polozky.Je_Zaokrouhleni HAVING    (DOKLADY_Polozky.ID_Doklad = " & IDDoklad & ") AND (isnull(DOKLADY_Polozky.Je_Zaokrouhleni,0)<>1) ) DTBL GROUP BY   ID_Doklad  "
            End Select


            dt = cms.ExecuteReader
            Do While dt.Read
                ' Each result row becomes one DOKLADY_DPH row. Numeric columns go through their
                ' text form and cSysnum, and the rate name is trimmed.
                AddDPHItem(IDDoklad, NETCore.Database.cSysnum(dt.Item("DPHSazba") & ""), NETCore.Database.cSysnum(dt.Item("Zaklad") & ""), NETCore.Database.cSysnum(dt.Item("Dan") & ""), NETCore.Database.cSysnum(dt.Item("ZakladCizi") & ""), NETCore.Database.cSysnum(dt.Item("DanCizi") & ""), Trim(dt.Item("Nazev_Sazby") & ""))
            Loop
            dt.Close()
            ' Header totals are written only after the rounding item and VAT rows exist, because
            ' UpdateDoklad reads the rounding item back.
            UpdateDoklad(IDDoklad)

            NETCore.BonusSystem.BonusPoints.RecountPoints(IDDoklad)


        Catch ex As Exception
            ' Any failure in the chain is reported and swallowed. The report goes to the private
            ' event log for Events-type interfaces and to a message box otherwise, so callers get
            ' no exception.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(dt, cms)
        End Try

    End Sub
    ''' <summary>
    ''' Keeps at most one rounding item per document in sync with the given amounts. Castka is the
    ''' home-currency amount and CastkaCizi the foreign one.
    ''' </summary>
    Private Shared Sub Add_Zaokrouhleni(ByVal IDDoklad As Int32, ByVal Castka As Double, ByVal CastkaCizi As Double)
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection
        Try
            ' A foreign difference below 0.0001 in absolute value counts as no rounding. The item
            ' is deleted and the header rounding fields are zeroed, so a document that needs no
            ' rounding carries no rounding row.
            If Math.Abs(CastkaCizi) < 0.0001 Then
                cms.CommandText = "DELETE		DOKLADY_Polozky WHERE      Je_Zaokrouhleni=1 AND 					ID_Doklad=" & IDDoklad
                cms.ExecuteNonQuery()
                UpdateZaokrouhleni(IDDoklad, 0, 0)
                Exit Sub
            End If


            cms.CommandText = "SELECT			ID FROM				DOKLADY_Polozky with (nolock) WHERE			Je_Zaokrouhleni=1 AND 						ID_Doklad=" & IDDoklad
            ' Val of the scalar plus "" gives 0 when no rounding item exists, which selects the
            ' NewID branch below.
            Dim ID As Integer = Val(cms.ExecuteScalar & "")
            ' Every unit and total price, before and after discount, is set to the same amount in
            ' both currencies, so the item behaves as a single unit priced at the difference. Type
            ' 999, rate 0 and the zero-rate VAT ID mark it as a rounding line.
            cms = New SqlClient.SqlCommand("" &
"UPDATE     DOKLADY_Polozky SET" &
"				ID_Typ=" & 999 & ", " &
"					Je_Zaokrouhleni=" & 1 & ", " &
"					Cena_MJ=" & NETCore.Database.cSQLnum(Castka) & ", " &
"					Cena_Celkem=" & NETCore.Database.cSQLnum(Castka) & ", " &
"					Cena_MJ_PoSleve=" & NETCore.Database.cSQLnum(Castka) & ", " &
"					Cena_Celkem_PoSleve=" & NETCore.Database.cSQLnum(Castka) & ", " &
"					Cena_MJ_cizi=" & NETCore.Database.cSQLnum(CastkaCizi) & ", " &
"					Cena_Celkem_Cizi=" & NETCore.Database.cSQLnum(CastkaCizi) & ", " &
"					Cena_MJ_PoSleve_Cizi=" & NETCore.Database.cSQLnum(CastkaCizi) & ", " &
"					Cena_Celkem_PoSleve_Cizi=" & NETCore.Database.cSQLnum(CastkaCizi) & ", " &
"					Nazev_2='" & "Zaokrouhlení" & "' , " &
"					ID_DPH=" & Ucto.DPH.UI.GetDPHIDByValue(0.0) & ", " &
"					DPHSazba=" & NETCore.Database.cSQLnum(0.0) & ", " &
"					ID_Doklad=" & IDDoklad & " " &
"WHERE      ID=" & IIf(ID = 0, NETCore.Database.NewID("DOKLADY_Polozky"), ID), NETCore.Database.Connection)
            ' The targeted row is the existing rounding item, or the ID returned by NewID for
            ' DOKLADY_Polozky when none was found.
            cms.ExecuteNonQuery()
            NETCore.Database.Close(cms)
            ' The header's rounding fields are refreshed to match the item just written.
            UpdateZaokrouhleni(IDDoklad, Castka, CastkaCizi)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cms)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the rounding amounts in both currencies onto the DOKLADY header row. It has no error
    ''' handling, so failures propagate to the caller.
    ''' </summary>
    Private Shared Sub UpdateZaokrouhleni(ByVal IDDoklad As Int32, ByVal Castka As Double, ByVal CastkaCizi As Double)
        Dim cms As New SqlClient.SqlCommand("" &
"UPDATE		DOKLADY SET" &
"				Castka_Zaokrouhleni=" & NETCore.Database.cSQLnum(Castka) & ", " &
"					Castka_Zaokrouhleni_Cizi=" & NETCore.Database.cSQLnum(CastkaCizi) & " " &
"WHERE		ID=" & IDDoklad, NETCore.Database.Connection)
        cms.ExecuteNonQuery()
        NETCore.Database.Close(cms)
    End Sub
    ''' <summary>
    ''' Writes one VAT summary row for a rate. It first deletes any existing row with the same rate,
    ''' so calling it twice for one rate leaves a single row.
    ''' </summary>
    Private Shared Sub AddDPHItem(ByVal IDDoklad As Int32, ByVal Sazba As Double, ByVal Zaklad As Double, ByVal Dan As Double, ByVal ZakladCizi As Double, ByVal DanCizi As Double, ByVal Nazev As String)
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection
        Try
            cms.CommandText = "DELETE      DOKLADY_DPH WHERE		Sazba=" & NETCore.Database.cSQLnum(Sazba) & " AND 						ID_Doklad=" & IDDoklad
            cms.ExecuteNonQuery()
            ' SDani is derived as base plus tax in each currency. For example, a base of 1000 and
            ' tax of 210 store 1210. The name is escaped and limited to 80 characters by
            ' CorrectSQLString.
            cms.CommandText = "INSERT INTO     DOKLADY_DPH " & _
                                "			( " & _
                                "			ID_Doklad, " & _
                                "			Sazba, " & _
                                "			Sazba_Nazev,  " & _
                                "			Zaklad,  " & _
                                "			Dan,  " & _
                                "			SDani,  " & _
                                "			Zaklad_Cizi,  " & _
                                "			Dan_Cizi,  " & _
                                "			SDani_Cizi  " & _
                                "			) SELECT		" & _
                                "			" & IDDoklad & ", " & _
                                "			" & NETCore.Database.cSQLnum(Sazba) & "," & _
                                "			'" & NETCore.Database.CorrectSQLString(Nazev, 80) & "'," & _
                                "			" & NETCore.Database.cSQLnum(Zaklad) & "," & _
                                "			" & NETCore.Database.cSQLnum(Dan) & "," & _
                                "			" & NETCore.Database.cSQLnum(Zaklad + Dan) & "," & _
                                "			" & NETCore.Database.cSQLnum(ZakladCizi) & "," & _
                                "			" & NETCore.Database.cSQLnum(DanCizi) & "," & _
                                "			" & NETCore.Database.cSQLnum(ZakladCizi + DanCizi) & " " & _
                                "			"
            cms.ExecuteNonQuery()
        Catch ex As Exception
            ' Rethrown so that PrepocetDokladu's handler reports it and the remaining rows are
            ' skipped.
            Throw
        Finally
            NETCore.Database.Close(cms)
        End Try
    End Sub

    ''' <summary>
    ''' Computes and stores the header totals from the item rows. Castka_Celkem is base plus tax
    ''' without rounding or advance, while Castka is the amount to pay.
    ''' </summary>
    Private Shared Sub UpdateDoklad(ByVal IDDoklad As Int32)
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection

        Try
            Dim Zaklad_Nezaokrouhleny_Cizi As Double = Get_Zaklad_Nezaokrouhleny_Cizi(IDDoklad)
            Dim Zaklad_Nezaokrouhleny As Double = Get_Zaklad_Nezaokrouhleny(IDDoklad)
            Dim Dan_Cizi_Nezaokrouhlena As Double = Get_Dan_Nezaokrouhlena_Cizi(IDDoklad)
            Dim Dan_Nezaokrouhlena As Double = Get_Dan_Nezaokrouhlena(IDDoklad)

            Dim Castka_Zaokrouhleni As Double = Get_Zaklad_Zaokrouhleni(IDDoklad)
            ' The advance comes from UniversalController and is subtracted only from the
            ' home-currency amount due.
            Dim Zaloha As Double = NETCore.Doklady.UniversalController.Castka(IDDoklad).Castka_Zaloha
            ' Amount due = base + tax − advance + rounding. For example, 1000 + 210 − 500 + 0.40
            ' gives 710.40, while Castka_Celkem stays 1210.
            Dim CastkaDokladu As Double = Zaklad_Nezaokrouhleny + Dan_Nezaokrouhlena - Zaloha + Get_Zaklad_Zaokrouhleni(IDDoklad)

            Dim Zaklad_Nezaokrouhleny_Cizi_Castka As Double = Get_Zaklad_Nezaokrouhleny_Cizi(IDDoklad)
            Dim Dan_Cizi_Nezaokrouhlena_Castka As Double = Get_Dan_Nezaokrouhlena_Cizi(IDDoklad)
            Dim Castka_Zaokrouhleni_Cizi As Double = Get_Zaklad_Zaokrouhleni_Cizi(IDDoklad)

            ' The foreign amount due adds the foreign rounding but does not subtract any advance.
            Dim CastkaDokladu_Cizi As Double = Zaklad_Nezaokrouhleny_Cizi_Castka + Dan_Cizi_Nezaokrouhlena_Castka + Get_Zaklad_Zaokrouhleni_Cizi(IDDoklad)
            Dim Kurz As Double = NETCore.Doklady.UniversalController.Castka(IDDoklad).Kurz

            cms.CommandText = " UPDATE     DOKLADY SET " &
               "   Castka_Zaklad=" & NETCore.Database.cSQLnum(Zaklad_Nezaokrouhleny) & ", " &
               "           Castka_DPH=" & NETCore.Database.cSQLnum(Dan_Nezaokrouhlena) & ", " &
               "           Castka_Celkem=" & NETCore.Database.cSQLnum(Zaklad_Nezaokrouhleny + Dan_Nezaokrouhlena) & ", " &
               "           Castka_Zaloha=" & NETCore.Database.cSQLnum(Zaloha) & ", " &
               "           Castka_Zaokrouhleni=" & NETCore.Database.cSQLnum(Castka_Zaokrouhleni) & ", " &
               "           Castka=" & NETCore.Database.cSQLnum(CastkaDokladu) & ", " & _
                                                          "							 Castka_Zaklad_Cizi=" & NETCore.Database.cSQLnum(Zaklad_Nezaokrouhleny_Cizi) & ", " &
               "           Castka_DPH_Cizi=" & NETCore.Database.cSQLnum(Dan_Cizi_Nezaokrouhlena) & ", " &
               "           Castka_Celkem_Cizi=" & NETCore.Database.cSQLnum(Zaklad_Nezaokrouhleny_Cizi + Dan_Cizi_Nezaokrouhlena) & ", " &
               "           Castka_Zaokrouhleni_Cizi=" & NETCore.Database.cSQLnum(Castka_Zaokrouhleni_Cizi) & ", " &
               "           Castka_Cizi=" & NETCore.Database.cSQLnum(CastkaDokladu_Cizi) & " " &
               "WHERE      ID=" & IDDoklad
            cms.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cms)
        End Try
    End Sub

    ''' <summary>
    ''' Home-currency after-discount base of all non-rounding items. isnull makes a document without
    ''' items return 0 instead of NULL.
    ''' </summary>
    Private Shared Function Get_Zaklad_Nezaokrouhleny(ByVal IDDoklad As Int32) As Double
        Dim cms As New SqlClient.SqlCommand("" &
"SELECT     isnull(SUM(Cena_Celkem_PoSleve),0.0) AS Cena_Celkem " &
"FROM       (SELECT * FROM DOKLADY_Polozky WHERE ISNULL(Je_Zaokrouhleni,0)=0 AND ID_Doklad=" & IDDoklad & ") DOKLADY_Polozky  ", NETCore.Database.Connection)
        Get_Zaklad_Nezaokrouhleny = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        NETCore.Database.Close(cms)
    End Function
    ''' <summary>
    ''' Foreign-currency counterpart of Get_Zaklad_Nezaokrouhleny, using the same item filter.
    ''' </summary>
    Private Shared Function Get_Zaklad_Nezaokrouhleny_Cizi(ByVal IDDoklad As Int32) As Double
        Dim cms As New SqlClient.SqlCommand("" &
"SELECT     isnull(SUM(Cena_Celkem_PoSleve_Cizi),0.0) AS Cena_Celkem " &
"FROM       (SELECT * FROM DOKLADY_Polozky WHERE ISNULL(Je_Zaokrouhleni,0)=0 AND ID_Doklad=" & IDDoklad & ") DOKLADY_Polozky  ", NETCore.Database.Connection)
        Get_Zaklad_Nezaokrouhleny_Cizi = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        NETCore.Database.Close(cms)
    End Function
    ''' <summary>
    ''' Sum of the rounding item's home-currency amount, which is 0 when none exists. The nolock
    ''' hint reads without waiting on locks held by other sessions.
    ''' </summary>
    Private Shared Function Get_Zaklad_Zaokrouhleni(ByVal IDDoklad As Int32) As Double
        Dim cms As New SqlClient.SqlCommand("" &
"SELECT			isnull(SUM(Cena_Celkem_PoSleve),0.0) AS Cena_Celkem " &
"FROM				DOKLADY_Polozky with (nolock) " &
"WHERE			ID_Doklad=" & IDDoklad & " AND " &
"						ISNULL(DOKLADY_Polozky.Je_Zaokrouhleni,0)=1 ", NETCore.Database.Connection)
        Get_Zaklad_Zaokrouhleni = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        NETCore.Database.Close(cms)
    End Function

    ''' <summary>
    ''' Foreign-currency rounding amount, read the same way as Get_Zaklad_Zaokrouhleni.
    ''' </summary>
    Private Shared Function Get_Zaklad_Zaokrouhleni_Cizi(ByVal IDDoklad As Int32) As Double
        Dim cms As New SqlClient.SqlCommand("" &
"SELECT			isnull(SUM(Cena_Celkem_PoSleve_Cizi),0.0) AS Cena_Celkem " &
"FROM				DOKLADY_Polozky with (nolock) " &
"WHERE			ID_Doklad=" & IDDoklad & " AND " &
"						ISNULL(DOKLADY_Polozky.Je_Zaokrouhleni,0)=1 ", NETCore.Database.Connection)
        Get_Zaklad_Zaokrouhleni_Cizi = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        NETCore.Database.Close(cms)
    End Function
    ''' <summary>
    ''' Home-currency tax of non-rounding items. A document priced without VAT returns 0 regardless
    ''' of the tax stored on its items.
    ''' </summary>
    Private Shared Function Get_Dan_Nezaokrouhlena(ByVal IDDoklad As Int32) As Double
        If NETCore.Doklady.Vydane.Doklad.TypCeny(IDDoklad) = Enums.TypCeny.BezDPH Then Return 0
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection
        Try
            cms.CommandText = "" &
"SELECT			SUM(DOKLADY_Polozky.Cena_Celkem_DPH) AS Dan   " &
"FROM			DOKLADY_Polozky WHERE			" &
"DOKLADY_Polozky.ID_Doklad=" & IDDoklad & " AND " &
"						ISNULL(DOKLADY_Polozky.Je_Zaokrouhleni,0) != 1 "
            ' The tax sum is read as text and converted by cSysnum. Unlike the base queries, the
            ' SUM is not wrapped in isnull.
            Get_Dan_Nezaokrouhlena = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        Catch ex As Exception
            Throw
        Finally
            NETCore.Database.Close(cms)
        End Try
    End Function

    ''' <summary>
    ''' Foreign-currency tax of non-rounding items, with the same short-circuit for documents priced
    ''' without VAT.
    ''' </summary>
    Private Shared Function Get_Dan_Nezaokrouhlena_Cizi(ByVal IDDoklad As Int32) As Double
        If NETCore.Doklady.Vydane.Doklad.TypCeny(IDDoklad) = Enums.TypCeny.BezDPH Then Return 0
        Dim cms As New SqlClient.SqlCommand
        cms.Connection = NETCore.Database.Connection
        Try
            cms.CommandText = "" &
"SELECT			SUM(DOKLADY_Polozky.Cena_Celkem_DPH_Cizi) AS Dan   " &
"FROM			DOKLADY_Polozky WHERE			" &
"DOKLADY_Polozky.ID_Doklad=" & IDDoklad & " AND " &
"						ISNULL(DOKLADY_Polozky.Je_Zaokrouhleni,0) != 1 "
            Get_Dan_Nezaokrouhlena_Cizi = NETCore.Database.cSysnum(cms.ExecuteScalar & "")
        Catch ex As Exception
            Throw
        Finally
            NETCore.Database.Close(cms)
        End Try
    End Function

    ''' <summary>
    ''' Vrátí druh obsahu dokladu
    ''' </summary>
    Public Shared Property Obsah(ByVal IDDoklad As Int32, ByVal DodaciList As Boolean) As Enums.Obsahy

        Get
            ' DodaciList switches the item filter from ID_Doklad to ID_DodaciList, so the same ID
            ' is read as a delivery-note ID.
            Dim cms As New SqlClient.SqlCommand
            cms.Connection = NETCore.Database.Connection
            Dim dt As SqlClient.SqlDataReader
            Try
                Dim NakupEdit As Int32 = 0
                Dim nakupnotedit As Int32 = 0

                ' The first count covers items marked PrijmoutNaSklad=1. The second counts items
                ' where the flag is 0 or NULL, so every matching item falls in exactly one count.
                cms.CommandText = "SELECT count(ID) as CID from  DOKLADY_Polozky WHERE          " _
                               & IIf(Not DodaciList, "ID_Doklad=" & IDDoklad & "", "ID_DodaciList=" & IDDoklad & "") _
                               & " AND " _
                               & "                       isnull(PrijmoutNaSklad,0)=1 "
                NakupEdit = Val(cms.ExecuteScalar & "")

                cms.CommandText = "SELECT count(ID) as CID from  DOKLADY_Polozky WHERE          " _
                             & IIf(Not DodaciList, "ID_Doklad=" & IDDoklad & "", "ID_DodaciList=" & IDDoklad & "") _
                             & " AND " _
                             & "                       isnull(PrijmoutNaSklad,0)=0 "
                nakupnotedit = Val(cms.ExecuteScalar & "")

                ' Both counts are non-negative, so the four checks cover every combination. For
                ' example, 3 and 0 give Zbozi, 3 and 2 give SmisenyObsah, and 0 and 0 give
                ' PrazdnyDoklad.
                If NakupEdit > 0 And nakupnotedit = 0 Then Return Obsahy.Zbozi
                If NakupEdit = 0 And nakupnotedit > 0 Then Return Obsahy.Jine
                If NakupEdit > 0 And nakupnotedit > 0 Then Return Obsahy.SmisenyObsah
                If NakupEdit = 0 And nakupnotedit = 0 Then Return Obsahy.PrazdnyDoklad
            Catch ex As Exception
                ' On error nothing is returned explicitly, so the getter yields the enum's default
                ' value after reporting.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                NETCore.Database.Close(dt, cms)
            End Try
        End Get
        Set(ByVal Value As Enums.Obsahy)
            Dim cms As New SqlClient.SqlCommand
            Try
                ' The setter stores ID_Obsah on the DOKLADY row and ignores DodaciList: the ID is
                ' always treated as a document ID.
                cms.CommandText = "UPDATE DOKLADY SET ID_Obsah=" & Value & " where ID=" & IDDoklad
                cms.Connection = NETCore.Database.Connection
                cms.ExecuteNonQuery()

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                NETCore.Database.Close(cms)
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Vrátí stav obsahu dokladu
    ''' </summary>
    Public Shared Property StavObsahu(ByVal IDDoklad As Int32, ByVal DodaciList As Boolean) As Enums.StavyObsahu
        Get
            Dim cms As New SqlClient.SqlCommand
            cms.Connection = NETCore.Database.Connection
            Dim dt As SqlClient.SqlDataReader
            Try
                Dim NakupEdit As Int32 = 0
                Dim nakupnotedit As Int32 = 0

                ' Only items marked for receipt into stock (PrijmoutNaSklad=1) are counted. The
                ' first count takes those already received (PrijmutoNaSklad=1), the second those
                ' still pending.
                cms.CommandText = "SELECT count(ID) as CID from  DOKLADY_Polozky WHERE          " _
                               & IIf(Not DodaciList, "ID_Doklad=" & IDDoklad & "", "ID_DodaciList=" & IDDoklad & "") _
                               & " AND " _
                               & "                       isnull(PrijmoutNaSklad,0)=1 AND isnull(PrijmutoNaSklad,0)=1 "
                NakupEdit = Val(cms.ExecuteScalar & "")

                cms.CommandText = "SELECT count(ID) as CID from  DOKLADY_Polozky WHERE          " _
                                  & IIf(Not DodaciList, "ID_Doklad=" & IDDoklad & "", "ID_DodaciList=" & IDDoklad & "") _
                                  & " AND " _
                                  & "                       isnull(PrijmoutNaSklad,0)=1 AND isnull(PrijmutoNaSklad,0)=0 "
                nakupnotedit = Val(cms.ExecuteScalar & "")

                ' Mapping: only received items gives Naskladneno, only pending gives
                ' Nenaskladneno, both gives NaskladnenoCastecne. No items marked for receipt gives
                ' NeobsahujeZbozi, even when the document has other items.
                If NakupEdit > 0 And nakupnotedit = 0 Then Return StavyObsahu.Naskladneno
                If NakupEdit = 0 And nakupnotedit > 0 Then Return StavyObsahu.Nenaskladneno
                If NakupEdit > 0 And nakupnotedit > 0 Then Return StavyObsahu.NaskladnenoCastecne
                If NakupEdit = 0 And nakupnotedit = 0 Then Return StavyObsahu.NeobsahujeZbozi
            Catch ex As Exception
                ' As in Obsah, an error is reported and the getter returns the enum's default
                ' value.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                NETCore.Database.Close(dt, cms)
            End Try
        End Get
        Set(ByVal Value As Enums.StavyObsahu)
            Dim cms As New SqlClient.SqlCommand
            Try
                ' The setter stores ID_Obsah_Stav on the DOKLADY row, again ignoring DodaciList.
                cms.CommandText = "UPDATE DOKLADY SET ID_Obsah_Stav=" & Value & " where ID=" & IDDoklad
                cms.Connection = NETCore.Database.Connection
                cms.ExecuteNonQuery()

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                NETCore.Database.Close(cms)
            End Try
        End Set
    End Property

End Class

End Namespace
