' Maps complaint and returned-mail options to rows of Z_SYSTEM_GLOBAL_SETTING, keyed by SET_ID,
' with one shared property per row. Each getter runs a scalar SELECT on Database.Connection and
' parses SET_VALUE with Val, putting a coded default in place of a missing or zero value where one
' exists. Each setter calls Service.VerifySetID with its SET_ID and a default before the UPDATE,
' and every command is released through Database.Close.
Imports Core.NETCore
Imports Core.NETCore.Database
Imports System.Data.SqlClient

Namespace Setting


#Region " Reklamace a Sledování poštovních zásilek"

Public Class SettingForReklamaceZpetneListy

    Public Shared Property GenerovatUkol() As Boolean
        Get
            Dim cmd As SqlCommand
            Dim Used As Boolean


            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=2", Database.Connection)
            ' Any nonzero leading number counts as True, so "2" or "-1" give True. This differs
            ' from the exact-1 test in PouzivatRozvozovePokladny.
            Used = Not (Val(cmd.ExecuteScalar & "") = 0)
            If Used = True Then
                Used = True
            Else
                Used = False
            End If
            Database.Close(cmd)

            Return Used
        End Get

        Set(ByVal Value As Boolean)
            Service.VerifySetID(2, "0")
            ' The setter writes only '1' or '0', so values it stores always read back as the same
            ' Boolean.
            If Value = True Then
                Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=2", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            Else
                Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=2", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End If
        End Set
    End Property

    Public Shared Property AutomatickyVyhodnotit() As Boolean
        Get
            Dim cmd As SqlCommand
            Dim Used As Boolean


            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=200954501", Database.Connection)
            ' Same nonzero-is-True rule as GenerovatUkol.
            Used = Not (Val(cmd.ExecuteScalar & "") = 0)
            If Used = True Then
                Used = True
            Else
                Used = False
            End If
            Database.Close(cmd)

            Return Used
        End Get

        Set(ByVal Value As Boolean)
            Service.VerifySetID(200954501, "0")
            If Value = True Then
                Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=200954501", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            Else
                Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=200954501", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End If
        End Set
    End Property


	Public Shared Property IDDuvodVraceni() As Integer
		Get
			Dim cmd As SqlCommand
			Dim cislo As Integer

			cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=201112009", Database.Connection)
			' CInt rounds fractional text, so "4.7" gives 5. A missing row, 0 or non-numeric text
			' all become -1, so 0 is never returned.
			cislo = CInt(Val(cmd.ExecuteScalar & ""))
			If cislo = 0 Then cislo = -1
			Database.Close(cmd)

			Return cislo
		End Get

		Set(ByVal Value As Integer)
			Service.VerifySetID(201112009, "-1")
			' The integer is written as-is, so storing 0 reads back as -1.
			Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=201112009", Database.Connection)
			cmd.ExecuteNonQuery()
			Database.Close(cmd)
		End Set
	End Property

	Public Shared Property RCPravidloProOdkup() As Integer
		Get
			Dim cmd As SqlCommand
			Dim cislo As Integer

            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=201112005", Database.Connection)
            ' Same rules as IDDuvodVraceni: rounding through CInt, and -1 for a missing or zero
            ' value.
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            If cislo = 0 Then cislo = -1
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Integer)
            Service.VerifySetID(201112005, "-1")
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=201112005", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property


	''' <summary>
	''' Doba na reseni reklamace
	''' </summary>
    Public Shared Property DobaReseni() As Integer
        Get
            Dim cmd As SqlCommand
            Dim cislo As Integer

			cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=3", Database.Connection)
            ' There is no fallback here. A missing row or non-numeric text reads as 0, even though
            ' the setter's VerifySetID default is "25".
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Integer)
            Service.VerifySetID(3, "25")
            ' Trim converts the integer to text for the quoted SET_VALUE.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=3", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

End Class

#End Region

End Namespace
