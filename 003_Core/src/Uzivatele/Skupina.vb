' Reads rows of UZIVATELE_Ucty. NazevSkupiny returns one row's Login by ID, and GetList collects
' the IDs of every row whose ID_Typ is 2.
Imports System.Data.Sqlclient
Imports Infragistics.Win.UltraWinTree
Imports Core.NETCore
Imports Infragistics.Win.UltraWinToolbars

Namespace Uzivatele
	Public Class Skupina
		Public Shared ReadOnly Property NazevSkupiny(ByVal ID As Integer) As String
			Get
				Dim cmd As New SqlCommand("SELECT Login from UZIVATELE_Ucty where ID=" & ID, NetCore.Database.Connection)
				Dim rd As SqlDataReader = cmd.ExecuteReader
				If rd.Read Then
					' Appending "" turns a DBNull Login into an empty string before Trim. When no
					' row matches, the result is also an empty string.
					NazevSkupiny = Trim(rd.Item("Login") & "")
				Else
					NazevSkupiny = ""
				End If
				Database.Close(rd, cmd)
			End Get
		End Property

		Public Shared Function GetList() As Collection
			Dim C As New Collection
			Dim cmd As New SqlCommand("SELECT " _
			 & "	ID," _
			 & "	Login " _
			 & " FROM " _
			 & "	UZIVATELE_Ucty " _
			 & " WHERE" _
			 & "	ID_Typ=2 ", Database.Connection)
			Dim rd As SqlDataReader = cmd.ExecuteReader
			Do While rd.Read
				C.Add(rd.Item("ID"))
			Loop
			Database.Close(rd, cmd)
			Return C
		End Function

	End Class
End Namespace
