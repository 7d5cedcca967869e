' Looks up region, country and currency details by ID through ad hoc SQL on Database.Connection.
' Each property opens a reader or scalar query and releases it with Database.Close before
' returning. Missing rows do not raise: they yield fallback values such as -1, Regions.Other,
' empty names or "---" placeholders. Country-by-name falls back to UcetniJednotkaCzID, and
' DefaultCurrency and CzechCurrency fall back to Setting.SettingForMenaKurz.HlavniObchodniMena.
' Only GetCurrencyByISO catches errors, and it reports them according to the user's interface
' type.
Namespace NETCore.WorldRegions
Public Class Region

	Public Structure RegionInfo
		Dim IDRegion As Regions
		Dim RegionName As String
	End Structure

	''' <summary>
	''' Only the first joined group row is read, so a country in several groups gets whichever row
	''' the server returns first. With Region fills the getter's implicit return value. The group ID
	''' is cast straight to Regions, so an ID outside -1 to 3 gives an unnamed enum value.
	''' </summary>
	Public Shared ReadOnly Property Region(ByVal IDCountry As Integer) As Region.RegionInfo
		Get
            Dim cmd As New SqlClient.SqlCommand("SELECT a_Ciselnik_CIS_SkupinyStatu.ID, a_Ciselnik_CIS_SkupinyStatu.Nazev FROM a_Ciselnik_CIS_SkupinyStatu with (nolock) JOIN a_Ciselnik_Staty_Skupiny with (nolock) ON a_Ciselnik_CIS_SkupinyStatu.ID = a_Ciselnik_Staty_Skupiny.ID_Skupina WHERE a_Ciselnik_Staty_Skupiny.ID_Stat=" & IDCountry, Database.Connection)
			Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
			If dr.Read Then
				With Region
					.IDRegion = CType(dr.Item("ID"), Regions)
					.RegionName = dr.Item("Nazev")
				End With
			Else
				With Region
					.IDRegion = Regions.Other
					.RegionName = ""
				End With
			End If
			Database.Close(dr, cmd)
		End Get
	End Property

	Public Enum Regions As Integer
		_NA = -1
		Tuzemsko = 1
		EU = 2
		Other = 3
	End Enum

End Class
Public Class Country

	Public Structure CountryInfo
		Dim IDCountry As Integer
		Dim CountryName As String
	End Structure

	Public Shared ReadOnly Property Country(ByVal IDCountry As Integer) As Country.CountryInfo
		Get
			' Appending "" before Trim turns a NULL name into an empty string. An unknown ID
			' returns -1 with an empty name.
			Dim cmd As New SqlClient.SqlCommand("SELECT ID, Val_1 FROM a_Ciselnik with (nolock) WHERE ID=" & IDCountry, Database.Connection)
			Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
			If dr.Read Then
				With Country
					.IDCountry = dr.Item("ID")
					.CountryName = Trim(dr.Item("Val_1") & "")
				End With
			Else
				With Country
					.IDCountry = -1
					.CountryName = ""
				End With
			End If
			Database.Close(dr, cmd)
		End Get
	End Property

	''' <summary>
	''' The value comes from the first GLOBAL_SidloFirmy row. Val gives 0 for empty or non-numeric
	''' text, and -1 is returned only when the table has no rows.
	''' </summary>
	Public Shared ReadOnly Property UcetniJednotkaCzID() As Integer
		Get

			Dim cmd As New SqlClient.SqlCommand("SELECT ADR_Stat  FROM GLOBAL_SidloFirmy with (nolock) ", Database.Connection)
			Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
			If dr.Read Then
				UcetniJednotkaCzID = Val(dr.Item("ADR_Stat") & "")
			Else
				UcetniJednotkaCzID = -1
			End If
			Database.Close(dr, cmd)

		End Get
	End Property
	''' <summary>
	''' Works like UcetniJednotkaCzID but reads ADR_IDStat instead.
	''' </summary>
	Public Shared ReadOnly Property CountryID() As Integer
		Get

			Dim cmd As New SqlClient.SqlCommand("SELECT ADR_IDStat  FROM GLOBAL_SidloFirmy with (nolock) ", Database.Connection)
			Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
			If dr.Read Then
				CountryID = Val(dr.Item("ADR_IDStat") & "")
			Else
				CountryID = -1
			End If
			Database.Close(dr, cmd)

		End Get
	End Property
    Public Shared ReadOnly Property Country(ByVal NazevStatu As String) As Integer
        Get
            ' The name must match Val_1 exactly within list 5. It is escaped through
            ' Database.CorrectSQLString because it is concatenated into the SQL.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM A_Ciselnik where CiselnikID=5 AND Val_1='" & Database.CorrectSQLString(NazevStatu) & "' ", Database.Connection)
            Dim ReturnID As Integer
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ReturnID = Val(dr.Item("ID") & "")
            Else
                ' An unknown name falls back to the company's ADR_Stat value, which is fetched
                ' with a second query.
                ReturnID = UcetniJednotkaCzID
            End If
            Database.Close(dr, cmd)
            Return ReturnID
        End Get
    End Property
	Public Shared ReadOnly Property DefaultCurrency(ByVal IDCountry As Integer) As Integer
		Get
			Dim cmd As New SqlClient.SqlCommand("SELECT ID_Mena FROM a_Ciselnik_Staty_Meny with (nolock) WHERE ID_Stat=" & IDCountry, Database.Connection)
			' A missing or NULL mapping gives Val("") = 0. Anything below 1 then falls back to the
			' main trading currency.
			Dim Currency_ As Integer = Val(cmd.ExecuteScalar & "")
			If Currency_ < 1 Then Currency_ = Setting.SettingForMenaKurz.HlavniObchodniMena
			Database.Close(cmd)
			Return Currency_
		End Get
	End Property

End Class

Partial Public Class Currency
	Public Structure CurrencyInfo
		Dim ID As Integer
		Dim Zkratka As String
		Dim Nazev As String
		Dim Format As String
		Dim Symbol As String
	End Structure

	Public Shared ReadOnly Property Currency(ByVal IDCurrency As Integer) As CurrencyInfo
		Get
			Dim ReturnCurrency As New CurrencyInfo
			Dim cmd As New SqlClient.SqlCommand("SELECT Val_1,Val_2,Val_3,Val_4 FROM a_Ciselnik with (nolock) WHERE ID=" & IDCurrency, Database.Connection)
			Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
			' Val_1 to Val_4 map to Nazev, Zkratka, Format and Symbol.
			If dr.Read Then
				ReturnCurrency.ID = IDCurrency
				ReturnCurrency.Nazev = Trim(dr.Item("Val_1") & "")
				ReturnCurrency.Zkratka = Trim(dr.Item("Val_2") & "")
				ReturnCurrency.Format = Trim(dr.Item("Val_3") & "")
				ReturnCurrency.Symbol = Trim(dr.Item("Val_4") & "")
			Else
				' An unknown ID still keeps the requested ID and gets "---" placeholders instead
				' of empty text.
				ReturnCurrency.ID = IDCurrency
				ReturnCurrency.Nazev = "---"
				ReturnCurrency.Zkratka = "---"
				ReturnCurrency.Format = ""
				ReturnCurrency.Symbol = "---"
			End If
			Database.Close(dr, cmd)
			Return ReturnCurrency
		End Get
	End Property

	Public Shared ReadOnly Property CzechCurrency() As CurrencyInfo
		Get
			Return Currency(Setting.SettingForMenaKurz.HlavniObchodniMena)
		End Get
	End Property

	Public Shared Function GetCurrencyByISO(ByVal ISO As String) As Integer
		Dim cmd As New SqlClient.SqlCommand
		Try
			' The ISO code is matched against Val_2 in list 19 as a parameter. No match gives
			' Val("") = 0, which is returned as -1.
			cmd.CommandText = "SELECT ID FROM a_Ciselnik where CiselnikID=19 AND Val_2=@ISO "
			cmd.Parameters.AddWithValue("@ISO", ISO & "")
			cmd.Connection = Database.Connection
			Dim retID As Integer = Val(cmd.ExecuteScalar & "")

			If retID = 0 Then
				Return -1
			End If

			Return retID
		Catch ex As Exception
			' Events interfaces log the error as a private event, and others show a message box.
			' Both paths return -1.
			If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
				Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
			Else
				MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
			End If
			Return -1
		Finally
			' Finally closes the command on every path, including the early returns.
			Database.Close(cmd)
		End Try
	End Function
End Class
End Namespace
