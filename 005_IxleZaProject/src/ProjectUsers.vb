Option Explicit On
''' <summary>
''' Checks a login and password against PROJECT_Resources and, on a match, stores the user's name,
''' ID, email, phone and five permission flags in shared ProjectVars fields. IDUser and the
''' parameterless UserName only read those fields, so they reflect the last successful LogIn, while
''' the ID-taking properties query the table each time. All three queries use the shared
''' Core.NETCore.Database connection and pass the reader and command to Database.Close in Finally.
''' Errors are shown in a message box and become False or an empty string.
''' </summary>
Public Class ProjectUsers
	Public Shared Function LogIn(ByVal User As String, ByVal Pwd As String) As Boolean
		Dim R As SqlClient.SqlDataReader
		Dim C As New SqlClient.SqlCommand

		Try
			C.CommandText = "SELECT * FROM PROJECT_Resources WHERE Login=@Login AND Password=@Password "
			' If(...) turns a Nothing argument into an empty string, so the parameter still
			' carries a value.
			C.Parameters.AddWithValue("@Login", If(User, ""))
			C.Parameters.AddWithValue("@Password", If(Pwd, ""))
			C.Connection = Core.NETCore.Database.Connection
			R = C.ExecuteReader
			' Only the first returned row is used.
			If R.Read Then
				ProjectVars.iUserName = Trim(R("Name") & "")
				ProjectVars.iIDUser = CInt(Val(R("ID")))
				ProjectVars.iUserEmail = Trim(R("Email") & "")
				ProjectVars.iUserPhone = Trim(R("Phone") & "")
				' A null column gives "" here, and Val("") is 0, so the flag is False; only
				' exactly 1 grants it, so "2" gives False.
				ProjectVars.iUserAllow_Projects = CBool(IIf(Val(R("Allow_Projects") & "") = 1, True, False))
				ProjectVars.iUserAllow_TaskManager = CBool(IIf(Val(R("Allow_TaskManager") & "") = 1, True, False))
				ProjectVars.iUserAllow_Charts = CBool(IIf(Val(R("Allow_Charts") & "") = 1, True, False))
				ProjectVars.iUserAllow_Setting = CBool(IIf(Val(R("Allow_Setting") & "") = 1, True, False))
				ProjectVars.iUserAllow_Users = CBool(IIf(Val(R("Allow_Users") & "") = 1, True, False))
				Return True
			Else
				' On no match the ProjectVars fields keep their earlier values.
				Return False
			End If

		Catch ex As Exception
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
			Return False
		Finally
			Core.NETCore.Database.Close(R, C)
		End Try
	End Function
	Public Shared ReadOnly Property IDUser() As Integer
		Get
			Return ProjectVars.iIDUser
		End Get
	End Property

	Public Shared ReadOnly Property UserName() As String
		Get
			Return ProjectVars.iUserName
		End Get
	End Property

	Public Shared ReadOnly Property UserName(ByVal ID As Integer) As String
		Get
			Dim R As SqlClient.SqlDataReader
			Dim C As New SqlClient.SqlCommand

			Try
				C.CommandText = "SELECT name FROM PROJECT_Resources WHERE ID=" & ID
				C.Connection = Core.NETCore.Database.Connection
				R = C.ExecuteReader
				' An ID with no row returns an empty string rather than raising an error.
				If R.Read Then
					Return Trim(R("Name") & "")
				Else
					Return ""
				End If

			Catch ex As Exception
				MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
				Return ""
			Finally
				Core.NETCore.Database.Close(R, C)
			End Try
		End Get
	End Property

	Public Shared ReadOnly Property UserEmail(ByVal ID As Integer) As String
		Get
			Dim R As SqlClient.SqlDataReader
			Dim C As New SqlClient.SqlCommand

			Try
				C.CommandText = "SELECT email FROM PROJECT_Resources WHERE ID=" & ID
				C.Connection = Core.NETCore.Database.Connection
				R = C.ExecuteReader
				If R.Read Then
					Return Trim(R("email") & "")
				Else
					Return ""
				End If

			Catch ex As Exception
				MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
				Return ""
			Finally
				Core.NETCore.Database.Close(R, C)
			End Try
		End Get
	End Property
End Class
