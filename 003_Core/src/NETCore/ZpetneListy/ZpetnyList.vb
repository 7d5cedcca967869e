' Keeps return documents (VRACENKY) and their items (VRACENKY_Polozky) in SQL Server. It creates
' headers, adds items derived from issued document items, and checks and deletes documents. It can
' also evaluate items automatically by matching product group identifiers against stored rules.
' The instance methods Open and Add only forward to the object stored by SetNew, while the shared
' methods work directly on Connection with SQL text built by concatenation. Most shared methods
' catch every exception, report it as an event or a message box depending on the user's interface
' type, and return a sentinel: False, -1 or a default AutoSolutionResponse.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Reflection
Imports Core.NETCore
Imports Core.NETCore.ZpetneListy.Polozka
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports InterfaceDefinition.ConsoleServices


Namespace NETCore.ZpetneListy

Public Class ZpetnyList
    Implements IxlezaInterface_ZpetnyList

    ''' <summary>
    ''' Each read builds a new, stateless instance, so all calls through it reach the object stored
    ''' by SetNew.
    ''' </summary>
    Public Shared ReadOnly Property GetInterface() As ZpetnyList
        Get
            Return New ZpetnyList()
        End Get
    End Property

    ''' <summary>
    ''' Open and Add call through the object stored here, so it has to be set before either is used.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        iInterfaceClass_ZpetnyList = InterfaceClass
    End Sub


    Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_ZpetnyList.Open
        iInterfaceClass_ZpetnyList.Open(ID)
    End Sub
    Public Function Add() As Integer Implements IxlezaInterface_ZpetnyList.Add
        Return iInterfaceClass_ZpetnyList.Add
    End Function


    ''' <summary>
    ''' Carries the outcome of automatic evaluation into CreateItem. Its defaults (_NA values, False
    ''' and -1) are what CreateItem writes when automatic evaluation is off.
    ''' </summary>
    Public Class AutoSolutionResponse

        Private _Solution As ZpetneListy.Enums.Solution = ZpetneListy.Enums.Solution._NA
        Property Solution() As ZpetneListy.Enums.Solution
            Get
                Return _Solution
            End Get
            Set(ByVal value As ZpetneListy.Enums.Solution)
                _Solution = value
            End Set
        End Property

        Private _Assessment As ZpetneListy.Enums.Assessment = ZpetneListy.Enums.Assessment._NA
        ''' <summary>
        ''' Zda odkoupit pro opakované využití.
        ''' </summary>
        Property Assessment() As ZpetneListy.Enums.Assessment
            Get
                Return _Assessment
            End Get
            Set(ByVal value As ZpetneListy.Enums.Assessment)
                _Assessment = value
            End Set
        End Property

        Private _Fault As Enums.FaultDecision = ZpetneListy.Enums.FaultDecision._NA
        ''' <summary>
        ''' Odpovědnost za zboží.
        ''' </summary>
        Property Fault() As Enums.FaultDecision
            Get
                Return _Fault
            End Get
            Set(ByVal value As Enums.FaultDecision)
                _Fault = value
            End Set
        End Property

        Private _VratitDodavateli As Boolean = False
        Property VratitDodavateli() As Boolean
            Get
                Return _VratitDodavateli
            End Get
            Set(ByVal value As Boolean)
                _VratitDodavateli = value
            End Set
        End Property

        ''' <summary>
        ''' -1 stands for no return reason. GetAutoSolution always replaces it with the configured
        ''' IDDuvodVraceni, whether or not a rule matched.
        ''' </summary>
        Private _IDDuvodVraceni As Integer = -1
        Public Property IDDuvodVraceni As Integer
            Get
                Return _IDDuvodVraceni
            End Get
            Set(ByVal value As Integer)
                _IDDuvodVraceni = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Returns True only when IsDeletable allowed the deletion and the batch ran without an
    ''' exception. A blocked document and a failed call both return False, so callers cannot tell
    ''' the two apart.
    ''' </summary>
    Public Shared Function Delete(ByVal ID As Integer) As Boolean
        Dim cmdDelete As New SqlClient.SqlCommand
        Try
            ' IsDeletable also returns False when its own query fails, so an unverifiable document
            ' is never deleted.
            If Not IsDeletable(ID) Then
                Return False
            End If

            ' Both statements go in one batch, and the items are removed before the header, so no
            ' item is left pointing at a deleted header.
            cmdDelete.CommandText = "DELETE VRACENKY_Polozky WHERE ID_Vracenka=" & ID & " DELETE VRACENKY WHERE ID=" & ID & " "
            cmdDelete.Connection = Connection
            cmdDelete.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            ' Users of the Events interface type get an event entry instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            ' Runs on every path, including the early return when deletion is refused.
            Close(cmdDelete)
        End Try
    End Function

    ''' <summary>
    ''' Returns the new document ID, or -1 on any exception. The row for that ID is filled by
    ''' UPDATE, so the method relies on NewID having created it. If no row existed, the UPDATE would
    ''' change nothing and the ID would still be returned.
    ''' </summary>
    Public Shared Function Create(ByVal IDPartner As Integer, ByVal Poznamka As String) As Integer
        Dim Cmd As New SqlClient.SqlCommand

        Try

            Dim ID As Integer = Database.NewID("VRACENKY")
            ' The number comes from the number series for the return-list document type. The date
            ' is the server's getdate(). User and centre come from the current connection, and the
            ' note passes through CorrectSQLString with a limit of 500 before it is placed inside
            ' quotes.
            Cmd.CommandText = "UPDATE VRACENKY SET Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_ZpetneListy) & "', Datum=getdate(), ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ", ID_Kontakt=" & IDPartner & ", Poznamka='" & Database.CorrectSQLString(Poznamka, 500) & "' where ID=" & ID
            Cmd.Connection = Connection
            Cmd.ExecuteNonQuery()
            Return ID

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        Finally
            Close(Cmd)
        End Try

    End Function

    ''' <summary>
    ''' Resolves the issued document, its customer, the product and the product group from the
    ''' issued document item. It prices the buy-back from the group's RC price and optionally
    ''' evaluates the item automatically. All of this goes into one UPDATE of the row reserved by
    ''' NewID.
    ''' </summary>
    Public Shared Function CreateItem(ByVal IDReturnDocument As Integer, ByVal IDDocumentItem As Integer, ByVal Qty As Double) As Integer
        Dim ItemID As Integer = -1
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Connection

        Try

            ' ItemID is set before any lookup that can throw. If a later step fails, Finally still
            ' sees a positive ItemID and refreshes that row, even though the method returns -1.
            ItemID = Database.NewID("VRACENKY_Polozky")

            Dim IDCustomer As Integer = Core.NETCore.Doklady.Vydane.Polozka.IDDoklad(IDDocumentItem)
            Dim IDPartner As Integer = Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDCustomer)

            Dim IDProdukt As Integer = Core.NETCore.Doklady.Vydane.Polozka.IDProdukt(IDDocumentItem)
            Dim IDSkupina As Integer = Core.NETCore.Produkty.Produkt.IDSkupina(IDProdukt)

            ' The buy-back price is computed for the current warehouse using the configured RC
            ' rule, whether or not automatic evaluation is on.
            Dim PriceRC As Double = Core.NETCore.Ceny.Nakupni.Skupinove.GetRCPrice(IDSkupina, CurrentConnection.mdCurrent.IDSklad, Setting.SettingForReklamaceZpetneListy.RCPravidloProOdkup, True)

            ' With AutomatickyVyhodnotit off, the defaults stay in place: _NA solution and
            ' assessment, -1 reason and no return to supplier.
            Dim AssessmentSolutionResponse As New AutoSolutionResponse

            If Setting.SettingForReklamaceZpetneListy.AutomatickyVyhodnotit Then
                AssessmentSolutionResponse = GetAutoSolution(IDDocumentItem)
            End If

            ' Enum values are written as their numbers and quantities and prices go through
            ' cSQLnum. DT_Posouzeni and CH_Posouzeno mark the item as assessed only when automatic
            ' evaluation is on. For example, with it on, CH_Posouzeno=1 and ID_Reseni takes the
            ' matched rule's IDReseni. The rejection and discount fields are always reset to -1, 0
            ' or empty strings.
            Cmd.CommandText = "UPDATE VRACENKY_Polozky SET DT_Prijeti=getdate(), ID_Vracenka=" & IDReturnDocument & ", " _
                & "ID_Kontakt=" & IDPartner & ", " _
                & "ID_Skupina=" & IDSkupina & ", " _
                & "ID_Produkt=" & IDProdukt & ", " _
                & "ID_Doklad=" & IDCustomer & ", " _
                & "ID_Doklad_Polozka=" & IDDocumentItem & ", " _
                & "Mnozstvi=" & cSQLnum(Qty) & ", " _
                & "DT_Posouzeni=" & IIf(Setting.SettingForReklamaceZpetneListy.AutomatickyVyhodnotit, "GetDate()", "NULL") & ", " _
                & "CH_Posouzeno=" & IIf(Setting.SettingForReklamaceZpetneListy.AutomatickyVyhodnotit, 1, 0) & ", " _
                & "ID_DuvodVraceni=" & AssessmentSolutionResponse.IDDuvodVraceni & ", " _
                & "ID_DuvodNeuznani=" & -1 & ", " _
                & "ID_DuvodKulance=" & -1 & ", " _
                & "Kulance_Spoluucast=" & 0 & ", " _
                & "Cena_Odkup=" & cSQLnum(PriceRC) & ", " _
                & "ID_Posouzeni=" & AssessmentSolutionResponse.Assessment & ", " _
                & "ID_Reseni=" & AssessmentSolutionResponse.Solution & ", " _
                & "DuvodNeuznani='" & "" & "', " _
                & "DuvodVraceni='" & "" & "', " _
                & "Poznamka='" & "" & "', " _
                & "VratitDodavateli=" & IIf(AssessmentSolutionResponse.VratitDodavateli, 1, 0) & ", " _
                & "Typ_Vinen=" & ZpetneListy.Enums.FaultDecision._NA & " " _
                & "where ID=" & ItemID


            Cmd.ExecuteNonQuery()

            Return ItemID

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        Finally
            Close(Cmd)
            ' RefreshState runs after the command is closed, and only when NewID produced a
            ' positive ID, including after a later exception.
            If ItemID > 0 Then
                RefreshState(ItemID)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Any item of the document that has a positive ID_Prijemka or ID_Vydejka blocks deletion. NULL
    ''' columns count as -1 and therefore do not block.
    ''' </summary>
    Public Shared Function IsDeletable(ByVal ID As Integer) As Boolean
        Dim cmdTest As New SqlClient.SqlCommand
        Try
            cmdTest.CommandText = "SELECT Count (ID) FROM VRACENKY_Polozky WHERE (isnull(ID_Prijemka,-1) > 0 OR isnull(ID_Vydejka,-1) >0) AND ID_Vracenka=" & ID
            cmdTest.Connection = Connection
            ' Appending "" before Val turns a NULL or missing scalar into 0.
            If Val(cmdTest.ExecuteScalar() & "") > 0 Then
                Return False
            End If

            Return True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            Close(cmdTest)
        End Try

    End Function

    ''' <summary>
    ''' Ignores its argument and always returns recognized.
    ''' </summary>
    Public Shared Function GetAutoAssesment(ByVal IDDocumentItem As Integer) As ZpetneListy.Enums.Assessment

        Return ZpetneListy.Enums.Assessment.recognized

    End Function

    ''' <summary>
    ''' Finds the most specific stored rule for the item's product group and turns it into a
    ''' response. A default response comes back if the query throws.
    ''' </summary>
    Public Shared Function GetAutoSolution(ByVal IDDocumentItem As Integer) As AutoSolutionResponse

        Dim IDCustomer As Integer = Core.NETCore.Doklady.Vydane.Polozka.IDDoklad(IDDocumentItem)
        Dim IDPartner As Integer = Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDCustomer)

        Dim IDProdukt As Integer = Core.NETCore.Doklady.Vydane.Polozka.IDProdukt(IDDocumentItem)
        Dim IDSkupina As Integer = Core.NETCore.Produkty.Produkt.IDSkupina(IDProdukt)

        Dim SkupinaA As String = Core.NETCore.Produkty.Skupina.IdentA(IDSkupina)
        Dim SkupinaB As String = Core.NETCore.Produkty.Skupina.IdentB(IDSkupina)
        Dim SkupinaC As String = Core.NETCore.Produkty.Skupina.IdentC(IDSkupina)

        ' Seven keys are built in the shape "A|B|C", from the full triple down to single
        ' identifiers with the other positions left empty. For example, with A="X", B="Y" and
        ' C="Z", Rule1 is "X|Y|Z", Rule2 is "X|Y|", Rule5 is "X||" and Rule7 is "||Z".
        Dim Rule1 As String = SkupinaA & "|" & SkupinaB & "|" & SkupinaC

        Dim Rule2 As String = SkupinaA & "|" & SkupinaB & "|"
        Dim Rule3 As String = SkupinaA & "||" & SkupinaC
        Dim Rule4 As String = "|" & SkupinaB & "|" & SkupinaC
        Dim Rule5 As String = SkupinaA & "||"
        Dim Rule6 As String = "|" & SkupinaB & "|"
        Dim Rule7 As String = "||" & SkupinaC

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Connection
        Dim dtrReader As SqlDataReader
        Dim commandtext As String

        dtrReader = Nothing
        Try

            commandtext = "SELECT TOP 1 * FROM ( "
            commandtext = commandtext & "SELECT		Rules.SortIndex, "
            commandtext = commandtext & "				 VRACENKY_Pravidla.IDReseni, "
            commandtext = commandtext & "				 VRACENKY_Pravidla.VratitDodavateli, "
            commandtext = commandtext & "				 VRACENKY_Pravidla.Pravidlo AS PravidloShoda "
            commandtext = commandtext & "FROM ( "
            commandtext = commandtext & "SELECT 1 as SortIndex, @Rule1 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 2 as SortIndex, @Rule2 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 3 as SortIndex, @Rule3 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 4 as SortIndex, @Rule4 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 5 as SortIndex, @Rule5 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 6 as SortIndex, @Rule6 as Pravidlo "
            commandtext = commandtext & "UNION "
            commandtext = commandtext & "SELECT 7 as SortIndex, @Rule7 as Pravidlo "
            commandtext = commandtext & " ) Rules "
            ' Each key is tested with LIKE against the stored Pravidlo, so a stored rule acts as
            ' the pattern. The LEFT JOIN keeps all seven levels even when nothing matches, leaving
            ' PravidloShoda NULL for those rows.
            commandtext = commandtext & " LEFT JOIN  VRACENKY_Pravidla ON Rules.Pravidlo Like VRACENKY_Pravidla.Pravidlo "
            ' TOP 1 puts matched rows before unmatched ones, then orders by SortIndex, so it takes
            ' the most specific matched level. If several stored rules match the same level, the
            ' query does not fix which one is taken.
            commandtext = commandtext & " ) DTBL ORDER BY CASE WHEN PravidloShoda IS NULL THEN 1 ELSE 0 END, SortIndex "

            Cmd.CommandText = commandtext
            ' Appending "" turns a Nothing identifier into an empty string, so AddWithValue always
            ' receives a string.
            Cmd.Parameters.AddWithValue("@Rule1", Rule1 & "")
            Cmd.Parameters.AddWithValue("@Rule2", Rule2 & "")
            Cmd.Parameters.AddWithValue("@Rule3", Rule3 & "")
            Cmd.Parameters.AddWithValue("@Rule4", Rule4 & "")
            Cmd.Parameters.AddWithValue("@Rule5", Rule5 & "")
            Cmd.Parameters.AddWithValue("@Rule6", Rule6 & "")
            Cmd.Parameters.AddWithValue("@Rule7", Rule7 & "")
            dtrReader = Cmd.ExecuteReader
            Dim Res As New AutoSolutionResponse
            ' The seven levels always produce rows, so Read succeeds even when no rule matched. In
            ' that case IDReseni and VratitDodavateli are NULL, Val turns them into 0, and
            ' Assessment and Fault are still set to recognized and OurFault.
            If dtrReader.Read() Then
                Res.Solution = Val(dtrReader("IDReseni") & "")
                Res.VratitDodavateli = IIf(Val(dtrReader("VratitDodavateli") & "") = 1, True, False)
                Res.Assessment = Enums.Assessment.recognized
                Res.Fault = Enums.FaultDecision.OurFault
            End If

            Res.IDDuvodVraceni = Setting.SettingForReklamaceZpetneListy.IDDuvodVraceni

            Return Res
        Catch ex As Exception
            ' Unlike the other methods, this one always shows a message box whatever the interface
            ' type. It then returns a response holding only the defaults, including -1 for
            ' IDDuvodVraceni.
            MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return New AutoSolutionResponse
        Finally
            Close(Cmd)
        End Try


    End Function

   
End Class

End Namespace
