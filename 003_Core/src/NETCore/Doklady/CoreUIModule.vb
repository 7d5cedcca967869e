' Reads a document's type, kind, classification and amounts from the DOKLADY and DOKLADY_Uhrady
' tables, opens a document through the handler that matches its type or kind, and shows modal
' pickers that return the chosen document IDs. Open reads Typ first and reads Druh only when Typ
' matches neither case. Castka combines the document row with the UhrazenaCastka sums to get the
' remaining amount and payment state, and PaymentInfo uses Castka's total to give each payment a
' running outstanding amount. Every query runs on the shared Database.Connection, and its command
' is passed to Database.Close afterwards. UI fills combo editors with localized labels and wraps
' GrmGetDoklady, returning -1 or an empty SelectedIDs when the dialog is not confirmed.
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms

Namespace NETCore.Doklady

    Public Class UniversalController

        ''' <summary>
        ''' Shows the history form for the given ID as a modal dialog and disposes it explicitly,
        ''' because a form shown with ShowDialog is not disposed when it closes.
        ''' </summary>
        Public Shared Sub ShowItemHistoryInfo(ByVal ID As Integer)
            Dim frm As frmItemHistoryInfo

            frm = New frmItemHistoryInfo(ID)
            frm.ShowDialog()
            frm.Dispose()

        End Sub

#Region " Open "
        ''' <summary>
        ''' Routes by Typ first, so a received or issued document never reaches the Druh check. Each
        ''' Typ or Druh read is a separate query, so the method makes one or two database round
        ''' trips before delegating.
        ''' </summary>
        Public Shared Sub Open(ByVal ID As Integer)
            Select Case Typ(ID)
                Case Global.Core.Doklady.Enums.Typy.Prijaty
                    Prijate.Doklad.GetNew.Open(ID, Prijate.Enums.OpenType._Standard)

                Case Global.Core.Doklady.Enums.Typy.Vydany
                    Vydane.Doklad.GetNew.Open(ID)

                Case Else
                    ' Druh is queried only when Typ matched neither branch. A kind outside these
                    ' four cases, NA_ included, opens nothing and raises no error.
                    Select Case Druh(ID)
                        Case Global.Core.Doklady.Enums.Druhy.InterniDoklad
                            Ostatni.InterniDoklad.GetNew.Open(ID)

                        Case Global.Core.Doklady.Enums.Druhy.Smlouva
                            ' Smlouva is the only branch that calls OpenItem instead of Open.
                            Ostatni.Smlouva.GetNew.OpenItem(ID)

                        Case Global.Core.Doklady.Enums.Druhy.Zapocet
                            Ostatni.Zapocet.GetNew.Open(ID)

                        Case Global.Core.Doklady.Enums.Druhy.Factoring
                            Ostatni.Factoring.GetNew.Open(ID)

                    End Select
            End Select

        End Sub

#End Region

#Region " Typ / Druh "
        ''' <summary>
        ''' The getter maps a missing row, a NULL column and a stored 0 all to Typy.NA_. For
        ''' example, NULL becomes "" through the concatenation, Val gives 0, and the check below
        ''' turns it into NA_. The setter writes the enum's integer value and does not check that
        ''' the row exists, so an unknown ID updates no rows without any error.
        ''' </summary>
        Public Shared Property Typ(ByVal ID As Integer) As Global.Core.Doklady.Enums.Typy
            Get
                Dim _cmd_Typ As New SqlClient.SqlCommand("SELECT ID_TypDokladu from DOKLADY with (nolock) WHERE ID=" & ID,
                                                             Database.Connection)
                ' Concatenating with "" turns Nothing (no row) or DBNull into an empty string, and
                ' Val of that is 0, so both cases reach the NA_ fallback.
                Dim iTyp As Global.Core.Doklady.Enums.Typy = CInt(Val(_cmd_Typ.ExecuteScalar & ""))
                Database.Close(_cmd_Typ)
                If iTyp = 0 Then iTyp = Global.Core.Doklady.Enums.Typy.NA_
                Return iTyp

            End Get
            Set(value As Global.Core.Doklady.Enums.Typy)
                ' The enum is concatenated into the statement as its numeric value.
                Dim _cmd_Typ As New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_TypDokladu=" & value &
                                                         " WHERE ID=" & ID, Database.Connection)
                _cmd_Typ.ExecuteNonQuery()
                Database.Close(_cmd_Typ)

            End Set
        End Property

        ''' <summary>
        ''' Works the same way as Typ, but on ID_DruhDokladu: a missing row, NULL or 0 reads back as
        ''' Druhy.NA_, and the setter writes the raw enum number.
        ''' </summary>
        Public Shared Property Druh(ByVal ID As Integer) As Global.Core.Doklady.Enums.Druhy
            Get
                Dim _cmd_Druh As New SqlClient.SqlCommand("SELECT ID_DruhDokladu from DOKLADY with (nolock) WHERE ID=" & ID,
                                                              Database.Connection)
                Dim iDruh As Global.Core.Doklady.Enums.Druhy = CInt(Val(_cmd_Druh.ExecuteScalar & ""))
                Database.Close(_cmd_Druh)
                If iDruh = 0 Then iDruh = Global.Core.Doklady.Enums.Druhy.NA_
                Return iDruh

            End Get
            Set(value As Global.Core.Doklady.Enums.Druhy)
                Dim _cmd_Druh As New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_DruhDokladu=" & value &
                                                          " WHERE ID=" & ID, Database.Connection)
                _cmd_Druh.ExecuteNonQuery()
                Database.Close(_cmd_Druh)
            End Set
        End Property
#End Region

#Region " JePohledavkaZavazekMimoIS "
        ''' <summary>
        ''' Reads True only when ID_Zarazeni is exactly 5. Any other stored value, including NULL or
        ''' a missing row, reads as False. Setting False writes -1, so after any set the column
        ''' holds only 5 or -1. Values written elsewhere, such as 3, stay in place until this setter
        ''' runs.
        ''' </summary>
        Public Shared Property JePohledavkaZavazekMimoIS(ByVal ID As Integer) As Boolean
            Get
                Dim _cmd As New SqlClient.SqlCommand("SELECT ID_Zarazeni  FROM DOKLADY WHERE ID=" & ID,
                                                       Database.Connection)
                Dim _value As Boolean
                If Val(_cmd.ExecuteScalar & "") = 5 Then
                    _value = True
                Else
                    _value = False
                End If
                Database.Close(_cmd)
                Return _value
            End Get
            Set(value As Boolean)
                ' IIf evaluates both branches and returns an Object, which the concatenation turns
                ' into "5" or "-1".
                Dim _cmd As New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_Zarazeni=" & IIf(value, 5, -1) & " WHERE ID=" & ID,
                                                       Database.Connection)
                _cmd.ExecuteNonQuery()
                Database.Close(_cmd)

            End Set
        End Property
#End Region

#Region " Castka "
        ''' <summary>
        ''' Snapshot of a document's amounts built by the Castka property. The _Cizi fields mirror
        ''' the base fields but come from the *_Cizi columns and sums. Uhrada is derived only from
        ''' the base-currency remainder. Because this is a Structure, each caller receives its own
        ''' copy.
        ''' </summary>
        Public Structure CastkaDokladu
            Public Castka As Double
            Public Castka_Cizi As Double

            Public Castka_Zaloha As Double
            Public Castka_Zaloha_Cizi As Double

            Public Castka_Uhrazeno As Double
            Public Castka_Uhrazeno_Cizi As Double

            Public Castka_ZbyvaUhradit As Double
            Public Castka_ZbyvaUhradit_Cizi As Double

            Public IDMena As Integer
            Public IDMenaCizi As Integer

            Public DokladVCiziMene As Boolean

            Public Uhrada As StavDokladu

            Public Kurz As Double
        End Structure

        ''' <summary>
        ''' Payment state derived in Castka. A document that is not found, or that fails to load, is
        ''' also reported as Uhrazeno.
        ''' </summary>
        Public Enum StavDokladu
            Uhrazeno = 1
            CastecneUhrazeno = 2
            Neuhrazeno = 3
        End Enum

        ''' <summary>
        ''' Assigning to Castka.field inside the getter fills the property's implicit return value.
        ''' It reads one DOKLADY row, then runs the two payment-sum queries. When no row is found or
        ''' any exception occurs, it returns zero amounts, IDs 0, Uhrada = Uhrazeno and Kurz = 1.
        ''' </summary>
        Public Shared ReadOnly Property Castka(ByVal ID As Integer) As CastkaDokladu
            Get
                Dim _cmd As New SqlClient.SqlCommand
                Dim _rdr As SqlClient.SqlDataReader = Nothing
                Try
                    _cmd.CommandText = "SELECT     Je_Zahranicni,Castka ,Castka_Cizi, ID_Mena,ID_Mena_Cizi," &
                            "Kurz ,ID_TypDokladu, Castka_Zaloha, Castka_Zaloha_Cizi " &
                            "FROM       DOKLADY with (nolock) " &
                            "WHERE      ID=" & ID
                    _cmd.Connection = Database.Connection

                    _rdr = _cmd.ExecuteReader

                    If _rdr.Read Then
                        ' Each column is concatenated with "" first, so DBNull reaches cSysnum as
                        ' an empty string rather than as DBNull.
                        Castka.Castka = Database.cSysnum(_rdr.Item("Castka") & "")
                        Castka.Castka_Cizi = Database.cSysnum(_rdr("Castka_Cizi") & "")

                        Castka.Castka_Zaloha = Database.cSysnum(_rdr("Castka_Zaloha") & "")
                        Castka.Castka_Zaloha_Cizi = Database.cSysnum(_rdr("Castka_Zaloha_Cizi") & "")

                        ' Val of an empty string is 0, so a NULL currency column yields ID 0.
                        Castka.IDMena = CInt(Val(_rdr("ID_Mena") & ""))
                        Castka.IDMenaCizi = CInt(Val(_rdr("ID_Mena_Cizi") & ""))

                        ' Example: ID_Mena 1 and ID_Mena_Cizi 2 give True. If both are NULL, both
                        ' become 0, so the result is False.
                        If Castka.IDMena <> Castka.IDMenaCizi Then
                            Castka.DokladVCiziMene = True
                        Else
                            Castka.DokladVCiziMene = False
                        End If

                        ' A zero or NULL foreign amount falls back to the base amount. Example:
                        ' Castka 1000 and Castka_Cizi 0 give Castka_Cizi 1000. With 400 paid in
                        ' the foreign sums, ZbyvaUhradit_Cizi is then 600.
                        If Castka.Castka_Cizi = 0 Then Castka.Castka_Cizi = Castka.Castka

                        ' Vypocet uhrazene castky z DOKLADY_Uhrady
                        Castka.Castka_Uhrazeno = UhrazenaCastka(ID)
                        Castka.Castka_Uhrazeno_Cizi = UhrazenaCastka_Cizi(ID)

                        ' Vypocet zbyvajici castky k uhrade
                        Castka.Castka_ZbyvaUhradit = Castka.Castka - Castka.Castka_Uhrazeno
                        Castka.Castka_ZbyvaUhradit_Cizi = Castka.Castka_Cizi - Castka.Castka_Uhrazeno_Cizi

                        ' A remainder under 0.009 in absolute value counts as paid. Examples with
                        ' Castka 1000: paid 999.995 leaves 0.005, giving Uhrazeno; paid 400 leaves
                        ' 600 with a nonzero payment, giving CastecneUhrazeno; paid 0 gives
                        ' Neuhrazeno. Paid 1200 leaves -200, and the absolute value is still above
                        ' the tolerance, so that is also CastecneUhrazeno. A zero-amount document
                        ' with no payments gives Uhrazeno.
                        If Math.Abs(Castka.Castka_ZbyvaUhradit) < 0.009 Then
                            Castka.Uhrada = StavDokladu.Uhrazeno
                        ElseIf Math.Abs(Castka.Castka_Uhrazeno) > 0 Then
                            Castka.Uhrada = StavDokladu.CastecneUhrazeno
                        Else
                            Castka.Uhrada = StavDokladu.Neuhrazeno
                        End If

                        ' Kurz comes from the same reader row and plays no part in the amounts or
                        ' the state above.
                        Castka.Kurz = Database.cSysnum(_rdr("Kurz") & "")
                    Else
                        ' Jestli nebyla nalezena faktura pak vynujeme nuly
                        Castka.Castka = 0
                        Castka.Castka_Cizi = 0
                        Castka.IDMena = 0
                        Castka.IDMenaCizi = 0
                        Castka.DokladVCiziMene = False
                        Castka.Castka_Zaloha = 0
                        Castka.Castka_Zaloha_Cizi = 0
                        Castka.Castka_Uhrazeno = 0
                        Castka.Castka_Uhrazeno_Cizi = 0
                        Castka.Castka_ZbyvaUhradit = 0
                        Castka.Castka_ZbyvaUhradit_Cizi = 0
                        ' Callers cannot tell a missing document from a fully paid zero-value one
                        ' by Uhrada alone. Only the zero IDMena together with Kurz = 1
                        ' distinguishes it.
                        Castka.Uhrada = StavDokladu.Uhrazeno
                        Castka.Kurz = 1
                    End If

                Catch e As Exception

                    ' In the Events interface type the error is logged as an event. Otherwise a
                    ' modal message box blocks until it is closed.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        ' The logged text holds the current method's signature and the full
                        ' exception text, including the stack trace.
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString, MsgBoxStyle.Exclamation)
                    End If

                    ' After the error is reported, the same zeroed values are returned as in the
                    ' not-found case, so an error also reads as Uhrazeno.
                    Castka.Castka = 0
                    Castka.Castka_Cizi = 0
                    Castka.IDMena = 0
                    Castka.IDMenaCizi = 0
                    Castka.DokladVCiziMene = False
                    Castka.Castka_Zaloha = 0
                    Castka.Castka_Zaloha_Cizi = 0
                    Castka.Castka_Uhrazeno = 0
                    Castka.Castka_Uhrazeno_Cizi = 0
                    Castka.Castka_ZbyvaUhradit = 0
                    Castka.Castka_ZbyvaUhradit_Cizi = 0
                    Castka.Uhrada = StavDokladu.Uhrazeno
                    Castka.Kurz = 1
                Finally
                    ' Runs on the success, not-found and error paths. _rdr is still Nothing here
                    ' if the command failed before ExecuteReader returned.
                    Database.Close(_rdr, _cmd)

                End Try

            End Get
        End Property

        ''' <summary>
        ''' List of payments for one document, held in a VB Collection keyed by the payment ID as a
        ''' string. Item indexing follows Collection rules, so it is 1-based: Item(1) is the first
        ''' payment added and Item(Count) is the last.
        ''' </summary>
        Public Class PaymentList

            Private iList As Collection
            Private iIDDocument As Integer = -1

            Public Sub New(IDDocument As Integer)
                iList = New Collection
                iIDDocument = IDDocument
            End Sub

            Public ReadOnly Property IDDocument As Integer
                Get
                    Return iIDDocument
                End Get
            End Property

            Public ReadOnly Property Count As Integer
                Get
                    Return iList.Count
                End Get
            End Property

            Public Sub Add(ByVal Item As PaymentListItem)
                ' Duplicate IDs are dropped without any error, and the first item added with that
                ' ID is kept.
                If Not iList.Contains(CStr(Item.ID)) Then
                    iList.Add(Item, CStr(Item.ID))

                End If

            End Sub

            ''' <summary>
            ''' The index is 1-based. An index of 0 or one above Count raises an error from the
            ''' Collection.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Index As Integer) As PaymentListItem
                Get
                    Return CType(iList.Item(Index), PaymentListItem)
                End Get
            End Property

        End Class

        ''' <summary>
        ''' One payment row. ValueToPay is the amount still outstanding just before this payment,
        ''' and DaysAfterPaymentDate is assigned after construction. PaymentInfo sets both.
        ''' </summary>
        Public Class PaymentListItem

            Private iID As Integer = -1
            Private iValuePayed As Double = 0
            Private iValueToPay As Double = 0
            Private iDateOfPayment As New System.DateTime
            Private iDaysAfterPaymentDate As Integer = 0

            Public Sub New(ByVal ID As Integer, ByVal ValuePayed As Double, ByVal ValueToPay As Double, ByVal DateOfPayment As System.DateTime)
                iID = ID
                iValuePayed = ValuePayed
                iValueToPay = ValueToPay
                iDateOfPayment = DateOfPayment

            End Sub

            Public ReadOnly Property ID As Integer
                Get
                    Return iID
                End Get
            End Property

            Public ReadOnly Property ValuePayed As Double
                Get
                    Return iValuePayed
                End Get
            End Property

            Public Property ValueToPay As Double
                Get
                    Return iValueToPay
                End Get
                Set(value As Double)
                    iValueToPay = value
                End Set
            End Property

            Public ReadOnly Property DateOfPayment As System.DateTime
                Get
                    Return iDateOfPayment
                End Get
            End Property

            Public Property DaysAfterPaymentDate As Integer
                Get
                    Return iDaysAfterPaymentDate
                End Get
                Set(value As Integer)
                    iDaysAfterPaymentDate = value
                End Set
            End Property

        End Class

        ''' <summary>
        ''' Loads the document's payments in ascending Datum order and tracks a running sum.
        ''' Example: total 1000, due date on the 10th, 300 paid on the 8th and 700 on the 15th. The
        ''' first item gets ValueToPay 1000 and days -2; the second gets ValueToPay 700 and days 5.
        ''' On any exception the error is reported as in Castka and an empty list is returned.
        ''' </summary>
        Public Shared ReadOnly Property PaymentInfo(ByVal IDDocument As Integer) As PaymentList
            Get
                Try
                    Dim _list As New PaymentList(IDDocument)
                    Dim _valuetoPay As Double = 0
                    ' The reference date for DaysAfterPaymentDate comes from
                    ' Vydane.Doklad.DatumSplatnost, whatever the document's Typ.
                    Dim _datepayed As Date = Vydane.Doklad.DatumSplatnost(IDDocument)
                    ' Castka itself returns 0 when the document is missing or fails to load. In
                    ' that case every item's ValueToPay is 0 minus the earlier payments.
                    Dim _valueToPay_Total As Double = Castka(IDDocument).Castka

                    Dim cmdItem As New SqlClient.SqlCommand("SELECT * FROM DOKLADY_Uhrady with (nolock) " &
                                                            "WHERE ID_Doklad=" & IDDocument &
                                                            " ORDER BY Datum Asc ", Database.Connection)
                    Dim rdrItem As SqlClient.SqlDataReader = cmdItem.ExecuteReader
                    Try
                        While rdrItem.Read

                            Dim _timeSpan As New TimeSpan(CDate(rdrItem("Datum")).Ticks - _datepayed.Ticks)
                            ' ValueToPay is computed before this row's amount joins the running
                            ' sum, so it is the balance just before this payment.
                            Dim _listitem As New PaymentListItem(rdrItem("ID"), Database.cSysnum(rdrItem("Castka") & ""), _valueToPay_Total - _valuetoPay, rdrItem("Datum"))
                            ' TotalDays is a Double and is narrowed to Integer with banker's
                            ' rounding, so 2.5 days becomes 2 and 3.5 becomes 4. Payments before
                            ' the due date give negative values.
                            _listitem.DaysAfterPaymentDate = _timeSpan.TotalDays

                            ' Add drops a row whose ID is already listed, yet the next line still
                            ' adds its amount to the running sum.
                            _list.Add(_listitem)
                            _valuetoPay += Database.cSysnum(rdrItem("Castka") & "")

                        End While
                    Finally
                        ' The reader and command are closed before the method returns or the outer
                        ' Catch runs.
                        Database.Close(rdrItem, cmdItem)
                    End Try

                    Return _list

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If

                    ' Returns an empty list carrying the document ID, so callers get Count 0
                    ' rather than Nothing.
                    Return New PaymentList(IDDocument)

                End Try

            End Get
        End Property
#End Region

#Region " Uhrazene castky "
        ''' <summary>
        ''' Sums Castka over the document's payment rows. When there are no payments, the grouped
        ''' query returns no row, so ExecuteScalar gives Nothing and cSysnum receives an empty
        ''' string. Castka uses this value for the remainder and the payment state.
        ''' </summary>
        Public Shared ReadOnly Property UhrazenaCastka(ByVal ID As Integer) As Double
            Get
                Dim _cmd_Uhrazena As New SqlClient.SqlCommand("SELECT     SUM(Castka) AS Sum_Castka " &
                                                              "FROM       DOKLADY_Uhrady " &
                                                              "GROUP BY   ID_Doklad " &
                                                              "HAVING     ID_Doklad = " & ID,
                                                              Database.Connection)
                Dim _value As Double = Database.cSysnum(_cmd_Uhrazena.ExecuteScalar & "")
                Database.Close(_cmd_Uhrazena)

                Return _value

            End Get
        End Property

        ''' <summary>
        ''' Same query over Castka_Cizi. Castka subtracts it from Castka_Cizi to get the foreign
        ''' remainder.
        ''' </summary>
        Public Shared ReadOnly Property UhrazenaCastka_Cizi(ByVal ID As Integer) As Double
            Get
                Dim _cmd_Uhrazena As New SqlClient.SqlCommand("SELECT    SUM(Castka_Cizi) AS Sum_Castka " &
                                                              "FROM       DOKLADY_Uhrady " &
                                                              "GROUP BY   ID_Doklad " &
                                                              "HAVING     ID_Doklad = " & ID,
                                                              Database.Connection)

                Dim _value As Double = Database.cSysnum(_cmd_Uhrazena.ExecuteScalar & "")
                Database.Close(_cmd_Uhrazena)

                Return _value

            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' Helpers for document-related UI. The ListItem and ListGroup overloads differ only in which
    ''' GrmGetDoklady constructor they call and in whether they return one ID or every selected ID.
    ''' </summary>
    Public Class UI
        ''' <summary>
        ''' Items are added in a fixed order, so SelectedIndex 0 to 3 matches that order. Any value
        ''' not listed below, _neznamy included, selects index 0. Reordering the Add calls requires
        ''' changing the indexes in the Select Case.
        ''' </summary>
        Public Shared Sub LoadList_TypZalohy(ByVal Cbo As UltraComboEditor, ByVal SelectedID As Global.Core.Doklady.Enums.TypZalohy)
            Cbo.Items.Clear()
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypZalohy._neznamy, Translator.LocalizedStringByKey("<LS:944#>"))
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypZalohy.NaZbozi, Translator.LocalizedStringByKey("<LS:945#>"))
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypZalohy.NaSluzby, Translator.LocalizedStringByKey("<LS:946#>"))
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypZalohy.NaInvestice, Translator.LocalizedStringByKey("<LS:947#>"))

            Select Case SelectedID
                Case Global.Core.Doklady.Enums.TypZalohy.NaZbozi
                    Cbo.SelectedIndex = 1
                Case Global.Core.Doklady.Enums.TypZalohy.NaSluzby
                    Cbo.SelectedIndex = 2
                Case Global.Core.Doklady.Enums.TypZalohy.NaInvestice
                    Cbo.SelectedIndex = 3
                Case Else
                    Cbo.SelectedIndex = 0
            End Select

        End Sub

        ''' <summary>
        ''' Two items in a fixed order. Any value other than BezDPH, including unknown ones, selects
        ''' index 0, which is VcetneDPH.
        ''' </summary>
        Public Shared Sub LoadList_TypCeny(ByVal Cbo As UltraComboEditor, ByVal SelectedID As Global.Core.Doklady.Enums.TypCeny)
            Cbo.Items.Clear()
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypCeny.VcetneDPH, Translator.LocalizedStringByKey("<LS:948#>"))
            Cbo.Items.Add(Global.Core.Doklady.Enums.TypCeny.BezDPH, Translator.LocalizedStringByKey("<LS:949#>"))

            Select Case SelectedID
                Case Global.Core.Doklady.Enums.TypCeny.VcetneDPH
                    Cbo.SelectedIndex = 0
                Case Global.Core.Doklady.Enums.TypCeny.BezDPH
                    Cbo.SelectedIndex = 1
                Case Else
                    Cbo.SelectedIndex = 0
            End Select
        End Sub

        ''' <summary>
        ''' Builds the picker with the full set of filters. After OK it returns the ID cell of
        ''' Rows(0) of the grid's selection, so only one ID is returned even when several rows are
        ''' selected. Otherwise it returns -1.
        ''' </summary>
        Public Shared Function ListItem(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu,
                                        ByVal ViewPrijateDoklady As Boolean, ByVal ViewVydaneDoklady As Boolean,
                                        ByVal ViewZapocty As Boolean, ByVal ViewFactoring As Boolean, ByVal ViewInterniDoklady As Boolean,
                                        ByVal FiltrovatDatum As Boolean, ByVal DatumOd As Date, ByVal DatumDo As Date, _
                                        ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady, _
                                        ByVal iViewPrijateDodaciListy As GrmGetDoklady.ZobrazeniDodacichListu) As Integer

            Dim _grm As GrmGetDoklady

            _grm = New GrmGetDoklady(IDKontakt, TypFiltru, ViewPrijateDoklady, ViewVydaneDoklady,
                                     ViewZapocty, ViewFactoring, ViewInterniDoklady, FiltrovatDatum,
                                     DatumOd, DatumDo, ViewStavUhrady, iViewPrijateDodaciListy)

            ' Using disposes the dialog on both return paths.
            Using _grm
                If _grm.ShowDialog = DialogResult.OK Then
                    ' Val converts the cell value to a Double, which the return narrows to
                    ' Integer.
                    Return Val(_grm.Seznam_Doklady1.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    Return -1
                End If
            End Using

        End Function

#Region " ListItem strucne "
        ''' <summary>
        ''' Same flow as the full overload, but the dialog receives only the contact, filter, view
        ''' flags and payment state.
        ''' </summary>
        Public Shared Function ListItem(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu,
                                        ByVal ViewPrijateDoklady As Boolean, ByVal ViewVydaneDoklady As Boolean,
                                        ByVal ViewZapocty As Boolean, ByVal ViewFactoring As Boolean,
                                        ByVal ViewInterniDoklady As Boolean, _
                                        ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Integer


            Using _grm As New GrmGetDoklady(IDKontakt, TypFiltru, ViewPrijateDoklady, ViewVydaneDoklady,
                                          ViewZapocty, ViewFactoring, ViewInterniDoklady, _
                                          ViewStavUhrady)

                If _grm.ShowDialog = DialogResult.OK Then
                    Return Val(_grm.Seznam_Doklady1.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    Return -1
                End If
            End Using

        End Function
#End Region

#Region " ListItem strucne "
        ''' <summary>
        ''' Same flow. The dialog receives the contact, filter, date range and payment state.
        ''' </summary>
        Public Shared Function ListItem(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu, _
                                        ByVal FiltrovatDatum As Boolean, ByVal DatumOd As Date, ByVal DatumDo As Date, _
                                        ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Integer

            Using _grm As New GrmGetDoklady(IDKontakt, TypFiltru, FiltrovatDatum, DatumOd, DatumDo, ViewStavUhrady)

                If _grm.ShowDialog = DialogResult.OK Then
                    Return Val(_grm.Seznam_Doklady1.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    Return -1
                End If
            End Using

        End Function
#End Region

#Region " ListItem strucne "
        ''' <summary>
        ''' Same flow. The dialog receives only the date range and payment state.
        ''' </summary>
        Public Shared Function ListItem(ByVal FiltrovatDatum As Boolean, ByVal DatumOd As Date, ByVal DatumDo As Date, _
                                        ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Integer

            Using _grm As New GrmGetDoklady(FiltrovatDatum, DatumOd, DatumDo, ViewStavUhrady)

                If _grm.ShowDialog = DialogResult.OK Then
                    Return Val(_grm.Seznam_Doklady1.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    Return -1
                End If
            End Using

        End Function
#End Region

#Region " ListItem "
        ''' <summary>
        ''' Same flow, with the dialog's parameterless constructor.
        ''' </summary>
        Public Shared Function ListItem() As Integer
            Using _grm As New GrmGetDoklady
                If _grm.ShowDialog = DialogResult.OK Then
                    Return Val(_grm.Seznam_Doklady1.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    Return -1
                End If
            End Using
        End Function
#End Region

#Region " ListGroup "
        ''' <summary>
        ''' After OK, collects the ID cell of every selected row, in selection order, and wraps them
        ''' in a SelectedIDs. Unlike ListItem, the cell values are added as they are, without Val.
        ''' Cancel returns SelectedIDs from its parameterless constructor.
        ''' </summary>
        Public Shared Function ListGroup(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu,
                                         ByVal ViewPrijateDoklady As Boolean, ByVal ViewVydaneDoklady As Boolean,
                                         ByVal ViewZapocty As Boolean, ByVal ViewFactoring As Boolean, ByVal ViewInterniDoklady As Boolean,
                                         ByVal FiltrovatDatum As Boolean, ByVal DatumOd As Date,
                                         ByVal DatumDo As Date, ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady, _
                                         ByVal iViewPrijateDodaciListy As GrmGetDoklady.ZobrazeniDodacichListu) As Global.Core.Global.SelectedIDs

            Dim _grm As GrmGetDoklady

            _grm = New GrmGetDoklady(IDKontakt, TypFiltru, ViewPrijateDoklady, ViewVydaneDoklady,
                                     ViewZapocty, ViewFactoring, ViewInterniDoklady, FiltrovatDatum, DatumOd,
                                     DatumDo, ViewStavUhrady, iViewPrijateDodaciListy)

            Using _grm
                If _grm.ShowDialog = DialogResult.OK Then
                    Dim _coll As New Collection
                    ' With no rows selected the loop does not run, and SelectedIDs receives an
                    ' empty Collection.
                    For i As Integer = 0 To _grm.Seznam_Doklady1.Grd.Selected.Rows.Count - 1
                        _coll.Add(_grm.Seznam_Doklady1.Grd.Selected.Rows(i).Cells("ID").Value)
                    Next
                    Return New Global.Core.Global.SelectedIDs(_coll)
                Else
                    Return New Global.Core.Global.SelectedIDs
                End If
            End Using

        End Function
#End Region

#Region " ListGroup strucne "
        ''' <summary>
        ''' Same collection logic as the full ListGroup, with the shorter constructor that takes
        ''' only view flags.
        ''' </summary>
        Public Shared Function ListGroup(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu,
                                         ByVal ViewPrijateDoklady As Boolean, ByVal ViewVydaneDoklady As Boolean,
                                         ByVal ViewZapocty As Boolean, ByVal ViewFactoring As Boolean,
                                         ByVal ViewInterniDoklady As Boolean, ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Global.Core.Global.SelectedIDs

            Using _grm As New GrmGetDoklady(IDKontakt, TypFiltru, ViewPrijateDoklady, ViewVydaneDoklady,
                                          ViewZapocty, ViewFactoring, ViewInterniDoklady, ViewStavUhrady)

                If _grm.ShowDialog = DialogResult.OK Then
                    Dim _coll As New Collection
                    For i As Integer = 0 To _grm.Seznam_Doklady1.Grd.Selected.Rows.Count - 1
                        _coll.Add(_grm.Seznam_Doklady1.Grd.Selected.Rows(i).Cells("ID").Value)
                    Next
                    Return New Global.Core.Global.SelectedIDs(_coll)
                Else
                    Return New Global.Core.Global.SelectedIDs
                End If
            End Using

        End Function
#End Region

#Region " ListGroup strucne "
        ''' <summary>
        ''' Same collection logic. The dialog is built from the contact, filter, date range and
        ''' payment state.
        ''' </summary>
        Public Shared Function ListGroup(ByVal IDKontakt As Integer, ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu,
                                         ByVal FiltrovatDatum As Boolean, ByVal DatumOd As Date,
                                         ByVal DatumDo As Date, _
                                         ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Global.Core.Global.SelectedIDs

            Using _grm As New GrmGetDoklady(IDKontakt, TypFiltru,
                                    FiltrovatDatum, DatumOd, DatumDo, ViewStavUhrady)
                If _grm.ShowDialog = DialogResult.OK Then
                    Dim _coll As New Collection
                    For i As Integer = 0 To _grm.Seznam_Doklady1.Grd.Selected.Rows.Count - 1
                        _coll.Add(_grm.Seznam_Doklady1.Grd.Selected.Rows(i).Cells("ID").Value)
                    Next
                    Return New Global.Core.Global.SelectedIDs(_coll)
                Else
                    Return New Global.Core.Global.SelectedIDs
                End If
            End Using

        End Function
#End Region

#Region " ListGroup strucne "
        ''' <summary>
        ''' Same collection logic. The dialog is built from the date range and payment state only.
        ''' </summary>
        Public Shared Function ListGroup(ByVal FiltrovatDatum As Boolean,
                                         ByVal DatumOd As Date, ByVal DatumDo As Date, _
                                         ByVal ViewStavUhrady As Global.Core.Doklady.Enums.StavUhrady) As Global.Core.Global.SelectedIDs

            Using _grm As New GrmGetDoklady(FiltrovatDatum, DatumOd, DatumDo, ViewStavUhrady)
                If _grm.ShowDialog = DialogResult.OK Then
                    Dim _coll As New Collection
                    For i As Integer = 0 To _grm.Seznam_Doklady1.Grd.Selected.Rows.Count - 1
                        _coll.Add(_grm.Seznam_Doklady1.Grd.Selected.Rows(i).Cells("ID").Value)
                    Next
                    Return New Global.Core.Global.SelectedIDs(_coll)
                Else
                    Return New Global.Core.Global.SelectedIDs
                End If
            End Using

        End Function
#End Region

#Region " ListGroup "
        ''' <summary>
        ''' Same collection logic, with the dialog's parameterless constructor.
        ''' </summary>
        Public Shared Function ListGroup() As Global.Core.Global.SelectedIDs

            Using _grm As New GrmGetDoklady
                If _grm.ShowDialog = DialogResult.OK Then
                    Dim _coll As New Collection
                    For i As Integer = 0 To _grm.Seznam_Doklady1.Grd.Selected.Rows.Count - 1
                        _coll.Add(_grm.Seznam_Doklady1.Grd.Selected.Rows(i).Cells("ID").Value)
                    Next
                    Return New Global.Core.Global.SelectedIDs(_coll)
                Else
                    Return New Global.Core.Global.SelectedIDs
                End If
            End Using

        End Function
#End Region

    End Class

End Namespace
