' Maintains users across four tables: UZIVATELE holds per-person flags and archive state,
' UZIVATELE_Ucty holds accounts linked back through ID_Uzivatel, UZIVATELE_Opravneni holds rights
' per account, and UZIVATELE_Prihlaseni logs sessions. Add and Edit open dialogs and turn the
' dialog result into an ID or a Boolean. Most other members are shared properties that each run
' one query on Database.Connection and then hand the command and reader to Database.Close. Flags
' are written as 1 or 0 and read through Val(value & ""), so NULL or a missing row reads as 0
' unless a member says otherwise. SaveLogOut depends on SaveLogIn having stored the session row ID
' first.
Imports System.Data.Sqlclient
Imports Infragistics.Win.UltraWinTree
Imports Core.NETCore
Imports Infragistics.Win.UltraWinToolbars
Imports Core.DateTime
Imports Core.ListOfConnections
Imports Core.data_service
Imports Core.Login
Imports Core.hardware.FiskalniModuly
Imports Core.UserInterface
Imports System.Data.DataRowVersion
Imports Core.Lists.Text
Imports System.Linq
Imports Core.Uzivatele.Opravneni
Imports Core.Zamestnanci
Imports Core.DBConnector
Imports System.Timers

Namespace Uzivatele
	Public Class Uzivatel

		''' <summary>
		''' The ID is reserved with NewID before the wizard opens. It is returned on OK, and -1 is
		''' returned on cancel. The missing-right exit uses Return Nothing, which an Integer
		''' function returns as 0, so callers see 0 rather than -1 in that case.
		''' </summary>
		Public Shared Function Add() As Integer
			If OveritOpravneni(Opravneni.RightsEnum.audit_Uzivatele_Pridani) = False Then Return Nothing
			Dim IDNew As Integer = Core.NETCore.Database.NewID("UZIVATELE")
			Dim Wizard As New AddUzivatel_Wizard(IDNew)
			If Wizard.ShowDialog() = Windows.Forms.DialogResult.OK Then
				Return IDNew
			Else
				Return -1
			End If
		End Function

		''' <summary>
		''' No new ID is reserved here; the form works on the given employee ID, and that ID is
		''' returned on OK. Cancel returns -1, and a missing right returns 0.
		''' </summary>
		Public Shared Function Add(ByVal IDZamestnanec As Integer) As Integer
			If OveritOpravneni(Opravneni.RightsEnum.audit_Uzivatele_Pridani) = False Then Return Nothing
			Dim frm As New Add_Uzivatel(IDZamestnanec, False)
			If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
				Return IDZamestnanec
			Else
				Return -1
			End If
		End Function

		''' <summary>
		''' Opens the same form as Add(IDZamestnanec) for an existing ID and returns True only when
		''' it closes with OK. No right is checked here.
		''' </summary>
		Public Shared Function Edit(ByVal ID As Integer) As Boolean
			Dim frm As New Add_Uzivatel(ID, False)
			If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
				Return True
			Else
				Return False
			End If
		End Function

		''' <summary>
		''' Gives the same form and the same result as Edit(ID).
		''' </summary>
		Public Shared Function Edit(ByVal ID As Integer, ByVal Dialog As Boolean) As Boolean
			Dim frm As New Add_Uzivatel(ID, False)
			If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
				Return True
			Else
				Return False
			End If
		End Function

		''' <summary>
		''' Any user for which IsUnDeletebale is true gets only a localized message. Otherwise
		''' deletion runs child to parent. Rights rows are found by joining through the user's
		''' accounts, so they must be deleted before UZIVATELE_Ucty; removing the accounts first
		''' would leave those rights unreachable by this join.
		''' </summary>
		Public Shared Function Delete(ByVal ID As Integer) As Boolean
			If IsUnDeletebale(ID) = False Then
				Dim cmd As New SqlCommand("DELETE UZIVATELE_Opravneni FROM UZIVATELE_Opravneni JOIN UZIVATELE_Ucty ON UZIVATELE_Opravneni.ID_Uzivatel=UZIVATELE_Ucty.ID WHERE UZIVATELE_Ucty.ID_Uzivatel=" & ID, NetCore.Database.Connection)
				cmd.ExecuteNonQuery()
				cmd = New SqlCommand("DELETE UZIVATELE_Ucty WHERE ID_Uzivatel=" & ID, NetCore.Database.Connection)
				cmd.ExecuteNonQuery()
				cmd = New SqlCommand("DELETE UZIVATELE WHERE ID=" & ID, NetCore.Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
				Return True
			Else
				MsgBox(Translator.LocalizedStringByKey("<LS:1016#>"), MsgBoxStyle.Information)
				Return False
			End If
		End Function

		''' <summary>
		''' Fills the row under a fresh NewID value with an UPDATE, not an INSERT, recording the
		''' current user, server time and computer name. It then keeps that ID in Session.SessionID
		''' for SaveLogOut.
		''' </summary>
		Public Shared Sub SaveLogIn()

			Dim IDLogIn As Integer = Core.NETCore.Database.NewID("UZIVATELE_Prihlaseni")
			Dim cmd2 As New SqlCommand("UPDATE UZIVATELE_Prihlaseni SET ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", Datum_In=getdate(), Stanice=@Stanice WHERE ID=" & IDLogIn, Database.Connection)
			' The computer name is passed as a parameter, and & "" turns Nothing into an empty
			' string.
			cmd2.Parameters.AddWithValue("@Stanice", Core.hardware.FiskalniModuly.GetComputerInfo.ComputerName & "")
			cmd2.ExecuteNonQuery()
			Core.NETCore.Database.Close(cmd2)
			Session.SessionID = IDLogIn

		End Sub

		''' <summary>
		''' Stamps the logout time on the row whose ID SaveLogIn stored in Session.SessionID, so
		''' this must run after SaveLogIn.
		''' </summary>
		Public Shared Sub SaveLogOut()
			Dim cmd As New SqlCommand("UPDATE UZIVATELE_Prihlaseni SET Datum_Out=getdate() where ID=" & Session.SessionID, NetCore.Database.Connection)
			cmd.ExecuteNonQuery()
			Database.Close(cmd)
		End Sub

		''' <summary>
		''' The key is an account row ID, not a user ID. A missing row or any exception yields -1,
		''' while a NULL ID_Skupina yields 0 because Val("") is 0.
		''' </summary>
		Public Shared Function GetIDSkupiny(ByVal IDUcetUzivatele As Integer) As Integer
			Try
				Dim cmd As New SqlCommand("SELECT ID_Skupina from UZIVATELE_Ucty where ID=" & IDUcetUzivatele, NetCore.Database.Connection)
				Dim rd As SqlDataReader = cmd.ExecuteReader
				If rd.Read Then
					GetIDSkupiny = Val(rd.Item("ID_Skupina") & "")
				Else
					GetIDSkupiny = -1
				End If
				Database.Close(rd, cmd)
			Catch
				GetIDSkupiny = -1
			End Try
		End Function

		''' <summary>
		''' Keyed by UZIVATELE.ID. No row gives -1 and NULL gives 0. There is no Try, so database
		''' errors reach the caller.
		''' </summary>
		Public Shared Function GetDefaultIDStredisko(ByVal IDUzivatel As Integer) As Integer
			Dim cmd As New SqlCommand("SELECT DefaultIDStredisko FROM UZIVATELE WHERE  UZIVATELE.ID=" & IDUzivatel, Database.Connection)
			Dim rd As SqlDataReader = cmd.ExecuteReader
			If rd.Read Then
				GetDefaultIDStredisko = Val(rd.Item("DefaultIDStredisko") & "")
			Else
				GetDefaultIDStredisko = -1
			End If
			Database.Close(rd, cmd)
		End Function

		''' <summary>
		''' Maps an account row ID to its owning user ID, the same link that Delete follows. Returns
		''' -1 on no row or on error, and 0 on NULL.
		''' </summary>
		Public Shared Function GetIDUzivatele(ByVal IDUcetUzivatele As Integer) As Integer
			Try
				Dim cmd As New SqlCommand("SELECT ID_Uzivatel from UZIVATELE_Ucty where ID=" & IDUcetUzivatele, NetCore.Database.Connection)
				Dim rd As SqlDataReader = cmd.ExecuteReader
				If rd.Read Then
					GetIDUzivatele = Val(rd.Item("ID_Uzivatel") & "")
				Else
					GetIDUzivatele = -1
				End If
				Database.Close(rd, cmd)
			Catch
				GetIDUzivatele = -1
			End Try
		End Function

		''' <summary>
		''' ExecuteScalar returns Nothing for no row and DBNull for NULL. Both become "" and then
		''' Val 0, so both read False. Only exactly 1 reads True; a stored 2, for example, reads
		''' False. The setter writes 1 or 0.
		''' </summary>
		Public Shared Property ZobrazitVsechnaStrediska(ByVal IDUzivatel As Integer) As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT ZobrazitVsechnaStrediska FROM UZIVATELE WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				Dim Result As Boolean
				If Val(cmd.ExecuteScalar & "") = 1 Then Result = True Else Result = False
				Database.Close(cmd)
				Return Result
			End Get
			Set(ByVal value As Boolean)
				Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET ZobrazitVsechnaStrediska=" & IIf(value, 1, 0) & "  WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
			End Set
		End Property
		''' <summary>
		''' Applies the keyed property to the logged-in user.
		''' </summary>
		Public Shared ReadOnly Property ZobrazitVsechnaStrediska() As Boolean
			Get
				Return ZobrazitVsechnaStrediska(CurrentConnection.mdCurrent.User.ID)
			End Get
		End Property

		''' <summary>
		''' Uses the same 1/0 convention as ZobrazitVsechnaStrediska, stored in set_MenitStredisko.
		''' </summary>
		Public Shared Property PovolitZmenuStrediska(ByVal IDUzivatel As Integer) As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT set_MenitStredisko FROM UZIVATELE WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				Dim Result As Boolean
				If Val(cmd.ExecuteScalar & "") = 1 Then Result = True Else Result = False
				Database.Close(cmd)
				Return Result
			End Get
			Set(ByVal value As Boolean)
				Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET set_MenitStredisko=" & IIf(value, 1, 0) & "  WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
			End Set
		End Property

		''' <summary>
		''' Uses the same 1/0 convention, stored in set_MenitSklad.
		''' </summary>
		Public Shared Property PovolitZmenuSkladu(ByVal IDUzivatel As Integer) As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT set_MenitSklad FROM UZIVATELE WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				Dim Result As Boolean
				If Val(cmd.ExecuteScalar & "") = 1 Then Result = True Else Result = False
				Database.Close(cmd)
				Return Result
			End Get
			Set(ByVal value As Boolean)
				Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET set_MenitSklad=" & IIf(value, 1, 0) & "  WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
			End Set
		End Property

		''' <summary>
		''' The key is matched against UZIVATELE_Ucty.ID, so callers must pass an account row ID.
		''' </summary>
		Public Shared Property IndividualniOpravneni(ByVal IDUzivatel As Integer) As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT Indiv_Rights FROM UZIVATELE_Ucty WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				Dim Result As Boolean
				If Val(cmd.ExecuteScalar & "") = 1 Then Result = True Else Result = False
				Database.Close(cmd)
				Return Result
			End Get
			Set(ByVal value As Boolean)
				Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE_Ucty SET Indiv_Rights=" & IIf(value, 1, 0) & "  WHERE ID=" & IDUzivatel, Core.NETCore.Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
			End Set
		End Property


		''' <summary>
		''' ID -55 returns "&lt;system user&gt;" without a query. Otherwise the four name parts are
		''' joined with single spaces and only the ends are trimmed, so an empty middle part leaves
		''' a double space. For example, prefix "Ing.", an empty first name and surname "X" give
		''' "Ing.  X". An empty result, including no row, becomes nulltext when nulltext is
		''' non-empty.
		''' </summary>
		Public Shared ReadOnly Property JmenoUzivatele(ByVal ID As Integer, Optional ByVal nulltext As String = "") As String
			Get
				If ID = -55 Then
					Return "<system user>"
				End If
				Dim cmd As New SqlCommand("SELECT * from UZIVATELE where ID=" & ID, NetCore.Database.Connection)
				Dim rd As SqlDataReader = cmd.ExecuteReader
				Dim Temp As String
				If rd.Read Then
					Temp = Trim(rd.Item("Titul_Pred") & "") & " " & Trim(rd.Item("Jmeno") & "") & " " & Trim(rd.Item("Prijmeni") & "") & " " & Trim(rd.Item("Titul_Za") & "")
					Temp = Trim(Temp)
				Else
					Temp = ""
				End If
				If Temp.Length = 0 And nulltext.Length > 0 Then
					Temp = nulltext
				End If
				Database.Close(rd, cmd)
				Return Temp
			End Get
		End Property

		Public Shared ReadOnly Property InterfaceType(ByVal ID As Integer) As Login.Enums.InterfaceTypes
			Get
				Dim cmd As New SqlCommand("SELECT set_UsedInterface from UZIVATELE where ID=" & ID, NetCore.Database.Connection)
				Dim Temp As Login.Enums.InterfaceTypes = Val(cmd.ExecuteScalar & "")
				Database.Close(cmd)
				' 0 comes from a NULL column or a missing user, and both fall back to
				' InterfaceTypes.Standard.
				If Temp = 0 Then
					Return Login.Enums.InterfaceTypes.Standard
				Else
					Return Temp
				End If
			End Get
		End Property

		' Returns special right to see only own partner properties
		Public Shared ReadOnly Property ViewOwnPartnerInformations(ByVal ID As Integer) As Boolean
			Get
				' Only a stored 1 reads True; NULL or no row reads False.
				Dim cmd As New SqlCommand("SELECT set_ViewOnlyPartnersProps from UZIVATELE where ID=" & ID, NetCore.Database.Connection)
				Dim temp As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
				Database.Close(cmd)
				Return temp
			End Get
		End Property

		''' <summary>
		''' Checks only the logged-in user. An error, a missing row or any value other than 1
		''' returns False. Finally closes the reader and command on every path, including the early
		''' Returns.
		''' </summary>
		Public Shared ReadOnly Property MaPokladnu() As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand
				Dim rd As SqlClient.SqlDataReader = Nothing
				Dim Temp As Double
				Try
					cmd.CommandText = "SELECT Is_Pokladna from UZIVATELE where ID=" & CurrentConnection.mdCurrent.User.ID
					cmd.Connection = Core.NETCore.Database.Connection
					rd = cmd.ExecuteReader
					If rd.Read Then
						Temp = Val(rd.Item("Is_Pokladna") & "")
						If Temp = 1 Then
							Return True
						Else
							Return False
						End If
					Else
						Return False
					End If
				Catch
					Return False
				Finally
					Database.Close(rd, cmd)
				End Try
			End Get
		End Property

		''' <summary>
		''' Follows the same pattern as MaPokladnu, on Je_Ridic.
		''' </summary>
		Public Shared ReadOnly Property JeRidic() As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand
				Dim rd As SqlClient.SqlDataReader = Nothing
				Dim Temp As Double
				Try
					cmd.CommandText = "SELECT Je_Ridic from UZIVATELE where ID=" & CurrentConnection.mdCurrent.User.ID
					cmd.Connection = Core.NETCore.Database.Connection
					rd = cmd.ExecuteReader
					If rd.Read Then
						Temp = Val(rd.Item("Je_Ridic") & "")
						If Temp = 1 Then
							Return True
						Else
							Return False
						End If
					Else
						Return False
					End If
				Catch
					Return False
				Finally
					Database.Close(rd, cmd)
				End Try
			End Get
		End Property

		''' <summary>
		''' On a query error, RaiseErr reports it and the getter ends without a Return, so it yields
		''' the Boolean default False. The setter reports errors the same way.
		''' </summary>
		Public Shared Property JeUzivatel(ByVal IDUzivatel As Integer) As Boolean
			Get
				Try
					Dim Result As Boolean = False
					Dim cmd As New SqlClient.SqlCommand("SELECT Je_Uzivatel FROM UZIVATELE WHERE ID=" & IDUzivatel, Database.Connection)
					Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
					If rd.Read AndAlso Val(rd.Item("Je_Uzivatel") & "") = 1 Then
						Result = True
					End If
					Database.Close(rd, cmd)
					Return Result
				Catch
					UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
				End Try
			End Get
			Set(ByVal value As Boolean)
				Try
					Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET Je_Uzivatel=" & IIf(value, 1, 0) & " WHERE ID=" & IDUzivatel, Database.Connection)
					cmd.ExecuteNonQuery()
					Database.Close(cmd)
				Catch
					UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
				End Try
			End Set
		End Property

		''' <summary>
		''' True when UnDeletable is 1 or, if it is not, when Zamestnanec.JeZamestnanec accepts the
		''' ID; the employee lookup runs only when the flag is unset. Delete uses this property. The
		''' setter writes only the flag, so setting it to False does not make an employee deletable.
		''' </summary>
		Public Shared Property IsUnDeletebale(ByVal IDUzivatel As Integer) As Boolean
			Get
				Dim Result As Boolean = False
				Dim cmd As New SqlClient.SqlCommand("SELECT UnDeletable FROM UZIVATELE where ID=" & IDUzivatel, Database.Connection)
				Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
				If rd.Read Then
					If Val(rd.Item("UnDeletable") & "") = 1 Then
						Result = True
					Else
						Result = False
					End If
				Else
					Result = False
				End If
				Database.Close(rd, cmd)
				If Result = False Then
					If Zamestnanci.Zamestnanec.JeZamestnanec(IDUzivatel) = True Then Result = True
				End If
				Return Result
			End Get
			Set(ByVal value As Boolean)
				Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET UnDeletable=" & IIf(value = True, 1, 0) & " where ID=" & IDUzivatel, Database.Connection)
				cmd.ExecuteNonQuery()
				Database.Close(cmd)
			End Set
		End Property

		''' <summary>
		''' Any nonzero value counts as active, and so does a missing row. A NULL column gives Val 0
		''' and reads as inactive.
		''' </summary>
		Public Shared ReadOnly Property JeAktivni(ByVal IDZamestnanec As Integer) As Boolean
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT Je_Uzivatel_Aktivni FROM UZIVATELE WHERE ID=" & IDZamestnanec, Database.Connection)
				Dim Result As Boolean
				Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
				If rd.Read Then
					Result = Not (Val(rd.Item("Je_Uzivatel_Aktivni") & "") = 0)
				Else
					Result = True
				End If
				Database.Close(rd, cmd)
				Return Result
			End Get
		End Property

		''' <summary>
		''' Sets the user inactive and stamps server time and the current user as archiver. The
		''' reason is passed as a parameter, with Nothing turned into an empty string. StavKarty
		''' reads these columns back.
		''' </summary>
		Public Shared Sub Archivovat(ByVal IDUzivatel As Integer, ByVal DuvodArchivace As String)
			Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET Je_Uzivatel_Aktivni=0, Je_Uzivatel_DatumArchivace=getdate(), Je_Uzivatel_IDArchivoval=" & CurrentConnection.mdCurrent.User.ID & ", Je_Uzivatel_DuvodArchivace=@DuvodArchivace WHERE ID = " & IDUzivatel, Database.Connection)
			cmd.Parameters.AddWithValue("@DuvodArchivace", DuvodArchivace & "")
			cmd.ExecuteNonQuery()
			Database.Close(cmd)
		End Sub

		''' <summary>
		''' Reverses Archivovat, resetting the archiver to -1 and the reason to empty, which are the
		''' same values StavKarty reports for an active user.
		''' </summary>
		Public Shared Sub Aktivovat(ByVal IDUzivatel As Integer)
			Dim cmd As New SqlClient.SqlCommand("UPDATE UZIVATELE SET Je_Uzivatel_Aktivni=1, Je_Uzivatel_DatumArchivace=NULL, Je_Uzivatel_IDArchivoval=-1, Je_Uzivatel_DuvodArchivace='' WHERE ID = " & IDUzivatel, Database.Connection)
			cmd.ExecuteNonQuery()
			Database.Close(cmd)
		End Sub

		''' <summary>
		''' Aktivni only for exactly 1. Any other stored value is Archivovana and has its archive
		''' fields filled from the row, so a stored 2 is archived here but active in JeAktivni. No
		''' row gives _NA.
		''' </summary>
		Public Shared ReadOnly Property StavKarty(ByVal IDUzivatel As Integer) As StavKartyUzivatele
			Get
				Dim cmd As New SqlClient.SqlCommand("SELECT * FROM UZIVATELE WHERE ID=" & IDUzivatel, Database.Connection)
				Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
				Dim Temp As StavKartyUzivatele
				If rd.Read Then
					If Val(rd.Item("Je_Uzivatel_Aktivni") & "") = 1 Then
						Temp.Stav = StavyKartyUzivatele.Aktivni
						Temp.DatumArchivace = Nothing
						Temp.IDArchivoval = -1
						Temp.DuvodArchivace = ""
					Else
						Temp.Stav = StavyKartyUzivatele.Archivovana
						' A NULL date reaches DateTimeFromString as an empty string.
						Temp.DatumArchivace = mdDateTime.DateTimeFromString(rd.Item("Je_Uzivatel_DatumArchivace") & "")
						Temp.IDArchivoval = Val(rd.Item("Je_Uzivatel_IDArchivoval") & "")
						Temp.DuvodArchivace = Trim(rd.Item("Je_Uzivatel_DuvodArchivace") & "")
					End If
				Else
					Temp.Stav = StavyKartyUzivatele._NA
					Temp.DatumArchivace = Nothing
					Temp.IDArchivoval = -1
					Temp.DuvodArchivace = ""
				End If
				Database.Close(rd, cmd)
				Return Temp
			End Get
		End Property

		''' <summary>
		''' The result of StavKarty. Unless Stav is Archivovana, DatumArchivace holds Nothing, which
		''' for Date is Date.MinValue.
		''' </summary>
		Public Structure StavKartyUzivatele
			Dim Stav As StavyKartyUzivatele
			Dim DatumArchivace As Date
			Dim IDArchivoval As Integer
			Dim DuvodArchivace As String
		End Structure

		''' <summary>
		''' Aktivni and Archivovana match the stored Je_Uzivatel_Aktivni values 1 and 0, and _NA
		''' marks an ID with no row.
		''' </summary>
		Public Enum StavyKartyUzivatele
			_NA = -1
			Aktivni = 1
			Archivovana = 0
		End Enum
	End Class
End Namespace
