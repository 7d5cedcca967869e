' Reads and writes the stock figures of a product group, where the group's products are the
' SKLAD_Produkty rows whose ID_Parent equals the group ID. Its shared properties run SQL on
' Database.Connection and return on-hand, reserved, available, to-ship, on-order, min/max and
' earliest delivery values. Some of them scope by the caller's warehouse ID, while others read the
' warehouse or centre from CurrentConnection.mdCurrent. The instance members only forward to an
' object stored in a shared slot by SetNew, so SetNew must run before Open or the ShowUI methods
' are used. Every failure is reported through the user's interface type and turned into a zero or
' Nothing result instead of being rethrown.
Imports UI = Core.NETCore.EventsPrivate.UI.UIPrivate
Imports Private_Enums = Core.NETCore.EventsPrivate.Enums

Namespace NETCore.Sklad.SkladoveKarty
''' <summary>
''' Class Skupina.
''' </summary>
Public Class Skupina
    Implements IxlezaInterface_Skupina


#Region "Methods"
    ''' <summary>
    ''' Builds a new Skupina on every read, so two reads never give back the same instance.
    ''' </summary>
    Public Shared ReadOnly Property GetNew() As Skupina
        Get
            Return New Skupina
        End Get
    End Property

    ''' <summary>
    ''' Stores the given object in the one shared slot that Open, ShowUI_Rezervace and
    ''' ShowUI_Objednavky call through. A later call replaces the object for every Skupina instance,
    ''' because the slot is shared and not held per instance.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        IxlezaInterfaceClass_Skupina.iInterfaceClass_Skupina = InterfaceClass
    End Sub

    ''' <summary>
    ''' Forwards to the object set by SetNew and passes its Boolean result back unchanged. Before
    ''' SetNew has run, the call goes to whatever the shared slot holds at that moment.
    ''' </summary>
    Public Function Open(ByVal IDSkupina As Integer) As Boolean Implements IxlezaInterface_Skupina.Open
        Return IxlezaInterfaceClass_Skupina.iInterfaceClass_Skupina.Open(IDSkupina)
    End Function

    ''' <summary>
    ''' Forwards to the object set by SetNew; nothing is kept locally.
    ''' </summary>
    Public Sub ShowUI_Rezervace(ByVal IDSkupina As Integer) Implements IxlezaInterface_Skupina.ShowUI_Rezervace
        IxlezaInterfaceClass_Skupina.iInterfaceClass_Skupina.ShowUI_Rezervace(IDSkupina)
    End Sub

    ''' <summary>
    ''' Forwards to the object set by SetNew, in the same way as ShowUI_Rezervace.
    ''' </summary>
    Public Sub ShowUI_Objednavky(ByVal IDSkupina As Integer) Implements IxlezaInterface_Skupina.ShowUI_Objednavky
        IxlezaInterfaceClass_Skupina.iInterfaceClass_Skupina.ShowUI_Objednavky(IDSkupina)
    End Sub

#End Region

    ''' <summary>
    ''' Gathers four figures for one group: stock from the summed MJ_FIFO of its cards,
    ''' reservations, availability as stock minus reservations, and the quantity to ship from
    ''' MJExpedice. The VsechnySklady flag widens the stock and reservation queries from IDSklad to
    ''' every warehouse. The shipping figure ignores both IDSklad and the flag, because MJExpedice
    ''' filters by the current connection's centre.
    ''' </summary>
    Public Shared ReadOnly Property MJZustatek(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, Optional ByVal VsechnySklady As Boolean = False) As ZustatekSkladoveKarty
        Get
            Dim zustatek As New ZustatekSkladoveKarty
            Try

                Dim cmd As SqlClient.SqlCommand
                ' Grouping by parent and warehouse and then filtering in HAVING leaves at most one
                ' row, so ExecuteScalar gets that single sum. A group with no cards in that
                ' warehouse gives no row at all.
                If VsechnySklady = False Then
                    cmd = New SqlClient.SqlCommand("SELECT     sum(MJ_FIFO) as MJ_FIFO FROM       SKLAD_Karty with(nolock) " & _
                                                   "INNER JOIN           SKLAD_Produkty with(nolock) ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " & _
                                                   "GROUP BY   SKLAD_Produkty.ID_Parent,SKLAD_Karty.ID_Sklad " & _
                                                   "HAVING     SKLAD_Produkty.ID_Parent=" & IDSkupina & " AND            SKLAD_Karty.ID_Sklad=" & IDSklad, Database.Connection)

                Else
                    ' Without the warehouse filter, the grouping is by ID_Parent only, so the sum
                    ' covers the group's cards in every warehouse.
                    cmd = New SqlClient.SqlCommand("SELECT     sum(MJ_FIFO) as MJ_FIFO FROM       SKLAD_Karty with(nolock) " & _
                                                   "           INNER JOIN           SKLAD_Produkty with(nolock) " & _
                                                   "          ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " & _
                                                   "GROUP BY   SKLAD_Produkty.ID_Parent HAVING     SKLAD_Produkty.ID_Parent=" & IDSkupina, Database.Connection)
                End If

                ' Appending an empty string turns a missing row, where ExecuteScalar returns
                ' Nothing, into text before Database.cSysnum converts it to a number.
                zustatek.MJSkladem = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                ' Reservations are read for the same warehouse scope as stock: IDSklad only, or
                ' every warehouse when VsechnySklady = True.
                Dim rezervaceFilter As String = ""
                If VsechnySklady = False Then rezervaceFilter = " WHERE ID_Sklad=" & IDSklad
                ' The query starts from the group's products and left-joins their cards, so a
                ' product with no card in scope gives a NULL that isnull counts as 0. Putting the
                ' warehouse filter inside the card subquery keeps those products in the join.
                cmd = New SqlClient.SqlCommand("SELECT         SUM(isnull(MJ_Rezervace,0)) as MJ_Rezervace" & _
                                               " FROM           (SELECT ID,ID_Parent FROM SKLAD_Produkty with (nolock) WHERE ID_Parent=" & IDSkupina & ")SKLAD_Produkty" & _
                                               "                LEFT JOIN" & _
                                               "                (SELECT ID_Produkt,ID_Sklad,MJ_Rezervace FROM SKLAD_Karty with (nolock)" & rezervaceFilter & ") SKLAD_Karty" & _
                                               "                 ON SKLAD_Karty.ID_Produkt=SKLAD_Produkty.ID  ", Database.Connection)
                zustatek.MJRezervace = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                ' Availability is derived, not read from the database. For example, 50 units on
                ' hand with 12 reserved give 38 available, and it goes negative when reservations
                ' exceed stock.
                zustatek.MJDispozice = zustatek.MJSkladem - zustatek.MJRezervace

                ' This runs two more queries of its own. If they fail, MJExpedice reports the
                ' error itself and returns 0, so this Try block does not see that failure.
                zustatek.MJExpedice = MJExpedice(IDSkupina)

                Return zustatek

            Catch ex As Exception
                ' In the Events interface, the error goes out as a UI event instead of a modal
                ' MsgBox. All handlers in this class follow the same split.
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                ' On any failure all four figures are zeroed together, so the caller never gets a
                ' mix of read values and defaults.
                zustatek.MJSkladem = 0.00
                zustatek.MJRezervace = 0.00
                zustatek.MJDispozice = 0.00
                zustatek.MJExpedice = 0.00
                Return zustatek
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same reservation query as in MJZustatek, but the warehouse comes from
    ''' CurrentConnection.mdCurrent.IDSklad and not from a parameter. The result therefore follows
    ''' whichever warehouse the current connection has selected.
    ''' </summary>
    Public Shared ReadOnly Property MJRezervace(ByVal IDSkupina As Integer) As Double
        Get
            Try
                Dim cmd As New SqlClient.SqlCommand("SELECT         SUM(isnull(MJ_Rezervace,0)) as MJ_Rezervace" & _
                                                    " FROM           (SELECT ID,ID_Parent FROM SKLAD_Produkty with (nolock) WHERE ID_Parent=" & IDSkupina & ")SKLAD_Produkty" & _
                                                    "                LEFT JOIN" & _
                                                    "                (SELECT ID_Produkt,ID_Sklad,MJ_Rezervace FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad & ") SKLAD_Karty" & _
                                                    "                 ON SKLAD_Karty.ID_Produkt=SKLAD_Produkty.ID  ", Database.Connection)
                ' The result is returned by assigning to the property name. The Catch overwrites
                ' it with 0 if anything before this point fails.
                MJRezervace = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                MJRezervace = 0.00
            End Try

        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the group-level MJ_Min of one group in one warehouse in
    ''' SKLAD_Produkty_MinMax. This is kept apart from the per-card Minimum_MJ values that
    ''' MinimumSummary adds to it.
    ''' </summary>
    Public Shared Property Minimum(ByVal IDSkupina As Integer, ByVal IDSklad As Integer) As Double
        Get
            Dim command As SqlClient.SqlCommand = Nothing
            Try
                ' The inner Try handles the error and the outer Finally closes the command.
                ' Because of this, the close still runs after the Return inside the inner block.
                Try
                    command = New SqlClient.SqlCommand("SELECT MJ_Min FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " ", Database.Connection)
                    ' Returns the first column of the first matching row, so if several MinMax
                    ' rows share the warehouse and group, only one of them is read.
                    Return Database.cSysnum(command.ExecuteScalar & "")
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Minimum = 0.00
                End Try
            Finally
                ' The command starts as Nothing so this Finally can still refer to it when the
                ' failure happens before the command is built.
                Database.Close(command)
            End Try
        End Get
        Set(ByVal value As Double)
            ' Writes an insert-or-update in a single batch. If no row exists for the warehouse and
            ' group, one is inserted with a new ID, the time and the current user. Otherwise only
            ' MJ_Min is changed, and ModifiedDate and ModifiedIDUser keep their old values.
            Dim command As New SqlClient.SqlCommand
            Try
                ' The new ID is the largest existing ID plus one, so a highest ID of 7 gives 8. On
                ' an empty table, isnull turns the NULL maximum into 0, giving 1. The value is
                ' formatted by Database.cSQLnum before it goes into the SQL text.
                command.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & _
                ") BEGIN " & _
                            "             INSERT INTO SKLAD_Produkty_MinMax (ID,ID_Skupina, ID_Sklad,MJ_Min,ModifiedDate,ModifiedIDUser) " & _
                            "            SELECT      isnull((SELECT Max(ID) FROM SKLAD_Produkty_MinMax),0) +1 ," & IDSkupina & ", " & IDSklad & ", " & Database.cSQLnum(value) & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & "  " & _
                            "END ELSE  " & _
                            " BEGIN    " & _
                            "             UPDATE SKLAD_Produkty_MinMax SET MJ_Min=" & Database.cSQLnum(value) & " WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " END "
                ' The connection is assigned after the text, and ExecuteNonQuery only needs both
                ' to be set before it runs. Its affected-row count is not used.
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try

        End Set
    End Property


    ''' <summary>
    ''' Mirrors Minimum for the MJ_Max column of the same SKLAD_Produkty_MinMax row, with the same
    ''' read, insert-or-update and close pattern.
    ''' </summary>
    Public Shared Property Maximum(ByVal IDSkupina As Integer, ByVal IDSklad As Integer) As Double
        Get
            Dim command As SqlClient.SqlCommand = Nothing
            Try
                Try
                    ' Returns the first column of the first matching row, exactly as the Minimum
                    ' getter does.
                    command = New SqlClient.SqlCommand("SELECT MJ_Max FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " ", Database.Connection)
                    Return Database.cSysnum(command.ExecuteScalar & "")
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Maximum = 0.00
                End Try
            Finally
                Database.Close(command)
            End Try
        End Get
        Set(ByVal value As Double)
            Dim command As New SqlClient.SqlCommand
            Try
                ' Like the Minimum setter, the insert branch sets only MJ_Max, so a row created
                ' here leaves MJ_Min at the column's default until Minimum is set.
                command.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & _
                ") BEGIN " & _
                            "             INSERT INTO SKLAD_Produkty_MinMax (ID,ID_Skupina, ID_Sklad,MJ_Max,ModifiedDate,ModifiedIDUser) " & _
                            "            SELECT      isnull((SELECT Max(ID) FROM SKLAD_Produkty_MinMax),0) +1 ," & IDSkupina & ", " & IDSklad & ", " & Database.cSQLnum(value) & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & "  " & _
                            "END ELSE  " & _
                            " BEGIN    " & _
                            "             UPDATE SKLAD_Produkty_MinMax SET MJ_Max=" & Database.cSQLnum(value) & " WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " END "
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The extra Seasson argument makes this a separate write-only overload of Minimum. It chooses
    ''' the column by appending the number to its name, so Seasson 3 writes MJ_Min3 and Seasson 0
    ''' writes MJ_Min0.
    ''' </summary>
    Public Shared WriteOnly Property Minimum(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal Seasson As Integer) As Double
        Set(ByVal value As Double)
            Dim command As New SqlClient.SqlCommand
            Try
                ' The row lookup still uses only warehouse and group, so every season column of
                ' that pair lives in the same MinMax row. The first season write for a pair
                ' creates that row.
                command.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & _
                ") BEGIN " & _
                            "             INSERT INTO SKLAD_Produkty_MinMax (ID,ID_Skupina, ID_Sklad,MJ_Min" & Seasson & ",ModifiedDate,ModifiedIDUser) " & _
                            "            SELECT      isnull((SELECT Max(ID) FROM SKLAD_Produkty_MinMax),0) +1 ," & IDSkupina & ", " & IDSklad & ", " & Database.cSQLnum(value) & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & "  " & _
                            "END ELSE  " & _
                            " BEGIN    " & _
                            "             UPDATE SKLAD_Produkty_MinMax SET MJ_Min" & Seasson & "=" & Database.cSQLnum(value) & " WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " END "
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Seasonal overload of Maximum: the number is appended in the same way, so Seasson 2 targets
    ''' MJ_Max2 in the shared MinMax row for the warehouse and group.
    ''' </summary>
    Public Shared WriteOnly Property Maximum(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal Seasson As Integer) As Double
        Set(ByVal value As Double)
            Dim command As New SqlClient.SqlCommand
            Try
                command.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_MinMax WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & _
                ") BEGIN " & _
                            "             INSERT INTO SKLAD_Produkty_MinMax (ID,ID_Skupina, ID_Sklad,MJ_Max" & Seasson & ",ModifiedDate,ModifiedIDUser) " & _
                            "            SELECT      isnull((SELECT Max(ID) FROM SKLAD_Produkty_MinMax),0) +1 ," & IDSkupina & ", " & IDSklad & ", " & Database.cSQLnum(value) & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & "  " & _
                            "END ELSE  " & _
                            " BEGIN    " & _
                            "             UPDATE SKLAD_Produkty_MinMax SET MJ_Max" & Seasson & "=" & Database.cSQLnum(value) & " WHERE ID_Sklad=" & IDSklad & " AND ID_Skupina=" & IDSkupina & " END "
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Adds up the per-card Minimum_MJ of the group's cards in one warehouse and then adds the
    ''' group-level MJ_Min. For example, cards at 5 and 3 with a group minimum of 10 give 18, and
    ''' when neither source has data the result is 0.00.
    ''' </summary>
    Public Shared ReadOnly Property MinimumSummary(ByVal IDSkupina As Integer, ByVal IDSklad As Integer) As Double
        Get
            Dim command As New SqlClient.SqlCommand
            command.Connection = Database.Connection
            Try

                ' The LEFT JOIN acts as an inner join here, because the WHERE on
                ' SKLAD_Produkty.ID_Parent drops cards without a product. The sum is held as
                ' Decimal(18,2), so it is rounded to two places before it comes back as a Double.
                command.CommandText = "DECLARE @MinVal Decimal(18,2) " & _
                                      "SET @MinVal = isnull((SELECT      sum(isnull(Minimum_MJ,0.00)) as Minimum_MJ                    FROM (SELECT    SKLAD_Karty.ID,                                                 SKLAD_Karty.ID_Sklad,                                                 SKLAD_Produkty.ID_Parent,                                                SKLAD_Karty.Minimum_MJ,                                                SKLAD_Karty.Maximum_MJ                      FROM           SKLAD_Karty with (nolock) LEFT JOIN                    SKLAD_Produkty with (nolock)  ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID WHERE       SKLAD_Produkty.ID_Parent = " & IDSkupina & " AND SKLAD_Karty.ID_Sklad=" & IDSklad & ") DTBL GROUP BY  ID_Sklad, ID_Parent),0.00) " & _
                                      " SET @MinVal = @MinVal + isnull((SELECT  MJ_Min FROM SKLAD_Produkty_MinMax WHERE ID_Skupina=" & IDSkupina & " AND ID_Sklad=" & IDSklad & "),0.00) SELECT @MinVal "

                ' If an exception is caught below, no value is assigned, so the getter ends with
                ' the Double default of 0.
                Return Database.cSysnum(command.ExecuteScalar & "")
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try

        End Get
    End Property


#Region "MaximumSummary"
    ''' <summary>
    ''' Maximum counterpart of MinimumSummary: per-card Maximum_MJ summed for the group in the
    ''' warehouse, plus the group-level MJ_Max from SKLAD_Produkty_MinMax.
    ''' </summary>
    Public Shared ReadOnly Property MaximumSummary(ByVal IDSkupina As Integer, ByVal IDSklad As Integer) As Double
        Get
            Dim command As New SqlClient.SqlCommand
            command.Connection = Database.Connection
            Try

                ' Each isnull wrapper turns a missing source into 0.00. A group with no cards but
                ' a MJ_Max of 40 gives 40, and a group with cards summing to 25 and no MinMax row
                ' gives 25.
                command.CommandText = "DECLARE @MaxVal Decimal(18,2) " & _
                                      "SET @MaxVal = isnull((SELECT      sum(isnull(Maximum_MJ,0.00)) as MJ_Maximum                    FROM (SELECT    SKLAD_Karty.ID,                                                 SKLAD_Karty.ID_Sklad,                                                 SKLAD_Produkty.ID_Parent,                                                SKLAD_Karty.Minimum_MJ,                                                SKLAD_Karty.Maximum_MJ                      FROM           SKLAD_Karty with (nolock) LEFT JOIN                    SKLAD_Produkty with (nolock)  ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID WHERE       SKLAD_Produkty.ID_Parent = " & IDSkupina & " AND SKLAD_Karty.ID_Sklad=" & IDSklad & ") DTBL GROUP BY  ID_Sklad, ID_Parent),0.00) " & _
                                      " SET @MaxVal = @MaxVal + isnull((SELECT  MJ_Max FROM SKLAD_Produkty_MinMax WHERE ID_Skupina=" & IDSkupina & " AND ID_Sklad=" & IDSklad & "),0.00) SELECT @MaxVal "

                ' As in MinimumSummary, a caught exception leaves no assigned value, so the
                ' property returns 0.
                Return Database.cSysnum(command.ExecuteScalar & "")


            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally
                Database.Close(command)
            End Try
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Sums Mnozstvi_Expedovat over open issue-type (Type_Vydejka) order lines for the group's
    ''' products. It runs two queries whose results are added: one for orders of the current centre,
    ''' and one for orders from centres linked to it in PROVOZOVNY_PripojeneStrediska. The scope is
    ''' the centre from CurrentConnection.mdCurrent, never a warehouse.
    ''' </summary>
    Public Shared ReadOnly Property MJExpedice(ByVal IDSkupina As Integer) As Double
        Get
            Try
                Dim cmd As SqlClient.SqlCommand
                ' MJ starts at the Double default of 0, and the two query results are added onto
                ' it in turn.
                Dim MJ As Double
                ' A line counts only while ordered minus delivered minus cancelled is above zero.
                ' Ordered 10, delivered 4 and cancelled 6 leave 0, so that line is left out, while
                ' ordered 10 and delivered 4 leave 6, so it is counted. The summed figure is
                ' Mnozstvi_Expedovat, not that remainder.
                cmd = New SqlClient.SqlCommand("SELECT          SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi" & _
                                               " FROM (SELECT       Mnozstvi,Mnozstvi_Dodano,Mnozstvi_Zruseno,Mnozstvi_Expedovat" & _
                                               " FROM         OBJEDNAVKY_Polozky with(nolock) " & _
                                               "             JOIN (SELECT * FROM OBJEDNAVKY with(nolock) WHERE ID_Typ=" & Core.Enums.ObjednavkaType.Type_Vydejka & ") OBJEDNAVKY ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                                               "             JOIN SKLAD_Produkty with (nolock) ON OBJEDNAVKY_Polozky.ID_Produkt=SKLAD_Produkty.ID" & _
                                               " WHERE        (isnull(Mnozstvi,0) - isnull(Mnozstvi_Dodano,0) - isnull(Mnozstvi_Zruseno,0)) > 0 AND" & _
                                               "             SKLAD_Produkty.ID_Parent=" & IDSkupina & " AND" & _
                                               "              OBJEDNAVKY.ID_Typ=" & Core.Enums.ObjednavkaType.Type_Vydejka & " AND" & _
                                               "              OBJEDNAVKY.ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & " ) DTBL  " & _
                                              "           ", Database.Connection)
                ' First part: orders whose own ID_Stredisko is the current centre.
                MJ += Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)


                ' Second part: the left join maps each order's centre to the centre it is attached
                ' to, and the WHERE keeps orders whose attached centre is the current one. Orders
                ' from centres with no link row drop out here.
                cmd = New SqlClient.SqlCommand("SELECT          SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi" & _
                                               " FROM (SELECT       Mnozstvi,Mnozstvi_Dodano,Mnozstvi_Zruseno,Mnozstvi_Expedovat" & _
                                               " FROM         OBJEDNAVKY_Polozky with(nolock) " & _
                                               "             JOIN (SELECT * FROM OBJEDNAVKY with(nolock) WHERE ID_Typ=" & Core.Enums.ObjednavkaType.Type_Vydejka & ") OBJEDNAVKY ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                                               "             JOIN SKLAD_Produkty with (nolock) ON OBJEDNAVKY_Polozky.ID_Produkt=SKLAD_Produkty.ID " & _
                                               "             LEFT JOIN PROVOZOVNY_PripojeneStrediska with (nolock) ON OBJEDNAVKY.ID_Stredisko=PROVOZOVNY_PripojeneStrediska.ID_Stredisko_Pripojene" & _
                                               " WHERE        (isnull(Mnozstvi,0) - isnull(Mnozstvi_Dodano,0) - isnull(Mnozstvi_Zruseno,0)) > 0 AND" & _
                                               "             SKLAD_Produkty.ID_Parent=" & IDSkupina & " AND" & _
                                               "              OBJEDNAVKY.ID_Typ=" & Core.Enums.ObjednavkaType.Type_Vydejka & " AND" & _
                                               "              PROVOZOVNY_PripojeneStrediska.ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ") DTBL  " & _
                                              "           ", Database.Connection)
                ' The total is the sum of both parts. When either query returns no row, only the
                ' other part adds to the result.
                MJ += Database.cSysnum(cmd.ExecuteScalar & "")

                Database.Close(cmd)
                Return MJ
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return 0.00
            End Try
        End Get
    End Property


    ''' <summary>
    ''' Sums the still-open quantity, Mnozstvi minus Mnozstvi_Odecet, over purchase-type
    ''' (Type_Nakup) order lines for the group's products. Only orders marked sent and not marked
    ''' completed count, and there is no warehouse or centre filter. A line with 20 ordered and 5
    ''' deducted adds 15, and a line at 0 or below is left out.
    ''' </summary>
    Public Shared ReadOnly Property MJObjednanoUDodavatele(ByVal IDSkupina As Integer) As Double
        Get
            Try

                ' Je_Vyrizeno and Je_Odeslano are wrapped in isnull, so a NULL completed flag
                ' counts as not completed and a NULL sent flag counts as not sent.
                Dim cmd As New SqlClient.SqlCommand("SELECT         SUM(isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Odecet,0.0)) as MJ" &
                                                    " FROM (SELECT OBJEDNAVKY_Polozky.* FROM OBJEDNAVKY_Polozky with (nolock) JOIN OBJEDNAVKY with (nolock) ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID" &
                                                    " JOIN SKLAD_Produkty with (nolock) ON OBJEDNAVKY_Polozky.ID_Produkt=SKLAD_Produkty.ID" &
                                                    " WHERE SKLAD_Produkty.ID_Parent=" & IDSkupina & " AND OBJEDNAVKY.ID_Typ=" & Core.Enums.ObjednavkaType.Type_Nakup &
                                                    " AND (isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Odecet,0.0)) > 0.0 AND isnull(Je_Vyrizeno,0)=0 AND isnull(Je_Odeslano,0)=1) OBJEDNAVKY_Polozky ", Database.Connection)
                ' The result is assigned to the property name. The Catch replaces it with 0 on
                ' failure.
                MJObjednanoUDodavatele = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                MJObjednanoUDodavatele = 0.00
            End Try
        End Get
    End Property


    ''' <summary>
    ''' Finds the earliest delivery date from now on among sent, uncompleted orders with order type
    ''' 2 that have a line with a non-zero quantity for one of the group's products. It returns that
    ''' date wrapped in the project's Core Global DateTime.
    ''' </summary>
    Public Shared ReadOnly Property TerminDodani(ByVal IDSkupina As Integer) As Global.Core.[Global].DateTime
        Get
            Try
                ' A line's own Termin takes precedence and the order's Termin is used only when
                ' the line has none. Dates before GETDATE() are dropped before MIN is taken. The
                ' WHERE on OBJEDNAVKY columns removes the rows that the left joins would otherwise
                ' keep for products without orders.
                Dim cmd As New SqlClient.SqlCommand("SELECT  MIN(Termin) as Termin, IDSkupina" &
                                                            "    FROM (			 SELECT	isnull(OBJEDNAVKY_Polozky.Termin,OBJEDNAVKY.Termin) as Termin , " &
                                                            "		        OBJEDNAVKY_Polozky.ID_Produkt  as IDProdukt, " &
                                                            "		        Produkty.ID_Parent as IDSkupina" &
                                                            " FROM	    (SELECT ID, ID_Parent FROM SKLAD_Produkty  with (nolock) WHERE ID_Parent=" & IDSkupina & ") Produkty " &
                                                            "		        LEFT JOIN " &
                                                            "		        OBJEDNAVKY_Polozky with (nolock) ON Produkty.ID=OBJEDNAVKY_Polozky.ID_Produkt  " &
                                                            "		        LEFT JOIN " &
                                                            "		        OBJEDNAVKY with (nolock) ON OBJEDNAVKY.ID = OBJEDNAVKY_Polozky.ID_Objednavka " &
                                                            " WHERE	OBJEDNAVKY.ID_Typ = 2   " &
                                                            "		        AND OBJEDNAVKY.Je_Vyrizeno=0 AND OBJEDNAVKY.Je_Odeslano=1 " &
                                                            "		        AND OBJEDNAVKY_Polozky.Mnozstvi != 0 ) DTBL" &
                                                            " WHERE Termin >= GETDATE() " &
                                                            " GROUP BY IDSkupina   " &
                                                            "", Database.Connection)
                ' ExecuteScalar takes the first column of the first row, which is the MIN(Termin)
                ' for the single grouped IDSkupina. When no line qualifies, Nothing is passed to
                ' the DateTime constructor.
                TerminDodani = New Global.Core.[Global].DateTime(cmd.ExecuteScalar)
                Database.Close(cmd)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Private_Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                ' A failure gives Nothing rather than a DateTime instance, so callers have to
                ' handle a Nothing result.
                TerminDodani = Nothing
            End Try
        End Get
    End Property

End Class
End Namespace
