' Provides the issued-document (DOKLADY) layer. Shared properties read or write single columns of
' one DOKLADY row by ID; each opens an SqlCommand on Database.Connection and passes it to
' Database.Close afterwards. Instance members implement IxlezaInterface_Doklady by checking user
' permissions and the document's approval level, then forwarding to the object stored through
' SetNew, so SetNew must run before any instance call. Create writes numbering, price type,
' currency, rates and due date into the DOKLADY row whose ID it is given, then snapshots supplier,
' customer and recipient details into it; Copy and CreatePenaltyInvoice build new documents
' through Create. Delete and DeleteConcept remove a document with its dependent rows, and
' ZapsatNaSklad passes documents with pending stock items to Vydejka.
Option Explicit On

Imports Core.NETCore
Imports Core.NETCore.Sklad
Imports Core.NETCore.Pohledavky
Imports System.Data.SqlClient
Imports Core.NETCore.WorldRegions
Imports Core.Setting
Imports Core.NETCore.Partneri
Imports Core.NETCore.BonusSystem

Namespace NETCore.Doklady.Vydane

    ''' <summary>
    ''' Instances have no fields of their own. Shared members work directly on the database, and
    ''' instance members forward to one shared interface object, so every instance behaves the same,
    ''' including one obtained from GetNew.
    ''' </summary>
    Public Class Doklad

        Implements IxlezaInterface_Doklady


        ''' <summary>
        ''' Returns a new instance on each read; CreatePenaltyInvoice uses it to reach the instance
        ''' Open with its permission and approval checks.
        ''' </summary>
        Public Shared ReadOnly Property [GetNew]() As Doklad
            Get
                Return New Doklad
            End Get
        End Property

        ''' <summary>
        ''' Stores the implementation object in the shared
        ''' IxlezaInterfaceClass_Doklady.iInterfaceClass. Every instance member below forwards to
        ''' it, so this must be called before them; a later call replaces the object for all
        ''' instances at once.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)

            IxlezaInterfaceClass_Doklady.iInterfaceClass = InterfaceClass

        End Sub

#Region "INTERFACE"

#Region "CRUS"

        ''' <summary>
        ''' Returns the implementation's Add result after checking permission 346. Without the
        ''' permission the function returns Nothing, which as an Integer is 0.
        ''' </summary>
        Public Function Add() As Integer Implements IxlezaInterface_Doklady.Add

            If Not Core.Uzivatele.Opravneni.OveritOpravneni(346) Then Return Nothing

            Add = IxlezaInterfaceClass_Doklady.iInterfaceClass.Add

        End Function

        ''' <summary>
        ''' Same permission gate as the parameterless Add, with the partner ID passed through
        ''' unchanged.
        ''' </summary>
        Public Function Add(ByVal IDPartner As Integer) As Integer Implements IxlezaInterface_Doklady.Add

            If Not Core.Uzivatele.Opravneni.OveritOpravneni(346) Then Return Nothing

            Add = IxlezaInterfaceClass_Doklady.iInterfaceClass.Add(IDPartner)

        End Function

        ''' <summary>
        ''' Opening requires permission 347 and an approval level no higher than the user's. A
        ''' missing permission returns Nothing, which is False for a Boolean; a blocked approval
        ''' shows a message and also returns False.
        ''' </summary>
        Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Doklady.Open

            If Not Core.Uzivatele.Opravneni.OveritOpravneni(347) Then Return Nothing

            ' Example: a document with ID_Provereni 3 is blocked for a user whose IDApproving is
            ' 2, and opens for a user with 3 or more. A document with no stored level reads as 0
            ' and passes for any user level of 0 or more.
            If Me.IDApproving(ID) > CurrentConnection.mdCurrent.User.IDApproving Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2458#>"), MsgBoxStyle.Information)
                Return False
            End If

            Open = IxlezaInterfaceClass_Doklady.iInterfaceClass.Open(ID)

        End Function

        ''' <summary>
        ''' Cancellation needs permission 364 and the same approval check as Open, then three
        ''' refusals in a fixed order before the implementation's Storno runs.
        ''' </summary>
        Public Function Storno(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Doklady.Storno

            If Not Core.Uzivatele.Opravneni.OveritOpravneni(364) Then Return Nothing

            If Me.IDApproving(ID) > CurrentConnection.mdCurrent.User.IDApproving Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2458#>"), MsgBoxStyle.Information)
                Return False
            End If

            ' The document must not itself be a storno, must not already have items on a storno
            ' document, and must not have items on a credit note. Each failure shows its own
            ' message and returns False, and the implementation is not called.
            If Me.StornoDocument(ID) = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2466#>"), MsgBoxStyle.Information)
                Return False
            End If

            If Me.HasStorno(ID) = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2467#>"), MsgBoxStyle.Information)
                Return False
            End If

            If Me.HasDobropis(ID) = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2468#>"), MsgBoxStyle.Information)
                Return False
            End If

            Storno = IxlezaInterfaceClass_Doklady.iInterfaceClass.Storno(ID)

        End Function

#End Region

#Region "UI"

        ''' <summary>
        ''' The UI members only forward to the implementation object and make no permission or
        ''' approval checks of their own.
        ''' </summary>
        Public Sub ShowUISellItems(ByVal IDPartner As Integer) Implements IxlezaInterface_Doklady.ShowUISellItems

            IxlezaInterfaceClass_Doklady.iInterfaceClass.ShowUISellItems(IDPartner)

        End Sub

        Public Function ShowUIGetSelltem(ByVal IDPartner As Integer) As Integer Implements IxlezaInterface_Doklady.ShowUIGetSelltem

            ShowUIGetSelltem = IxlezaInterfaceClass_Doklady.iInterfaceClass.ShowUIGetSelltem(IDPartner)

        End Function

        Public Function ShowUIGetSelltem(ByVal IDPartner As Integer, ByVal IDSkupina As Integer) As Integer Implements IxlezaInterface_Doklady.ShowUIGetSelltem

            ShowUIGetSelltem = IxlezaInterfaceClass_Doklady.iInterfaceClass.ShowUIGetSelltem(IDPartner, IDSkupina)

        End Function

        Public Sub ShowUIMakeInvoices(ByVal IDPartner As Integer) Implements IxlezaInterface_Doklady.ShowUIMakeInvoices

            IxlezaInterfaceClass_Doklady.iInterfaceClass.ShowUIMakeInvoices(IDPartner)

        End Sub

        Public Sub ShowUIMakeCreditNotes(ByVal IDPartner As Integer) Implements IxlezaInterface_Doklady.ShowUIMakeCreditNotes

            IxlezaInterfaceClass_Doklady.iInterfaceClass.ShowUIMakeCreditNotes(IDPartner)

        End Sub

#End Region

#End Region

        ''' <summary>
        ''' Shows frmAddService for the given document and type and returns True only when the
        ''' dialog ends with OK. An exception is reported and the function falls through to its
        ''' default value, False.
        ''' </summary>
        Public Shared Function AddServiceItemDialog(ByVal ID As Integer, ByVal Type As frmAddService.DocumentType) As Boolean


            Dim frm As frmAddService = Nothing

            Try

                frm = New frmAddService(ID, Type)

                If frm.ShowDialog() = DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                ' In the Events interface, errors go to the private event log instead of a
                ' message box. The same pattern repeats throughout this class.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' The form is disposed on every path, including after an exception, because a form
                ' shown with ShowDialog is not disposed when it closes.
                If frm IsNot Nothing Then frm.Dispose()
            End Try

        End Function

#Region "PROPERTIES"


        ''' <summary> 
        ''' Vraci informaci o tom zda je doklad storno dokladem
        ''' </summary>
        ''' <param name="ID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property StornoDocumentSimple(ByVal ID As Integer) As Boolean
            Get

                StornoDocumentSimple = Nothing

                Dim cmd As New SqlCommand("SELECT Je_Storno FROM DOKLADY WHERE ID=" & CStr(ID), Database.Connection)

                ' The scalar is concatenated with an empty string and parsed with Val, so a
                ' missing row (Nothing) or a NULL column reads as 0 and gives False; only text
                ' that parses to 1 gives True. This reads Je_Storno, a different column from the
                ' StornoDoklad flag behind StornoDocument, and Copy refuses a source for which it
                ' returns True.
                StornoDocumentSimple = CBool(IIf(Val(cmd.ExecuteScalar & "") = 1, True, False))

                Database.Close(cmd)

            End Get
        End Property

        ''' <summary>
        ''' Datum splatnosti dokladu
        ''' </summary>
        ''' <param name="ID"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property DatumSplatnost(ByVal ID As Integer) As Date

            Get

                ' CDate is applied to the raw scalar: a missing row yields Nothing, which converts
                ' to the default Date, while a NULL column (DBNull) cannot be converted and raises
                ' an exception to the caller, since this getter has no Try block.
                Dim cmd As New SqlCommand("SELECT Datum_Splatnost FROM DOKLADY WHERE ID=" & CStr(ID), Database.Connection)

                DatumSplatnost = CDate(cmd.ExecuteScalar)

                Database.Close(cmd)

            End Get

            Set(ByVal Value As Date)

                Dim cmd As New SqlCommand

                Try

                    ' Database.cSQLDat renders the date as SQL text. A failure here is shown as a
                    ' message box regardless of the interface type, and Database.Close runs in
                    ' Finally on both paths.
                    cmd.CommandText = "UPDATE" & vbTab & "DOKLADY" & " SET Datum_Splatnost=" & Database.cSQLDat(Value) & _
                     " WHERE ID=" & CStr(ID)

                    cmd.Connection = Database.Connection
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(cmd)
                End Try

            End Set

        End Property



        ''' <summary> 
        ''' Vraci informaci o tom zda je doklad storno (stornovany)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property StornoDocument(ByVal ID As Integer) As Boolean
            Get

                StornoDocument = Nothing

                Dim cmd As New SqlCommand("SELECT StornoDoklad FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                ' StornoDoklad marks a document that is itself a cancellation. Create writes it
                ' from its StornoDoklad argument, Copy sets it again after creating a storno, and
                ' Storno, Copy and HasStornoItem consult it. NULL or a missing row gives False
                ' through the same Val parsing.
                StornoDocument = CBool(IIf(Val(cmd.ExecuteScalar & "") = 1, True, False))

                Database.Close(cmd)

            End Get

            Set(ByVal value As Boolean)

                ' Writes 1 or 0 through IIf. An ID that matches no row updates nothing and raises
                ' no error.
                Dim cmd As New SqlCommand("UPDATE DOKLADY SET StornoDoklad=" & IIf(value, 1, 0) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property


        ''' <summary> 
        ''' Vraci true pokud item dokladu je zahrnut do storna
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property HasStornoItem(ByVal IDPolozka As Integer) As Boolean
            Get

                HasStornoItem = Nothing

                ' Looks for a document with StornoDoklad=1 that contains an item whose
                ' ID_OriginItem equals the given item ID. ExecuteScalar returns only the first
                ' matching row's ID_Doklad; no match gives Nothing, which Val turns into 0.
                Dim cmd As New SqlCommand("SELECT DOKLADY_Polozky.ID_Doklad " & _
                                          " FROM DOKLADY_Polozky with (nolock) JOIN DOKLADY with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad" & _
                                          " WHERE  DOKLADY.StornoDoklad=1 AND DOKLADY_Polozky.ID_OriginItem=" & CStr(IDPolozka), _
                                          Database.Connection)

                Dim IDDoklad As Integer = CType(Val(cmd.ExecuteScalar() & ""), Integer)

                Database.Close(cmd)

                ' A positive document ID is checked again through StornoDocument, which reads the
                ' same flag the join already required; an ID of 0 returns False without a second
                ' query.
                If IDDoklad > 0 Then

                    If StornoDocument(IDDoklad) Then
                        Return True
                    Else
                        Return False
                    End If

                Else
                    Return False
                End If

            End Get
        End Property


        ''' <summary> 
        ''' Vraci true pokud item dokladu je zahrnut do dobropisu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property HasDobropisItem(ByVal IDPolozka As Integer) As Boolean
            Get

                ' Same join as HasStornoItem but filtered on ID_DruhDokladu equal to the Dobropis
                ' kind. Any positive document ID found gives True, with no second lookup.
                Dim cmd As New SqlCommand("SELECT DOKLADY_Polozky.ID_Doklad " & _
                                         " FROM DOKLADY_Polozky with (nolock) JOIN DOKLADY with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad" & _
                                         " WHERE  DOKLADY.ID_DruhDokladu=" & CStr(Core.Doklady.Enums.Druhy.Dobropis) & " AND DOKLADY_Polozky.ID_OriginItem=" & CStr(IDPolozka), _
                                         Database.Connection)

                HasDobropisItem = CBool(IIf(Val(cmd.ExecuteScalar & "") > 0, True, False))
                Database.Close(cmd)

            End Get
        End Property


        ''' <summary> 
        ''' Vraci informaci o tom zda je ma už nějaký dobropis pro daný doklad
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property HasDobropis(ByVal ID As Integer) As Boolean
            Get

                ' Counts items that carry this document's ID in ID_Doklad_2 and belong to a
                ' document of the Dobropis kind. The LEFT JOIN is filtered in WHERE on a DOKLADY
                ' column, so items without a matching document drop out. Any count above zero
                ' gives True; Storno and Delete refuse documents for which this holds.
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM (" & _
                                            "  SELECT     DOKLADY_Polozky.ID_Doklad " & _
                                            " FROM       " & _
                                            "(SELECT * FROM DOKLADY_Polozky with (nolock) WHERE ID_Doklad_2=" & ID & ") DOKLADY_Polozky " & _
                                            "           LEFT JOIN " & _
                                            "           DOKLADY with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad" & _
                                            " WHERE      DOKLADY.ID_DruhDokladu=" & CStr(Core.Doklady.Enums.Druhy.Dobropis) & _
                                            "             ) Result ", Database.Connection)

                HasDobropis = CBool(IIf(Val(cmd.ExecuteScalar & "") > 0, True, False))
                Database.Close(cmd)

            End Get
        End Property

        ''' <summary> 
        ''' Vraci informaci o tom zda je ma už nějaký storno pro daný doklad
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property HasStorno(ByVal ID As Integer) As Boolean
            Get

                ' Same counting query as HasDobropis, but the owning document must have
                ' StornoDoklad=1. Storno uses it to refuse a second cancellation, and Delete uses
                ' it to keep a cancelled document.
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM (" & _
                                            "  SELECT     DOKLADY_Polozky.ID_Doklad " & _
                                            " FROM       " & _
                                            "(SELECT * FROM DOKLADY_Polozky with (nolock) WHERE ID_Doklad_2=" & ID & ") DOKLADY_Polozky " & _
                                            "           LEFT JOIN " & _
                                            "           DOKLADY with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad" & _
                                            " WHERE      DOKLADY.StornoDoklad=1" & _
                                            "             ) Result ", Database.Connection)

                HasStorno = CBool(IIf(Val(cmd.ExecuteScalar & "") > 0, True, False))
                Database.Close(cmd)

            End Get
        End Property

        ''' <summary> 
        ''' Vraci ID dokladu, podle kterého byl storno doklad vystaven.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property StornoDocument_IDOrigin(ByVal ID As Integer) As Integer
            Get

                StornoDocument_IDOrigin = Nothing

                ' Reads the ID of the document a storno was created from; Copy writes it right
                ' after creating a storno. NULL or a missing row gives 0.
                Dim cmd As New SqlCommand("SELECT StornoDoklad_IDOrigin FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                StornoDocument_IDOrigin = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal value As Integer)

                ' Stores the origin link as a plain integer; no check is made that the value names
                ' an existing document.
                Dim cmd As New SqlCommand("UPDATE DOKLADY SET StornoDoklad_IDOrigin=" & CStr(value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property


        ''' <summary> 
        ''' Vraci informaci o tom zda je doklad uz vytisten na fiskalni tiskarnu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property TisknutoFM(ByVal ID As Integer) As Boolean

            Get
                TisknutoFM = Nothing

                ' Fiscal-printer flag from PrintedOnFiskal with the same Val parsing. Delete
                ' checks it before the plain Printed flag and stops when it is True.
                Dim cmd As New SqlCommand("SELECT PrintedOnFiskal FROM DOKLADY WHERE ID=" & CStr(ID), Database.Connection)
                TisknutoFM = CBool(IIf(Val(cmd.ExecuteScalar() & "") = 1, True, False))
                Database.Close(cmd)

            End Get
        End Property

        ''' <summary> 
        ''' Vraci id uživatele pro schvalování dokladu.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property IDApproving(ByVal ID As Integer) As Integer
            Get
                IDApproving = Nothing

                ' ID_Provereni holds an approval level. Open, Storno and Delete compare it with
                ' the current user's IDApproving and block when the document's value is higher;
                ' Create fills it from Partner.Approving of the customer. NULL or a missing row
                ' reads as 0.
                Dim cmd As New SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                IDApproving = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal Value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET ID_Provereni=" & CStr(Value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary>
        ''' Vraci ID dopravy dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property IDDoprava(ByVal ID As Integer) As Integer

            Get
                IDDoprava = Nothing

                ' Create writes ID_Doprava from Dopravy.Doprava.DopravakDopravniSluzbe applied to
                ' the transport and payment form, so the stored value is that call's result rather
                ' than the raw argument. NULL or a missing row reads as 0.
                Dim cmd As New SqlCommand("SELECT ID_Doprava FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                IDDoprava = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal Value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET ID_Doprava=" & CStr(Value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci informaci o tom zda se jedná o rozvozový doklad
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property Rozvoz(ByVal ID As Integer) As Boolean

            Get
                Rozvoz = Nothing

                ' Delivery flag stored as 1 or 0; NULL or a missing row reads as False.
                Dim cmd As New SqlCommand("SELECT Rozvoz FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                Rozvoz = CBool(IIf(Val(cmd.ExecuteScalar & "") = 1, True, False))

                Database.Close(cmd)

            End Get

            Set(ByVal value As Boolean)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET Rozvoz=" & CStr(IIf(value, 1, 0)) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property


        ''' <summary> 
        ''' Vraci id ridice ktery provede rozvoz.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property RozvozIDRidic(ByVal ID As Integer) As Integer
            Get
                RozvozIDRidic = Nothing

                ' Driver ID for the delivery, read and written independently of the Rozvoz flag;
                ' NULL or a missing row reads as 0.
                Dim cmd As New SqlCommand("SELECT Rozvoz_IDRidic FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                RozvozIDRidic = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal Value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET Rozvoz_IDRidic=" & CStr(Value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci informaci o tom zda je doklad zahranicni doklad, pro nastavovani pouzijeme proceduru pro prepocet dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property JeZahranicni(ByVal IDDoklad As Integer) As Boolean
            Get

                JeZahranicni = Nothing

                Dim dr As SqlDataReader = Nothing
                Dim cmd As New SqlCommand
                cmd.Connection = Database.Connection

                Try

                    cmd.CommandText = "SELECT ID_Mena, ID_Mena_Cizi" & _
                                        " FROM DOKLADY with (nolock) " & _
                                        " WHERE ID=" & CStr(IDDoklad)

                    dr = cmd.ExecuteReader

                    ' The document counts as foreign only when ID_Mena_Cizi is positive and
                    ' differs from ID_Mena: ID_Mena 1 with ID_Mena_Cizi 3 gives True, while 1 with
                    ' 1, or 1 with 0 or NULL, gives False. A missing row gives False, and after an
                    ' exception the initial False remains once the error is reported.
                    If dr.Read Then

                        'nezahranicni kdyz se mena rovna

                        If (Val("" & dr("ID_Mena")) <> Val("" & dr("ID_Mena_Cizi"))) And Val("" & dr("ID_Mena_Cizi")) > 0 Then
                            JeZahranicni = True
                        Else
                            JeZahranicni = False
                        End If

                    Else

                        JeZahranicni = False

                    End If

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(dr, cmd)
                End Try

            End Get

        End Property

        ''' <summary> 
        ''' Vraci hodnotu kurzu dokladu. Jestli není vraci 1. pro nastavení zvolte definovanou proceduru pro přepočet dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property Kurz(ByVal ID As Integer) As Double
            Get

                Dim dr As SqlDataReader = Nothing
                Dim cmd As New SqlCommand


                Try

                    ' Of the selected columns, only Kurz2 is used. Create stores the selling rate
                    ' there and its reciprocal in Kurz, so a KurzProdej of 25 is stored as Kurz2
                    ' 25 and Kurz 0.04. Database.cSysnum converts the text form of the column to a
                    ' number.
                    cmd.CommandText = "SELECT" & "     " & "Je_Zahranicni,Castka ,Castka_Cizi, ID_Mena,ID_Mena_Cizi,Kurz2 ,ID_TypDokladu, Castka_Zaloha, Castka_Zaloha_Cizi" & "" & _
                                    " FROM       " & "DOKLADY with (nolock) " & _
                                    " WHERE      ID=" & CStr(ID)
                    cmd.Connection = Database.Connection

                    dr = cmd.ExecuteReader

                    If dr.Read Then


                        Kurz = Database.cSysnum(CStr(dr("Kurz2") & ""))

                    Else
                        ' A missing row, and also any exception, yields 1, so a caller multiplying
                        ' an amount by this rate gets the amount unchanged rather than zero.
                        Kurz = 1

                    End If

                Catch ex As Exception

                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Kurz = 1
                Finally
                    Database.Close(dr, cmd)
                End Try

            End Get

        End Property

        ''' <summary> 
        ''' Vraci hodnotu kurzu dokladu pro ucely uctovani clenena pro DPH priznani. Jestli není vraci 1. pro nastavení zvolte definovanou proceduru pro přepočet dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property KurzDPH(ByVal ID As Integer) As Double
            Get

                Dim dr As SqlDataReader = Nothing
                Dim cmd As New SqlCommand

                Try

                    cmd.CommandText = "SELECT" & "     " & "Je_Zahranicni,Castka ,Castka_Cizi, ID_Mena,ID_Mena_Cizi,Kurz_Ucto2 ,ID_TypDokladu, Castka_Zaloha, Castka_Zaloha_Cizi" & "" & _
                                    " FROM       " & "DOKLADY with (nolock) " & _
                                    " WHERE      ID=" & CStr(ID)
                    cmd.Connection = Database.Connection

                    dr = cmd.ExecuteReader

                    If dr.Read Then

                        ' Same as Kurz but reads Kurz_Ucto2. Create fills it from the same
                        ' KurzProdej value as Kurz2, so at creation both hold the same number; a
                        ' missing row or an exception also gives 1.
                        KurzDPH = Database.cSysnum(CStr(dr("Kurz_Ucto2") & ""))

                    Else
                        KurzDPH = 1

                    End If

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    KurzDPH = 1
                Finally
                    Database.Close(dr, cmd)
                End Try

            End Get

        End Property

        ''' <summary> 
        ''' Vraci ID meny cizi, pokud neni nastavena vraci ID meny
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property IDMenaCizi(ByVal ID As Integer) As Integer
            Get

                Dim dr As SqlDataReader = Nothing
                Dim cmd As New SqlCommand

                Try

                    cmd.CommandText = "SELECT" & "     " & "Je_Zahranicni,Castka ,Castka_Cizi, ID_Mena,ID_Mena_Cizi,Kurz ,ID_TypDokladu, Castka_Zaloha, Castka_Zaloha_Cizi" & "" & _
                                      " FROM       " & "DOKLADY with (nolock) " & _
                                    " WHERE      ID=" & CStr(ID)
                    cmd.Connection = Database.Connection

                    dr = cmd.ExecuteReader

                    If dr.Read Then

                        ' Returns ID_Mena_Cizi when it is positive, otherwise ID_Mena:
                        ' ID_Mena_Cizi 3 gives 3, while ID_Mena_Cizi 0 or NULL with ID_Mena 1
                        ' gives 1.
                        IDMenaCizi = CInt(IIf(Val("" & dr("ID_Mena_Cizi")) > 0, Val("" & dr("ID_Mena_Cizi")), Val("" & dr("ID_Mena"))))

                    Else
                        ' A missing row and an exception both give -1, which callers must tell
                        ' apart from a real currency ID.
                        IDMenaCizi = -1

                    End If

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    IDMenaCizi = -1
                Finally
                    Database.Close(dr, cmd)
                End Try

            End Get

        End Property

        ''' <summary> 
        ''' Vraci typ ceny vcetne DPH, bez DPH atd.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property TypCeny(ByVal IDDoklad As Integer) As Core.Doklady.Enums.TypCeny
            Get

                ' The stored ID_TypCeny is parsed with Val and cast to the enum, so NULL or a
                ' missing row becomes the enum value 0.
                Dim cmd As New SqlCommand("SELECT ID_TypCeny FROM DOKLADY with (nolock) WHERE ID=" & CStr(IDDoklad), Database.Connection)

                TypCeny = Nothing
                TypCeny = CType(Val(cmd.ExecuteScalar & ""), Core.Doklady.Enums.TypCeny)

                Database.Close(cmd)

                If (TypCeny = Core.Doklady.Enums.TypCeny.VcetneDPH) Then
                    TypCeny = Core.Doklady.Enums.TypCeny.VcetneDPH
                End If

            End Get

            Set(ByVal Value As Core.Doklady.Enums.TypCeny)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET ID_TypCeny=" & CStr(Value) & "  WHERE ID=" & CStr(IDDoklad), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set

        End Property

        ''' <summary> 
        ''' Vraci ID typu uhrady
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property IDPaymentType(ByVal ID As Integer) As Integer

            Get
                IDPaymentType = Nothing

                ' Reads and writes the id_formauhrady column directly; NULL or a missing row reads
                ' as 0.
                Dim cmd As New SqlCommand("SELECT id_formauhrady FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                IDPaymentType = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal Value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET id_formauhrady=" & CStr(Value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci informaci o tom zda je doklad uz vytisten.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property Tisknuto(ByVal ID As Integer) As Boolean
            Get
                Tisknuto = Nothing

                ' Printed flag stored as 1 or 0. Delete stops on a printed document after the
                ' fiscal-print check.
                Dim cmd As New SqlCommand("SELECT Printed FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                Tisknuto = CBool(IIf(Val(cmd.ExecuteScalar & "") = 1, True, False))

                Database.Close(cmd)

            End Get

            Set(ByVal value As Boolean)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET Printed=" & CStr(IIf(value, 1, 0)) & "  WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci datum povinnosti zdanitelneho plneni
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property DUZP(ByVal ID As Integer) As Date
            Get

                ' Create sets Datum_ZdanPlneni to GetDate(). As with DatumSplatnost, a NULL value
                ' makes CDate throw to the caller, and a missing row gives the default Date.
                Dim cmd As New SqlCommand("SELECT Datum_ZdanPlneni FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                DUZP = CDate(cmd.ExecuteScalar)

                Database.Close(cmd)

            End Get

            Set(ByVal value As Date)

                ' The setter reports a failure to the Events log or a message box and then
                ' continues, so the caller gets no signal that the date was not written.
                Try
                    Dim cmd As New SqlCommand("UPDATE DOKLADY SET Datum_ZdanPlneni=" & Database.cSQLDat(value) & "  WHERE ID=" & CStr(ID), Database.Connection)
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try

            End Set
        End Property


        ''' <summary> 
        ''' Vraci číslo dokladu z ID dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property CisloDokladu(ByVal ID As Integer) As String
            Get

                ' Returns the number trimmed; a missing row or NULL gives an empty string. Copy
                ' appends -S to this value when numbering a storno.
                Dim cmd As New SqlCommand("SELECT Cislo_Dokladu FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                CisloDokladu = Trim(CStr(cmd.ExecuteScalar & ""))

                Database.Close(cmd)

            End Get
        End Property

        ''' <summary> 
        ''' Vraci ID dokladu z čísla
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property IDDokladu(ByVal CisloDokladu As Integer) As String
            Get

                ' The integer argument is converted to text and compared with Cislo_Dokladu as a
                ' string, so only stored numbers made of that exact digit text can match. The
                ' result is the ID as trimmed text, empty when nothing matches; with several
                ' matches ExecuteScalar takes the first row returned.
                Dim cmd As New SqlCommand("SELECT ID FROM DOKLADY with (nolock) WHERE Cislo_Dokladu= '" & CStr(CisloDokladu) & "' ", Database.Connection)

                IDDokladu = Trim(CStr(cmd.ExecuteScalar & ""))

                Database.Close(cmd)

            End Get
        End Property

        ''' <summary> 
        ''' Vraci ID odberatele ktery je v informaci o dokladu, vazba dokladu na uzivatele
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property IDOdberatel(ByVal ID As Integer) As Integer
            Get
                IDOdberatel = Nothing

                ' The customer is stored in ID_Kontakt. Create writes the same partner into
                ' ID_Objednatel too, but this setter changes only ID_Kontakt.
                Dim cmd As New SqlCommand("SELECT ID_Kontakt FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)

                IDOdberatel = CType(Val(cmd.ExecuteScalar & ""), Integer)

                Database.Close(cmd)

            End Get

            Set(ByVal value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET ID_Kontakt=" & CStr(value) & " WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci ID prijemce v dokladu
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property IDPrijemce(ByVal ID As Integer) As Integer
            Get
                IDPrijemce = Nothing

                ' Recipient ID from ID_Prijemce; Copy reads it so the new document gets the same
                ' recipient as its source.
                Dim cmd As New SqlCommand("SELECT ID_Prijemce FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)
                IDPrijemce = CType(Val(cmd.ExecuteScalar & ""), Integer)
                Database.Close(cmd)

            End Get

            Set(ByVal value As Integer)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET ID_Prijemce=" & CStr(value) & " WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary> 
        ''' Vraci informaci o tom zda jsou na obchodnim dokladu pocitany bonusove body.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property BonusPointsEnabled(ByVal ID As Integer) As Boolean
            Get
                BonusPointsEnabled = Nothing

                ' Create sets this from SettingForBonusovyProgram.PouzivatBonusovyProgram, so a
                ' later change to that setting does not alter existing documents.
                Dim cmd As New SqlCommand("SELECT BonusPointsEnabled FROM DOKLADY with (nolock) WHERE ID=" & CStr(ID), Database.Connection)
                BonusPointsEnabled = CBool(IIf(Val(cmd.ExecuteScalar & "") = 1, True, False))
                Database.Close(cmd)
            End Get

            Set(ByVal Value As Boolean)

                Dim cmd As New SqlCommand("UPDATE DOKLADY SET BonusPointsEnabled=" & CStr(IIf(Value, 1, 0)) & " WHERE ID=" & CStr(ID), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            End Set
        End Property

        ''' <summary>
        ''' Stores on the document the customer's outstanding debts and available bonus points, each
        ''' only when its setting is on; a value whose setting is off is written as 0. The row in
        ''' DOKLADY_CustomInfo is found by ID_Doklad or given a new ID, then updated. Any exception
        ''' ends the routine silently, so a failed snapshot does not stop the caller.
        ''' </summary>
        Public Shared Sub UlozitDoDokladuAktualniStavPohledavekaBonusovychBodu(ByVal IDDoklad As Integer)

            Try

                Dim Debst As Double = 0
                Dim DebstDL As Double = 0
                Dim BonusPoints As Double = 0

                'Pokud je zapnute ukladani aktualniho stavu pohledavek
                'Celkova suma pohledavek

                If SettingForDokladyFakturace.UkladatDoDokladuAktualniStavPohledavek Then
                    ' Debst adds debts after and before the document, for example 300 + 200 = 500,
                    ' while DebstDL takes the separate DebstWOInvoice figure. StavKreditu receives
                    ' the customer from IDOdberatel, this document and -1.
                    Dim CreditInfo As Partneri.PartnerCreditInfo = Core.NETCore.Partneri.Kredit.StavKreditu(CInt(Val(IDOdberatel(IDDoklad))), IDDoklad, -1)
                    Debst = CreditInfo.DebtsAfter + CreditInfo.DebtsBefore
                    DebstDL = CreditInfo.DebstWOInvoice
                End If

                'Konečný bonusovy stav

                If SettingForDokladyFakturace.UkladatDoDokladuAktualniStavBonusovychBodu Then
                    BonusPoints = BonusSystem.BonusPoints.AvailablePoints(CInt(Val(IDOdberatel(IDDoklad))))
                End If

                'Hledani prislusneho zaznamu
                Dim MasterID As Integer = -1

                ' An existing CustomInfo row is reused by its ID; otherwise Database.NewID
                ' supplies one. The UPDATE below then sets ID_Doklad and the three values, and it
                ' takes effect only if a row with that ID exists.
                Dim cmd As New SqlCommand("SELECT ID FROM DOKLADY_CustomInfo WHERE ID_Doklad =" & IDDoklad, Database.Connection)
                Dim dr As SqlDataReader = cmd.ExecuteReader

                If dr.Read Then
                    MasterID = CInt(Val(dr("ID") & ""))
                Else
                    MasterID = Database.NewID("DOKLADY_CustomInfo")
                End If

                Database.Close(dr, cmd)

                cmd = New SqlCommand("UPDATE DOKLADY_CustomInfo SET ID_Doklad=" & IDDoklad & _
                ", PohledavkyFA=" & Database.cSQLnum(Debst) & _
                ",PohledavkyDL=" & Database.cSQLnum(DebstDL) & _
                ",BonusoveBody=" & Database.cSQLnum(BonusPoints) & _
                " WHERE ID=" & CStr(MasterID), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch

                'nedelat nic, jde jen o vypln informace o stavu

            End Try

        End Sub

#End Region

#Region "VYSKLADNENI/PRIJMUTI"

        Public Shared ReadOnly Property ZapsanoNaSklad(ByVal ID As Integer) As Boolean

            Get

                ' Counts items flagged for stock (PrijmoutNaSklad=1) that are not yet recorded
                ' (PrijmutoNaSklad=0), with NULL treated as 0 in both. Any such item gives False;
                ' a document with no items, or with none pending, gives True.
                Dim cmd As New SqlCommand("SELECT Count(ID) as cid FROM DOKLADY_Polozky with (nolock) WHERE isnull(PrijmoutNaSklad,0)=1 and isnull(PrijmutoNaSklad,0)=0 AND ID_Doklad=" & CStr(ID), Database.Connection)

                If Val(cmd.ExecuteScalar & "") > 0 Then

                    ZapsanoNaSklad = False
                Else
                    ZapsanoNaSklad = True
                End If

                Database.Close(cmd)

            End Get

        End Property

        ''' <summary> 
        ''' Procedura zajistuje vyskladneni dokladu.
        ''' </summary>
        ''' <param name="ID">ID Dokladu</param>
        ''' <param name="ItemsDialog">Argument nastavuje zda se ma zobrazit dialog s polozkami.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ZapsatNaSklad(ByVal ID As Integer, ByVal ItemsDialog As Boolean) As Boolean

            ' A document in a locked accounting period is refused before anything else. A document
            ' with nothing pending returns True without calling Vydejka; otherwise
            ' Vydejka.DokladDoVydejky does the issue with ItemsDialog passed through. Errors are
            ' shown with Err.Description and return False.
            If Core.Periody.Overovani.Uzamceno(ID) Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2469#>"), MsgBoxStyle.Information)
                Return False
            End If

            Try

                If Not ZapsanoNaSklad(ID) Then

                    Return Vydejka.DokladDoVydejky(ID, ItemsDialog)

                Else
                    Return True
                End If

            Catch
                MsgBox(Translator.LocalizedStringByKey("<LS:2470#>") & Err.Description, MsgBoxStyle.Exclamation)
                Return False
            End Try

        End Function

#End Region

#Region "PREDCHOZICI"

        ''' <summary>
        ''' Shortest overload. It allocates a new ID, takes the payment form from the partner's
        ''' default through Partner.FormaUhrady, and passes -1 as transport and True as
        ''' UlozitTrvale, so an empty number gets a final number from the series. Copy and
        ''' CreatePenaltyInvoice use this one.
        ''' </summary>
        Public Shared Function Create(ByVal Druh As Core.Doklady.Enums.Druhy, ByVal IDPartner As Integer, ByVal IDPrijemce As Integer, ByVal StornoDoklad As Boolean, ByVal CisloDokladu As String) As Integer
            Return Create(Database.NewID("DOKLADY"), Druh, IDPartner, IDPrijemce, CType(Partner.FormaUhrady(IDPartner), Core.Doklady.Enums.FormaUhrady), -1, True, StornoDoklad, CisloDokladu)
        End Function

        ''' <summary>
        ''' Allocates the ID with Database.NewID and forwards every other argument unchanged.
        ''' </summary>
        Public Shared Function Create(ByVal Druh As Core.Doklady.Enums.Druhy, ByVal IDPartner As Integer, ByVal IDPrijemce As Integer, ByVal IDFormaUhrady As Core.Doklady.Enums.FormaUhrady, ByVal IDDoprava As Integer, ByVal UlozitTrvale As Boolean, ByVal StornoDoklad As Boolean, ByVal CisloDokladu As String) As Integer
            Return Create(Database.NewID("DOKLADY"), Druh, IDPartner, IDPrijemce, IDFormaUhrady, IDDoprava, UlozitTrvale, StornoDoklad, CisloDokladu)
        End Function

        ''' <summary>
        ''' Same as the previous overload with UlozitTrvale fixed to True.
        ''' </summary>
        Public Shared Function Create(ByVal Druh As Core.Doklady.Enums.Druhy, ByVal IDPartner As Integer, ByVal IDPrijemce As Integer, ByVal IDFormaUhrady As Core.Doklady.Enums.FormaUhrady, ByVal IDDoprava As Integer, ByVal StornoDoklad As Boolean, ByVal CisloDokladu As String) As Integer
            Return Create(Database.NewID("DOKLADY"), Druh, IDPartner, IDPrijemce, IDFormaUhrady, IDDoprava, True, StornoDoklad, CisloDokladu)
        End Function

        ''' <summary>
        ''' Vytvari novy doklad podle jeho druhu, odberatele, prijemce atd. a vrací jeho nove ID, v pripade, ze doslo k chybe vraci -1
        ''' </summary>
        ''' <param name="ID">ID dokladu</param>
        ''' <param name="DruhDokladu">Druh dokladu</param>
        ''' <param name="IDPartner">Id partnera</param>
        ''' <param name="IDPrijemce">ID prijemce</param>
        ''' <param name="IDFormaUhrady">Forma uhrady dokladu</param>
        ''' <param name="IDDoprava">Forma dopravy dokladu</param>
        ''' <param name="UlozitTrvale">Nastaveni cisla dokladu zda se ma pridelit konecne</param>
        ''' <param name="StornoDoklad">True pokud se jedna o doklad storno</param>
        ''' <param name="CisloDokladu">Cislo dokladu, pokud se nastavi na "" prideli se cislo z ciselne rady</param>
        ''' <returns>Vraci ID noveho dokladu, pokud nedoslo k chybe jinak vraci -1</returns>
        ''' <remarks></remarks>
        Public Shared Function Create(ByVal ID As Integer, _
                                      ByVal DruhDokladu As Core.Doklady.Enums.Druhy, _
                                      ByVal IDPartner As Integer, _
                                      ByVal IDPrijemce As Integer, _
                                      ByVal IDFormaUhrady As Core.Doklady.Enums.FormaUhrady, _
                                      ByVal IDDoprava As Integer, _
                                      ByVal UlozitTrvale As Boolean, _
                                      ByVal StornoDoklad As Boolean, _
                                      ByVal CisloDokladu As String) As Integer

            ' Create never inserts. It writes every column with UPDATE ... WHERE ID, so the ID
            ' must already identify a DOKLADY row; the overloads take it from Database.NewID.
            ' Steps run in order: number, price type, currency and rate, due date, the main
            ' UPDATE, then the three snapshot imports. Any exception here is reported and returns
            ' -1, while the imports report their own errors and do not make Create fail.
            Try

                Dim Currency As Integer
                Dim Druh As String
                Dim cmd As SqlCommand
                Dim KonecnaSplatnost As Date
                Dim kTypCeny As Core.Doklady.Enums.TypCeny
                Dim KurzDoklad As Double
                Dim KurzDohodnuty As Double
                Dim Zahraniční As Boolean

                'Hledani doplneni cisla dokladu

                Druh = CisloDokladu

                ' An empty CisloDokladu asks for a number from a series chosen by the partner's
                ' region (domestic or not), by UlozitTrvale (temporary CislenaRada_Docasna or
                ' final CislenaRada_Konecna) and by kind. For example, a domestic Faktura with
                ' UlozitTrvale True takes the next final number of the issued-invoice series.
                ' Kinds with no case keep the empty number; a non-empty CisloDokladu is used as
                ' given.
                If CisloDokladu.Length = 0 Then
                    With Partner.Region(IDPartner)
                        Select Case .IDRegion
                            Case Region.Regions.Tuzemsko

                                If UlozitTrvale = False Then

                                    Select Case DruhDokladu

                                        Case Core.Doklady.Enums.Druhy.Faktura
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Faktura_Vydana)

                                        Case Core.Doklady.Enums.Druhy.Faktura_Zalohova
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.Vydana_ZalohovaFaktura)

                                        Case Core.Doklady.Enums.Druhy.Paragon
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Paragon_Vydany)

                                        Case Core.Doklady.Enums.Druhy.Dobropis
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Dobropis_Vydany)

                                        Case Else

                                    End Select

                                ElseIf UlozitTrvale = True Then

                                    Select Case DruhDokladu

                                        Case Core.Doklady.Enums.Druhy.Faktura
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Faktura_Vydana)

                                        Case Core.Doklady.Enums.Druhy.Faktura_Zalohova
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Vydana_ZalohovaFaktura)

                                        Case Core.Doklady.Enums.Druhy.Paragon
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Paragon_Vydany)

                                        Case Core.Doklady.Enums.Druhy.Dobropis
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Dobropis_Vydany)


                                    End Select

                                End If


                            Case Else

                                ' Every region other than Tuzemsko uses the _Zahranicni series for
                                ' the same four kinds.
                                If UlozitTrvale = False Then

                                    Select Case DruhDokladu

                                        Case Core.Doklady.Enums.Druhy.Faktura
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Faktura_Vydana_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Faktura_Zalohova
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.Vydana_ZalohovaFaktura_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Paragon
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Paragon_Vydany_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Dobropis
                                            Druh = CoreOld.CislenaRada_Docasna(CoreOld.enums_DokladyDruhy.doklad_Dobropis_Vydany_Zahranicni)

                                        Case Else

                                    End Select

                                ElseIf UlozitTrvale = True Then

                                    Select Case DruhDokladu

                                        Case Core.Doklady.Enums.Druhy.Faktura
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Faktura_Vydana_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Faktura_Zalohova
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Vydana_ZalohovaFaktura_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Paragon
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Paragon_Vydany_Zahranicni)

                                        Case Core.Doklady.Enums.Druhy.Dobropis
                                            Druh = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Dobropis_Vydany_Zahranicni)

                                        Case Else

                                    End Select

                                End If

                        End Select

                    End With

                End If

                'zjisteni defaultniho nastaveni dokladu

                kTypCeny = Core.Doklady.Enums.TypCeny.VcetneDPH

                ' Prices default to including VAT. Only invoices and credit notes can switch to
                ' BezDPH, and only when the partner is outside Tuzemsko, is a VAT payer, and the
                ' recipient is also outside Tuzemsko. Example: a foreign VAT-paying partner with a
                ' domestic recipient keeps VcetneDPH.
                Select Case DruhDokladu

                    Case Core.Doklady.Enums.Druhy.Faktura, Core.Doklady.Enums.Druhy.Dobropis

                        With Partner.Region(IDPartner)

                            If .IDRegion <> Region.Regions.Tuzemsko Then

                                If Core.NETCore.Partneri.Partner.PlatceDPH(IDPartner) Then

                                    If Partner.Region(IDPrijemce).IDRegion <> Region.Regions.Tuzemsko Then
                                        kTypCeny = Core.Doklady.Enums.TypCeny.BezDPH
                                    End If

                                Else
                                    'jako konecny spotrebitel ma vse s dph
                                End If

                            Else
                                'pokud jedeme v tuzemsku
                            End If

                        End With

                    Case Else
                        'pokud je to jiny druh dokladu, nastavuju s DPH
                        kTypCeny = Core.Doklady.Enums.TypCeny.VcetneDPH

                End Select

                Currency = WorldRegions.Currency.MainCurrency.ID

                KurzDoklad = 1
                KurzDohodnuty = 1

                'Jedna-li se o zahranicni doklad

                Zahraniční = False

                ' The document currency is the partner's currency. When it differs from
                ' HlavniObchodniMena the document is marked foreign and both rates take the
                ' current KurzProdej for that currency; otherwise both stay 1. The UPDATE stores
                ' each rate and its reciprocal, so KurzProdej 25 gives Kurz2 and Kurz_Ucto2 25,
                ' and Kurz and Kurz_Ucto 0.04.
                Currency = Partner.IDCurrency(IDPartner)

                If Partner.IDCurrency(IDPartner) <> Core.Setting.SettingForMenaKurz.HlavniObchodniMena Then
                    Zahraniční = True
                    Dim Rate As ExchangeRates.ExchnageRate = ExchangeRates.GetExchnageRate(Currency)
                    KurzDoklad = Rate.KurzProdej
                    KurzDohodnuty = Rate.KurzProdej
                End If

                'Doklad hotove nema mnoho moznosti

                If DruhDokladu = Core.Doklady.Enums.Druhy.Paragon Then IDFormaUhrady = Core.Doklady.Enums.FormaUhrady.Hotove

                ' Due date depends on payment form and kind. Cash gives now + 4 days for invoices
                ' and credit notes and now for receipts. Transfer uses the partner-specific
                ' Splatnost for invoices, the general Splatnost for credit notes and now for
                ' receipts. Receipts are switched to cash just above. Any other combination, such
                ' as a Faktura_Zalohova, leaves KonecnaSplatnost at the default Date value.
                Select Case IDFormaUhrady

                    Case Core.Doklady.Enums.FormaUhrady.Hotove

                        Select Case DruhDokladu

                            Case Core.Doklady.Enums.Druhy.Faktura

                                KonecnaSplatnost = Now.AddDays(4)

                            Case Core.Doklady.Enums.Druhy.Paragon

                                KonecnaSplatnost = Now

                            Case Core.Doklady.Enums.Druhy.Dobropis

                                KonecnaSplatnost = Now.AddDays(4)

                        End Select

                    Case Core.Doklady.Enums.FormaUhrady.Prevodem

                        Select Case DruhDokladu

                            Case Core.Doklady.Enums.Druhy.Faktura

                                KonecnaSplatnost = Now.AddDays(Core.Setting.SettingForDokladyFakturace.Splatnost(IDPartner))

                            Case Core.Doklady.Enums.Druhy.Paragon

                                KonecnaSplatnost = Now

                            Case Core.Doklady.Enums.Druhy.Dobropis

                                KonecnaSplatnost = Now.AddDays(Core.Setting.SettingForDokladyFakturace.Splatnost)

                        End Select

                End Select

                'vlastni vytvoreni

                cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET    " & _
                "Cislo_Dokladu=@Cislo_Dokladu, " & _
                "           " & "ID_Kontakt=" & IDPartner & ", " & _
                "           " & "ID_Objednatel=" & IDPartner & ", " & _
                "           " & "ID_Prijemce=" & IDPrijemce & ", " & _
                "           " & "ID_TypDokladu=" & CStr(Core.Doklady.Enums.Typy.Vydany) & ", " & _
                "           " & "ID_DruhDokladu=" & CStr(DruhDokladu) & ", " & _
                "           " & "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " & _
                "           " & "ID_Doprava=" & Dopravy.Doprava.DopravakDopravniSluzbe(IDDoprava, CType(IDFormaUhrady, Core.Enums.FormyUhrady)) & ", " & _
                "           " & "ID_Provereni=" & Partner.Approving(IDPartner) & ", " & _
                "           " & "ID_FormaUhrady=" & IIf(DruhDokladu <> Core.Doklady.Enums.Druhy.Paragon, df.DOKLADY_ZpusobPlatby(CType(IDFormaUhrady, Core.Enums.FormyUhrady), IDDoprava), df.DOKLADY_ZpusobPlatby(Core.Enums.FormyUhrady.Uhrada_Hotove, IDDoprava)) & ", " & _
                "           " & "VariabilniSymbol=" & Val(df.STRING_ExtractNumbers(Druh, False)) & ", " & _
                "           " & "Datum_Vytvoreni=GetDate(), " & _
                "           " & "ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad & ", " & _
                "           " & "ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ", " & _
                "           " & "Datum=GetDate(), " & _
                "           " & "Datum_ZdanPlneni=GetDate(), " & _
                "           " & "Datum_Splatnost=" & Database.cSQLDat(KonecnaSplatnost) & ", " & _
                "           " & "ID_Mena=" & Core.Setting.SettingForMenaKurz.HlavniObchodniMena & ", " & _
                "           " & "ID_Mena_Cizi=" & Currency & ", " & _
                "           " & "ID_TypCeny=" & kTypCeny & ", " & _
                "           " & "UCT_Mesic=Month(GetDate()), " & _
                "           " & "UCT_Rok=Year(GetDate()), " & _
                "           " & "Zaokrouhleni_Styl=" & Core.Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(Currency) & ", " & _
                "           " & "Zaokrouhleni_Typ=" & Core.Setting.SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky_Typ(Currency) & ", " & _
                "           " & "Kurz=" & Database.cSQLnum(1 / KurzDoklad) & " , " & _
                "           " & "Kurz_Ucto=" & Database.cSQLnum(1 / KurzDohodnuty) & " ,  " & _
                "           " & "Kurz2=" & Database.cSQLnum(KurzDoklad) & " , " & _
                "           " & "Kurz_Ucto2=" & Database.cSQLnum(KurzDohodnuty) & " ,  " & _
                "           " & "Je_Zahranicni=" & IIf(Zahraniční, 1, 0) & ", " & _
                "           " & "Mena=@Mena, " & _
                "           " & "StornoDoklad=" & IIf(StornoDoklad = True, 1, 0) & ", " & _
                "           " & "BonusPointsEnabled=" & IIf(Core.Setting.SettingForBonusovyProgram.PouzivatBonusovyProgram, 1, 0) & " " & _
                "FROM       DOKLADY " & _
                "WHERE      ID=" & ID, Database.Connection)

                ' Only the number and the currency code are sent as parameters; every other value
                ' is formatted into the statement text. ID_FormaUhrady uses Uhrada_Hotove for
                ' receipts, and VariabilniSymbol is Val of df.STRING_ExtractNumbers applied to the
                ' chosen number.
                cmd.Parameters.AddWithValue("@Cislo_Dokladu", Druh & "")
                cmd.Parameters.AddWithValue("@Mena", WorldRegions.Currency.Currency(Core.Setting.SettingForMenaKurz.HlavniObchodniMena).Zkratka & "")

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

                'Import informaci o dodavateli

                ImportInfoDodavatel(ID, Core.NETCore.Partneri.Partner.IDCurrency(IDPartner))

                'Ulozeni identifikacnich udaju odberatele

                ImportInfoOdberatel(ID, IDPartner, Core.NETCore.Partneri.Partner.IDCurrency(IDPartner))


                'Ulozeni informaci o prijemci

                ImportInfoPrijemce(ID, IDPrijemce, Core.NETCore.Partneri.Partner.IDCurrency(IDPartner))

                'Vyhodnoceni

                Return ID


            Catch ex As Exception

                ' Returning -1 lets callers such as Copy tell failure apart by testing Doc > 0.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function


        ''' <summary>
        ''' Builds a penalty invoice for late payments of a paid source invoice. It requires
        ''' permission 346, a source in the Uhrazeno state and, optionally, a percentage from a
        ''' dialog, then creates a Faktura to the source's customer as both partner and recipient,
        ''' with a final series number. It returns the new ID, or -1 when refused, cancelled or
        ''' failed.
        ''' </summary>
        Public Shared Function CreatePenaltyInvoice(ByVal IDSourceInvoice As Integer, ByVal ShowPercentDialog As Boolean) As Integer

            If Not Core.Uzivatele.Opravneni.OveritOpravneni(346) Then Return -1

            If (UniversalController.Castka(IDSourceInvoice).Uhrada <> UniversalController.StavDokladu.Uhrazeno) Then
                MsgBox("Penalizační fakturu lze k faktuře vystavit pouze pokud je uhrazena.", MsgBoxStyle.Information)
                Return -1
            End If

            Try

                Dim Cislo As String
                Dim Cnt As Integer
                Dim Doc As Integer
                Dim IDOdberatel As Integer
                Dim PayList As UniversalController.PaymentList
                Dim Penalty As Double = SettingForBankaPokladnaUhrady.PenaltyValue

                ' The dialog starts at SettingForBankaPokladnaUhrady.PenaltyValue, and cancelling
                ' returns -1 before any document is created. Without the dialog the setting value
                ' is used directly.
                If ShowPercentDialog Then

                    Dim frm As New frmGetPenaltyPercent
                    frm.nmProcenta.Value = Penalty

                    If frm.ShowDialog() = DialogResult.OK Then
                        Penalty = CDbl(frm.nmProcenta.Value)
                    Else
                        Return -1
                    End If

                End If

                IDOdberatel = Doklad.IDOdberatel(IDSourceInvoice)
                Cislo = CisloDokladu(IDSourceInvoice)

                Doc = Create(Core.Doklady.Enums.Druhy.Faktura, IDOdberatel, IDOdberatel, False, "")

                PayList = UniversalController.PaymentInfo(IDSourceInvoice)

                With PayList

                    ' Adds one text item per payment made after its due date. The per-day amount
                    ' is ValueToPay / 100 * Penalty: a payment of 1000 with Penalty 0.05 gives
                    ' 0.50 per day, and 10 days late gives text showing 0.50 x 10 while passing 10
                    ' and 0.5 to CreateItemOutText. Payments with DaysAfterPaymentDate of 0 or
                    ' less add nothing, so the invoice can end up with no items.
                    For Cnt = 1 To .Count
                        If .Item(Cnt).DaysAfterPaymentDate > 0 Then
                            With .Item(Cnt)
                                Core.NETCore.Doklady.Vydane.Polozka.CreateItemOutText(Doc, Translator.LocalizedStringByKey("<LS:2471#>") & Cislo & " (" & Format(.ValueToPay / 100 * Penalty, "# ### ##0.00") & " x " & CStr(.DaysAfterPaymentDate) & " - dny )", .DaysAfterPaymentDate, .ValueToPay / 100 * Penalty, True)
                            End With
                        End If
                    Next

                End With

                ' GetNew.Open runs the instance Open, with its permission and approval checks,
                ' before PrepocetDokladu recalculates the new document.
                GetNew.Open(Doc)


                Core.Doklady.Doklad.PrepocetDokladu(Doc)

                Return Doc

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try

        End Function

        ''' <summary>
        ''' Creates a document from an existing one. Permission 364 applies when creating a storno,
        ''' 346 otherwise. After the source checks, frmCopyDokladOptions picks the items. On OK a
        ''' document is created, checked items are copied (negated when Negate is True), totals are
        ''' recalculated and stock issue runs if its checkbox is ticked. A storno then gets its flag
        ''' and origin link. Returns the new ID, or -1 when refused or cancelled.
        ''' </summary>
        Public Shared Function Copy(ByVal SourceIDDoklad As Integer, ByVal Druh As Core.Doklady.Enums.Druhy, ByVal Negate As Boolean, ByVal StornoDoklad As Boolean, ByVal CopyItems As Boolean, ByVal OpenAfterCreate As Boolean, ByVal PrijmoutNaSklad As Boolean) As Integer


            If StornoDoklad Then
                If Not Core.Uzivatele.Opravneni.OveritOpravneni(364) Then Return -1
            Else
                If Not Core.Uzivatele.Opravneni.OveritOpravneni(346) Then Return -1
            End If

            'Pokud je zdrojovy doklad storno, nelze z nej kopirovat
            If StornoDocument(SourceIDDoklad) Then
                ' A source that is itself a storno cannot be copied at all; the three branches
                ' differ only in the message shown, for a requested storno, a requested credit
                ' note, or any other kind.
                If StornoDoklad Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2472#>"), MsgBoxStyle.Information)
                    Return -1
                Else
                    If Druh = Core.Doklady.Enums.Druhy.Dobropis Then
                        MsgBox(Translator.LocalizedStringByKey("<LS:2473#>"), MsgBoxStyle.Information)
                        Return -1
                    Else
                        MsgBox(Translator.LocalizedStringByKey("<LS:2474#>"), MsgBoxStyle.Information)
                        Return -1
                    End If

                End If

            Else

                ' For a source that is not a storno, a storno of a credit note is refused, and
                ' both branches below refuse a non-storno copy of a credit note. Together these
                ' refuse every copy whose source is of the Dobropis kind.
                If StornoDoklad Then
                    If UniversalController.Druh(SourceIDDoklad) = Core.Doklady.Enums.Druhy.Dobropis Then
                        MsgBox(Translator.LocalizedStringByKey("<LS:2475#>"), MsgBoxStyle.Information)
                        Return -1
                    End If
                Else
                    If (UniversalController.Druh(SourceIDDoklad) = Core.Doklady.Enums.Druhy.Dobropis) And (Druh = Core.Doklady.Enums.Druhy.Dobropis) Then
                        MsgBox(Translator.LocalizedStringByKey("<LS:2476#>"), MsgBoxStyle.Information)
                        Return -1
                    Else

                        If (UniversalController.Druh(SourceIDDoklad) = Core.Doklady.Enums.Druhy.Dobropis) And (Druh <> Core.Doklady.Enums.Druhy.Dobropis) Then
                            MsgBox(Translator.LocalizedStringByKey("<LS:2477#>"), MsgBoxStyle.Information)
                            Return -1
                        End If

                    End If

                End If

            End If

            'Pokud uz byl vytvoren storno doklad ke kopirovanemu dokladu
            If StornoDocumentSimple(SourceIDDoklad) Then
                ' StornoDocumentSimple reads Je_Storno, separate from the StornoDoklad flag
                ' checked above; a True value also blocks the copy.
                MsgBox(Translator.LocalizedStringByKey("<LS:2478#>"), MsgBoxStyle.Information)
                Return -1
            End If

            Dim frm As New frmCopyDokladOptions(SourceIDDoklad, frmCopyDokladOptions.CopyItemsSourceType.doklad, Negate, StornoDoklad, PrijmoutNaSklad)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                'Vytvori se novy doklad a napocitaji se polozky

                Dim Doc As Integer
                Dim CisloDokladu As String = ""
                Dim Cnt As Integer

                ' With StornoDokladyVeStandartniRadeDokladu off, a storno reuses the source number
                ' with -S appended, so FV100 becomes FV100-S. With it on, the next final number
                ' from the domestic series of the source's kind is taken. Other kinds, and copies
                ' that are not stornos, keep an empty number, so Create assigns one from the
                ' series of the new kind.
                If StornoDoklad Then

                    If Core.Setting.SettingForDokladyFakturace.StornoDokladyVeStandartniRadeDokladu = False Then

                        CisloDokladu = Doklad.CisloDokladu(SourceIDDoklad) & "-S"

                    Else

                        Select Case UniversalController.Druh(SourceIDDoklad)

                            Case Core.Doklady.Enums.Druhy.Faktura
                                CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Faktura_Vydana)

                            Case Core.Doklady.Enums.Druhy.Paragon
                                CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Paragon_Vydany)

                            Case Core.Doklady.Enums.Druhy.Dobropis
                                CisloDokladu = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Dobropis_Vydany)

                            Case Else

                        End Select

                    End If

                End If

                ' The new document takes the source's customer and recipient, but its payment form
                ' comes from the customer's current default through the short Create overload, not
                ' from the source document.
                Doc = Doklady.Vydane.Doklad.Create(Druh, IDOdberatel(SourceIDDoklad), IDPrijemce(SourceIDDoklad), StornoDoklad, CisloDokladu)

                If Doc > 0 Then

                    If CopyItems Then

                        ' Only rows checked in the dialog are copied, each identified by its ID
                        ' sub-item; 0 is passed as the last argument.
                        For Cnt = 0 To frm.lstItems.CheckedItems.Count - 1
                            Core.NETCore.Doklady.Vydane.Polozka.CopyItemOut(CInt(frm.lstItems.CheckedItems(Cnt).SubItems("ID").Value), Doc, Negate, 0)
                        Next

                    End If

                    Core.Doklady.Doklad.PrepocetDokladu(Doc)

                    ' Stock issue runs with ItemsDialog False, so no item dialog appears, and its
                    ' result is not used.
                    If frm.chkVyskladnit.Checked Then ZapsatNaSklad(Doc, False)

                End If

                ' The storno flag is written again after Create, and the origin link is stored so
                ' that StornoDocument_IDOrigin returns the source.
                If StornoDoklad Then
                    StornoDocument(Doc) = True
                    StornoDocument_IDOrigin(Doc) = SourceIDDoklad
                End If

                'Cheme-li otevrit novy doklad, ktery sme vytvorily
                If OpenAfterCreate Then UniversalController.Open(Doc)

                Return Doc
            Else

                Return -1

            End If

        End Function

        ''' <summary>
        ''' Removes a draft in one batch wrapped in BEGIN TRAN and COMMIT. The document row and its
        ''' bonus point records are deleted. Stock receipts, and items already received to stock
        ''' (PrijmutoNaSklad=1), are kept but detached by setting ID_Doklad to -1, and the remaining
        ''' items are deleted. Unlike Delete, no period, permission, approval or print checks are
        ''' made here.
        ''' </summary>
        Public Shared Sub DeleteConcept(ByVal ID As Integer)

            Dim cmd As SqlCommand

            cmd = New SqlCommand("BEGIN TRAN" & _
                                 " DELETE DOKLADY WHERE ID=" & ID & _
                                 " UPDATE DOKLADY_Prijemky SET ID_Doklad=-1 where ID_Doklad=" & ID & _
                                 " UPDATE DOKLADY_Polozky SET ID_Doklad=-1 where ID_Doklad=" & ID & " AND isnull(PrijmutoNaSklad,0)=1 " & _
                                 " DELETE SYSTEM_Kontakty_BonusPoints WHERE ID_Document=" & ID & _
                                 " DELETE SYSTEM_Kontakty_BonusPointsUsing WHERE ID_Document=" & ID & _
                                 " DELETE DOKLADY_Polozky WHERE ID_Doklad=" & ID & " AND isnull(PrijmutoNaSklad,0)=0 " & _
                                 " COMMIT ", Database.Connection)

            cmd.ExecuteNonQuery()
            Database.Close(cmd)

        End Sub

        ''' <summary>
        ''' Deletes a document and all dependent rows. The checks run in order: locked period,
        ''' permission 348, approval level, fiscal print, print, existing storno, existing credit
        ''' note; each refusal shows a message and leaves the data untouched. On success the
        ''' transaction commits and True is returned.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean

            Dim cmd As SqlCommand = Nothing
            Dim cn As SqlConnection = Database.Connection

            ' The transaction is started on Database.Connection before the checks, and the delete
            ' command is bound to it, so the nine DELETE statements commit or roll back together.
            Dim tran As SqlTransaction = cn.BeginTransaction

            Try

                If Core.Periody.Overovani.Uzamceno(ID) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2479#>"), MsgBoxStyle.Information)
                    Return Nothing
                End If

                If Not Core.Uzivatele.Opravneni.OveritOpravneni(348) Then Return Nothing

                If IDApproving(ID) > CurrentConnection.mdCurrent.User.IDApproving Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2480#>"), MsgBoxStyle.Information)
                    Return Nothing
                End If

                If TisknutoFM(ID) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2481#>"), MsgBoxStyle.Information)
                    Return True
                End If

                If Tisknuto(ID) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2482#>"), MsgBoxStyle.Information)
                    Return True
                End If

                If HasStorno(ID) = True Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2483#>"), MsgBoxStyle.Information)
                    Return False
                End If

                If HasDobropis(ID) = True Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2484#>"), MsgBoxStyle.Information)
                    Return False
                End If

                ' Dependent tables are cleared first and DOKLADY last. Unlike DeleteConcept, items
                ' and receipts recorded to stock are deleted here rather than detached.
                cmd = New SqlCommand(" DELETE DOKLADY_Polozky WHERE ID_Doklad=" & CStr(ID) & "  " & _
                                        "DELETE DOKLADY_Prijemky WHERE ID_Doklad=" & CStr(ID) & _
                                        " DELETE DOKLADY_Uhrady Where ID_Doklad=" & CStr(ID) & _
                                        " DELETE DOKLADY_DPH Where ID_Doklad=" & CStr(ID) & _
                                        " DELETE DOKLADY_VAZBY_Zalohy Where ID_Doklad=" & CStr(ID) & _
                                        " DELETE DOKLADY_VAZBY_DodaciListy Where ID_Doklad=" & CStr(ID) & _
                                        " DELETE SYSTEM_Kontakty_BonusPoints WHERE ID_Document=" & CStr(ID) & _
                                        " DELETE SYSTEM_Kontakty_BonusPointsUsing WHERE ID_Document=" & CStr(ID) & _
                                        " DELETE DOKLADY WHERE ID=" & CStr(ID) & " ", cn, tran)

                cmd.ExecuteNonQuery()

                tran.Commit()

                Return True

            Catch ex As Exception

                ' A failure rolls back every delete in the batch, so the document and its
                ' dependent rows stay as they were, and the error text is shown.
                tran.Rollback()
                MsgBox(Translator.LocalizedStringByKey("<LS:2485#>") & vbCrLf & vbCrLf & Translator.LocalizedStringByKey("<LS:2486#>") & ex.Message, MsgBoxStyle.Exclamation)
                Return Nothing

            Finally

                Database.Close(cmd)

            End Try

        End Function

#End Region

#Region "IMPORT ULOŽENI AKTUALNICH INFO"

        ''' <summary>
        ''' Copies the company's own address, registration numbers and contacts from
        ''' SettingForProvozovnyStrediskaSklady.AdresaSidla, plus the bank account set for the given
        ''' currency, into the DOD columns of the document, so later changes to the settings do not
        ''' alter documents already written. Each value goes through Database.CorrectSQLString with
        ''' a column-specific length. Errors are reported and not rethrown.
        ''' </summary>
        Public Shared Sub ImportInfoDodavatel(ByVal ID As Integer, ByVal IDMena As Integer)

            Dim cmd As SqlCommand

            Try

                With Core.Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla

                    cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET        " & "Adresa_DOD_Nazev='" & _
                    Database.CorrectSQLString(.Nazev, 140) & "',        " & "Adresa_DOD_Ulice='" & _
                    Database.CorrectSQLString(.AdrUlice, 100) & "',        " & "Adresa_DOD_Mesto='" & _
                    Database.CorrectSQLString(.AdrMesto, 140) & "',        " & "Adresa_DOD_PSC='" & _
                    Database.CorrectSQLString(.AdrPSC, 10) & "',        " & "Adresa_DOD_Okres='" & _
                    Database.CorrectSQLString(.AdrOkres, 50) & "',        " & "Adresa_DOD_Kraj='" & _
                    Database.CorrectSQLString(.AdrKraj, 30) & "',        " & "Adresa_DOD_Stat='" & _
                    Database.CorrectSQLString(.AdrStat, 50) & "',        " & "Adresa_DOD_ICO='" & _
                    Database.CorrectSQLString(.ICO, 20) & "',        " & "Adresa_DOD_DIC='" & _
                    Database.CorrectSQLString(.DIC, 20) & "',        " & "Adresa_DOD_ICDPH='" & _
                    Database.CorrectSQLString(.DIC2, 20) & "',        " & "Adresa_DOD_Spis='" & _
                    Database.CorrectSQLString(.SpisZnacka, 150) & "',        " & "DOD_Telefon='" & _
                    Database.CorrectSQLString(.AdrTelefon, 30) & "',        " & "DOD_Fax='" & _
                     Database.CorrectSQLString(.AdrFax, 30) & "',        " & "DOD_Mobil='" & _
                     Database.CorrectSQLString(.AdrMobil, 30) & "',        " & "DOD_Email='" & _
                     Database.CorrectSQLString(.AdrEmail, 60) & "',        " & "DOD_Www='" & _
                     Database.CorrectSQLString(.AdrWww, 50) & "',        " & "DOD_Banka_Nazev='" & _
                     Database.CorrectSQLString(SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).NazevBanky, 120) & "',        " & "DOD_Banka_Ucet='" & _
                     Database.CorrectSQLString(SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).CisloUctuProTisk, 50) & "' " & _
                     "FROM   DOKLADY WHERE      ID=" & CStr(ID), Database.Connection)

                End With

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Same snapshot for the customer, taken from Partner.PartnerInfo called with the customer
        ''' and IDMena, into the ODB columns. Create passes the customer's currency as IDMena.
        ''' </summary>
        Public Shared Sub ImportInfoOdberatel(ByVal ID As Integer, ByVal IDOdberatel As Integer, ByVal IDMena As Integer)

            Dim cmd As SqlCommand

            Try

                Dim info As Partner.PartnerData = Partner.PartnerInfo(IDOdberatel, IDMena)

                cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET        " & _
                "Adresa_ODB_Nazev='" & Database.CorrectSQLString(info.NazevFirmy, 120) & "', " & _
                "Adresa_ODB_Ulice='" & Database.CorrectSQLString(info.Adresa_Ulice, 100) & "', " & _
                "Adresa_ODB_Mesto='" & Database.CorrectSQLString(info.Adresa_Mesto, 140) & "', " & _
                "Adresa_ODB_PSC='" & Database.CorrectSQLString(info.Adesa_PSC, 10) & "', " & _
                "Adresa_ODB_Okres='" & Database.CorrectSQLString(info.Adresa_Okres, 50) & "', " & _
                "Adresa_ODB_Kraj='" & Database.CorrectSQLString(info.Adresa_Kraj, 30) & "', " & _
                "Adresa_ODB_Stat='" & Database.CorrectSQLString(info.Adresa_Stat, 50) & "', " & _
                "Adresa_ODB_ICO='" & Database.CorrectSQLString(info.nums_ICO, 20) & "', " & _
                "Adresa_ODB_DIC='" & Database.CorrectSQLString(info.nums_DIC, 20) & "', " & _
                "Adresa_ODB_ICDPH='" & Database.CorrectSQLString(info.nums_DIC2, 20) & "', " & _
                "ODB_Telefon='" & Database.CorrectSQLString(info.kontakt_Telefon, 30) & "', " & _
                "ODB_Fax='" & Database.CorrectSQLString(info.kontakt_Fax, 30) & "', " & _
                "ODB_Mobil='" & Database.CorrectSQLString(info.kontakt_Mobil, 30) & "', " & _
                "ODB_Email='" & Database.CorrectSQLString(info.kontakt_Email, 60) & "', " & _
                "ODB_Www='" & Database.CorrectSQLString(info.kontakt_Www, 50) & "', " & _
                "ODB_Banka_Nazev='" & Database.CorrectSQLString(info.BankovniUcet.NazevBanky, 120) & "', " & _
                "ODB_Banka_Ucet='" & Database.CorrectSQLString(info.BankovniUcet.Ucet_Kompletni, 50) & "' " & _
                "FROM       DOKLADY " & _
                "WHERE      ID=" & CStr(ID), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Recipient snapshot into the PRJ columns, using PartnerInfo of the recipient with the
        ''' currency Create passes, which is the customer's currency. This statement writes no ICDPH
        ''' column for the recipient.
        ''' </summary>
        Public Shared Sub ImportInfoPrijemce(ByVal ID As Integer, ByVal IDPrijemce As Integer, ByVal IDMena As Integer)

            Dim cmd As SqlCommand

            Try

                Dim info As Partner.PartnerData = Partner.PartnerInfo(IDPrijemce, IDMena)

                cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET        " & _
               "Adresa_PRJ_Nazev='" & Database.CorrectSQLString(info.NazevFirmy, 120) & "', " & _
               "Adresa_PRJ_Ulice='" & Database.CorrectSQLString(info.Adresa_Ulice, 100) & "', " & _
               "Adresa_PRJ_Mesto='" & Database.CorrectSQLString(info.Adresa_Mesto, 140) & "', " & _
               "Adresa_PRJ_PSC='" & Database.CorrectSQLString(info.Adesa_PSC, 10) & "', " & _
               "Adresa_PRJ_Okres='" & Database.CorrectSQLString(info.Adresa_Okres, 50) & "', " & _
               "Adresa_PRJ_Kraj='" & Database.CorrectSQLString(info.Adresa_Kraj, 30) & "', " & _
               "Adresa_PRJ_Stat='" & Database.CorrectSQLString(info.Adresa_Stat, 50) & "', " & _
               "Adresa_PRJ_ICO='" & Database.CorrectSQLString(info.nums_ICO, 20) & "', " & _
               "Adresa_PRJ_DIC='" & Database.CorrectSQLString(info.nums_DIC, 20) & "', " & _
               "PRJ_Telefon='" & Database.CorrectSQLString(info.kontakt_Telefon, 30) & "', " & _
               "PRJ_Fax='" & Database.CorrectSQLString(info.kontakt_Fax, 30) & "', " & _
               "PRJ_Mobil='" & Database.CorrectSQLString(info.kontakt_Mobil, 30) & "', " & _
               "PRJ_Email='" & Database.CorrectSQLString(info.kontakt_Email, 60) & "', " & _
               "PRJ_Www='" & Database.CorrectSQLString(info.kontakt_Www, 50) & "', " & _
               "PRJ_Banka_Nazev='" & Database.CorrectSQLString(info.BankovniUcet.NazevBanky, 120) & "', " & _
               "PRJ_Banka_Ucet='" & Database.CorrectSQLString(info.BankovniUcet.Ucet_Kompletni, 50) & "' " & _
               "FROM       DOKLADY " & _
                                           "WHERE      ID=" & CStr(ID), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Fills the customer columns from a stock issue record, the DOKLADY_Prijemky row
        ''' IDVydejka, instead of the partner master data. Only the bank name and account come from
        ''' PartnerInfo of the customer in the customer's own currency.
        ''' </summary>
        Public Shared Sub ImportInfoOdberatel_zVydejky(ByVal ID As Integer, ByVal IDOdberatel As Integer, ByVal IDVydejka As Integer)

            Dim cmd As SqlCommand

            Try

                Dim info As Partner.PartnerData = Partner.PartnerInfo(IDOdberatel, Core.NETCore.Partneri.Partner.IDCurrency(IDOdberatel))

                ' The derived table adds a constant Pair column equal to ID, so UPDATE ... FROM
                ' can join the single DOKLADY_Prijemky row to this document. If IDVydejka matches
                ' no row the join is empty and nothing is updated, without error.
                cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET        " & _
                "Adresa_ODB_Nazev=Vydejka.Adresa_ODB_Nazev ," & _
                "            " & "Adresa_ODB_Ulice=Vydejka.Adresa_ODB_Ulice," & _
                "            " & "Adresa_ODB_Mesto=Vydejka.Adresa_ODB_Mesto," & _
                "            " & "Adresa_ODB_PSC=Vydejka.Adresa_ODB_PSC," & _
                "            " & "Adresa_ODB_Okres=Vydejka.Adresa_ODB_Okres," & _
                "            " & "Adresa_ODB_Kraj=Vydejka.Adresa_ODB_Kraj," & _
                "            " & "Adresa_ODB_Stat=Vydejka.Adresa_ODB_Stat," & _
                "            " & "Adresa_ODB_ICO=Vydejka.Adresa_ODB_ICO," & _
                "            " & "Adresa_ODB_DIC=Vydejka.Adresa_ODB_DIC," & _
                "            " & "Adresa_ODB_ICDPH=Vydejka.Adresa_ODB_ICDPH," & _
                "            " & "ODB_Telefon=Vydejka.ODB_Telefon," & _
                "            " & "ODB_Fax=Vydejka.ODB_Fax," & _
                "            " & "ODB_Mobil=Vydejka.ODB_Mobil," & _
                "            " & "ODB_Email=Vydejka.ODB_Email," & _
                "            " & "ODB_Www=Vydejka.ODB_Email," & _
                "            " & "ODB_Banka_Nazev='" & _
                     Database.CorrectSQLString(info.BankovniUcet.NazevBanky, 120) & "'," & "            " & _
                     "ODB_Banka_Ucet='" & _
                     Database.CorrectSQLString(info.BankovniUcet.Ucet_Kompletni, 50) & "' " & _
                     "FROM       DOKLADY " & _
                                            "JOIN " & _
                                            "      (SELECT " & CStr(ID) & " as Pair, DOKLADY_Prijemky.* FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & CStr(IDVydejka) & ") Vydejka" & _
                                            "            ON DOKLADY.ID=Vydejka.Pair WHERE      DOKLADY.ID=" & CStr(ID), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Recipient counterpart that copies the PRJ columns from the same DOKLADY_Prijemky row
        ''' through the Pair join; the recipient's bank fields are not touched here.
        ''' </summary>
        Public Shared Sub ImportInfoPrijemce_zVydejky(ByVal ID As Integer, ByVal IDVydejka As Integer)

            Dim cmd As SqlCommand

            Try

                cmd = New SqlCommand("UPDATE     " & "DOKLADY" & " SET        " & _
               "Adresa_PRJ_Nazev=Vydejka.Adresa_PRJ_Nazev ," & _
               "            " & "Adresa_PRJ_Ulice=Vydejka.Adresa_PRJ_Ulice ," & _
               "            " & "Adresa_PRJ_Mesto=Vydejka.Adresa_PRJ_Mesto ," & _
               "            " & "Adresa_PRJ_PSC=Vydejka.Adresa_PRJ_PSC ," & _
               "            " & "Adresa_PRJ_Okres=Vydejka.Adresa_PRJ_Okres ," & _
               "            " & "Adresa_PRJ_Kraj=Vydejka.Adresa_PRJ_Kraj ," & _
               "            " & "Adresa_PRJ_Stat=Vydejka.Adresa_PRJ_Stat ," & _
               "            " & "Adresa_PRJ_ICO=Vydejka.Adresa_PRJ_ICO ," & _
               "            " & "Adresa_PRJ_DIC=Vydejka.Adresa_PRJ_DIC ," & _
               "            " & "PRJ_Telefon=Vydejka.PRJ_Telefon ," & _
               "            " & "PRJ_Fax=Vydejka.PRJ_Fax ," & _
               "            " & "PRJ_Mobil=Vydejka.PRJ_Mobil ," & _
               "            " & "PRJ_Email=Vydejka.PRJ_Email ," & _
               "            " & "PRJ_Www=Vydejka.PRJ_Www " & _
               " FROM       DOKLADY " & _
                                           "JOIN " & _
                                           "      (SELECT " & CStr(ID) & " as Pair, DOKLADY_Prijemky.* FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & CStr(IDVydejka) & ") Vydejka" & _
                                            "            ON DOKLADY.ID=Vydejka.Pair WHERE      DOKLADY.ID=" & CStr(ID), Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

#End Region

    End Class

End Namespace
