' Reads counts of online sessions and one global setting from the database, and maps main-menu
' item keys to licence flags. Each database property builds a SqlCommand on Database.Connection,
' reads one scalar or row, then hands the command to Database.Close. The three session properties
' all query _Sysevents_Users filtered by AppType. Option Strict Off lets Val's Double result be
' assigned to Integer and IIf's Object result be assigned to Boolean without casts.
Option Strict Off
Imports System.Data.SqlClient

Namespace NETCore.Licencing
    Public Class UI
        ''' <summary>
        ''' Values are concatenated into SQL as their numbers, so Client filters on AppType 1 and
        ''' Server on AppType 2.
        ''' </summary>
        Enum AppType
            Client = 1
            Server = 2
        End Enum

        ''' <summary>
        ''' The inner query groups by ID_Uzivatel, so a user with three Client rows counts once.
        ''' Appending "" before Val turns a Nothing or DBNull result into "", which Val reads as 0.
        ''' </summary>
        Public Shared ReadOnly Property GetUniqueUserOnline(ByVal AppType As UI.AppType) As Integer
            Get
                Dim Com As New SqlCommand("select COUNT(ID_Uzivatel) as Pocet From ( select ID_Uzivatel  from _Sysevents_Users  with (nolock) where apptype=" & AppType & " group by ID_Uzivatel ) DTBL", Database.Connection)

                GetUniqueUserOnline = Val(Com.ExecuteScalar & "")
                Database.Close(Com)
            End Get
        End Property
        ''' <summary>
        ''' Counts rows rather than distinct users: one user with two rows gives 2 here but 1 from
        ''' GetUniqueUserOnline.
        ''' </summary>
        Public Shared ReadOnly Property GetTotalUserOnline(ByVal appType As UI.AppType) As Integer
            Get
                Dim Com As New SqlCommand("select COUNT(ID_uzivatel) as Pocet from _Sysevents_Users  with (nolock) WHERE AppType = " & appType, Database.Connection)
                GetTotalUserOnline = Val(Com.ExecuteScalar & "")
                Database.Close(Com)
            End Get
        End Property
        Public Shared ReadOnly Property IsUserLoggedIn(ByVal IDUser As Integer, ByVal appType As UI.AppType) As Boolean
            Get
                Dim Com As New SqlCommand("select COUNT(ID_uzivatel) as Pocet from _Sysevents_Users  with (nolock) WHERE AppType = " & appType & " AND ID_Uzivatel=" & IDUser, Database.Connection)
                ' True as soon as one matching row exists; zero rows gives COUNT 0 and so False.
                IsUserLoggedIn = IIf(Val(Com.ExecuteScalar & "") > 0, True, False)
                Database.Close(Com)
            End Get
        End Property
        ''' <summary>
        ''' A recognised key returns its licence flag, for example "SKLAD_UMISTENI" returns
        ''' SpravceSkladu.Allowed. Any key not listed falls through to iRet, so it is treated as
        ''' available.
        ''' </summary>
        Public Shared Function GetMainMenuItemAvailability(ByVal ItemKey As String) As Boolean
            Dim iRet As Boolean = True
            Select Case ItemKey
                Case "ADVCOMP" : Return CurrentConnection.mdCurrent.Licence.ClientSide.AdvancedComparator.Allowed
                Case "ADVANCED_REP_PARTNERS", "ADVANCED_REP_PARTNERS", "GRAFY_OBRATY" : Return CurrentConnection.mdCurrent.Licence.ClientSide.AdvancedReporting.Allowed
                Case "CROSS_FIND", "CROSS_HLEDANIVLS", "CROSS_IMPORT" : Return CurrentConnection.mdCurrent.Licence.ClientSide.Cross.Allowed
                Case "DOCHAZKA_LABEL", "DOCHAZKA_PREHLED", "DOCHAZKA_PREHLEDHROMADNY" : Return CurrentConnection.mdCurrent.Licence.ClientSide.Dochazka.Allowed
                Case "MZDY_HODNOCENI_LABEL", "MZDY_NAVRH", "MZDY_ODMENYPOKUTY", "MZDY_PRIPLATKYSRAZKY", "MZDY_HODNOTY" : Return CurrentConnection.mdCurrent.Licence.ClientSide.Personalistika.Allowed
                Case "SKLAD_UMISTENI" : Return CurrentConnection.mdCurrent.Licence.ClientSide.SpravceSkladu.Allowed
                Case "EVIDENCE_MAJETEK", "LIKVIDACE_MAJETEK", "UCTO_HLAVNIKNIHA", "UCTO_DENIK", "UCTO_DENIK_SUMY", "UCTO_INVENTARIZACE", "UCTO_VYKAZY", "UCTO_ZAVERKA", "UCTO_KONTROLADOKLADU", "POCATECNI_STAVY", "UCTO_NASTROJE", "DPH_PREHLED_PLNENI", "UCTO_OSNOVA", "KURZ_LISTEK", "PRIRUSTKY_SKLAD", "UBYTKY_SKLAD", "ZAVAZKY_SEZNAM_UCETNI", "POHLEDAVKY_SEZNAM_UCETNI" : Return CurrentConnection.mdCurrent.Licence.ClientSide.Ucetnictvi_Majetek.Allowed
            End Select
            Return iRet
        End Function
        ''' <summary>
        ''' Reads global setting 55 and returns True only when its value parses to exactly 1. A
        ''' missing row, any other value, or any exception returns False.
        ''' </summary>
        Public Shared ReadOnly Property IsOwnerDorvoniaTrading() As Boolean
            Get
                Try
                    Dim OwnerCom As New SqlCommand("SELECT SET_Value FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=55", Database.Connection)
                    Dim reader As SqlDataReader = OwnerCom.ExecuteReader
                    If reader.Read Then
                        If Val(reader.Item("Set_Value") & "") = 1 Then IsOwnerDorvoniaTrading = True Else IsOwnerDorvoniaTrading = False
                    Else
                        IsOwnerDorvoniaTrading = False
                    End If
                    Database.Close(reader, OwnerCom)
                Catch
                    IsOwnerDorvoniaTrading = False
                End Try
            End Get

        End Property
    End Class

End Namespace
