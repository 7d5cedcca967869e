Imports System.Data.SqlClient
Imports ADODB
Imports Core.NETCore

Namespace Ucto.Nastaveni
''' <summary>
''' Default posting accounts, read from and written to UCTO_SET_Predkontace, mostly per cost centre.
''' Lookups use isnull(ID_Stredisko,-1), so IDStredisko = -1 selects the row whose ID_Stredisko is
''' NULL (or -1). Only rows with Active=1 count. If several active rows match, getters read the
''' first row returned (there is no ORDER BY), while setters update all of them.
''' </summary>
Public Class Predkontace
    ''' <summary>
    ''' Connection that every instance property passes to Recordset.Open as Me.ADO. Inside those
    ''' properties a local Recordset is also named ADO and hides this field, so the connection is
    ''' reached there only through Me.ADO. ControlSettingPart and Samozdnaneni_DPH never use it and
    ''' go through NETCore.Database.Connection. So even an instance built with CustomInstance runs
    ''' its row check on that shared connection.
    ''' </summary>
    Dim ADO As Connection = Nothing

    ''' <summary>
    ''' The connection is stored as given, with no check, and nothing is opened here. Every later
    ''' read or write on this instance runs on that connection, so it has to be open before any
    ''' property is used.
    ''' </summary>
    Sub New(ByVal AdoCn As Connection)
        ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Builds a new instance on every access, bound to the current connection at that moment.
    ''' Nothing is cached.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Predkontace
        Get
            ' CurrentConnection.mdCurrent.ADO is read at the moment of access. An instance taken
            ' earlier keeps the connection it got then, while a new access picks up whatever is
            ' current now.
            Return New Predkontace(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    ''' <summary>
    ''' Same as the constructor. It exists so callers can bind reads and writes to another ADO
    ''' connection.
    ''' </summary>
    Public Shared ReadOnly Property CustomInstance(AdoCn As Connection) As Predkontace
        Get
            ' Only the instance properties follow the passed connection. The row check in
            ' ControlSettingPart and the shared Samozdnaneni_DPH still run on
            ' NETCore.Database.Connection.
            Return New Predkontace(AdoCn)
        End Get
    End Property

    '*******************************
    '***    ZAJISTOVACI         ****
    '***   DEKLARACE             ****
    '*****************************
    Public Shared Sub ControlSettingPart(ByVal IDStredisko As Integer)
        ' Every cost-centre getter and setter calls this first, so each such access costs at least
        ' one extra query. For IDStredisko = 5 the count text ends in "isnull(ID_Stredisko,-1)=5
        ' AND Active=1". For -1 it ends in "=-1", which matches rows whose ID_Stredisko is NULL or
        ' -1. The Try wraps both commands. Any exception is reported below and not rethrown, so
        ' the caller goes on to its own SELECT or UPDATE as if the check had passed.
        Try
            'kontrola na prazdnou classu
            Dim CMD As SqlCommand = New SqlCommand("SELECT count(ID) FROM UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1 ", NETCore.Database.Connection)
            ' ExecuteScalar returns the count. Appending "" turns a null result into "", and
            ' Val("") gives 0, so a failed or empty count is treated as "no row".
            If Val(CMD.ExecuteScalar & "") > 0 Then
                ' On this path at least one active row already exists. The command goes through
                ' Database.Close before the early exit, so the UPDATE below runs only when the
                ' count came back as 0.
                Database.Close(CMD)
                Exit Sub
            End If

            ' Reached when the count was 0, or when it was null and Val turned it into 0.
            Database.Close(CMD)
            'kontrola na prazdnou classu
            CMD = New SqlCommand("UPDATE UCTO_SET_Predkontace SET    ID_Stredisko=" & IDStredisko & " , Active=1 WHERE  ID=" & Database.NewID("UCTO_SET_Predkontace"), NETCore.Database.Connection)
            ' ExecuteNonQuery raises no error when no row has that ID. It just affects zero rows,
            ' and the count at the top then finds nothing again on the next call.
            CMD.ExecuteNonQuery()
            ' This is reached only when the UPDATE did not throw. An exception jumps straight to
            ' the handler, so this close is skipped on that path.
            Database.Close(CMD)

        Catch ex As Exception
            ' For this interface type the error goes out as an event instead of a modal message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' GetCurrentMethod.ToString yields the method signature, so the text names
                ' ControlSettingPart with its Integer parameter. It is followed by the full
                ' exception text, including the stack trace.
                EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                ' MsgBox is modal, so the property access that called ControlSettingPart waits
                ' here until the user dismisses the box. It then continues with its own query.
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' This is the Default property, so indexing an instance directly, e.g. p(5), reads or writes
    ''' the received-invoice account for cost centre 5. The placeholder is returned only when no
    ''' active row exists. A row whose column is NULL gives "" instead.
    ''' </summary>
    Default Public Property FakturyPrijate(ByVal IDStredisko As Integer, Optional ByVal IDKontakt As Integer = -1) As String
        Get
            ' The row check runs before the SELECT. By the time the recordset opens on Me.ADO, any
            ' activation done by ControlSettingPart on the other connection has already been
            ' issued.
            ControlSettingPart(IDStredisko)
            ' This local Recordset hides the ADO field for the rest of the getter. The SQL runs on
            ' the instance connection through Me.ADO, with a dynamic, read-only cursor.
            Dim ADO As New Recordset
            ' Only the first returned row is read. The placeholder is used only when no active row
            ' exists.
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ' EOF is False as soon as the query returned at least one row. The cursor then sits on
            ' the first row, and only that row is read.
            If ADO.EOF = False Then
                ' Appending "" turns a DBNull value into "" before Trim, so a NULL column gives ""
                ' instead of raising. A stored value of " 321100 " comes back as "321100".
                FakturyPrijate = Trim(ADO.Fields("UCT_PrijateFaktury").Value & "")
            Else
                ' Reached only when the SELECT returned nothing, for example when the update in
                ' ControlSettingPart matched no row or its exception was reported and swallowed.
                FakturyPrijate = "000-000-PF0000-000"
            End If
            ' Closing releases the read-only cursor on Me.ADO. Dropping the local reference
            ' afterwards leaves nothing held between calls.
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ' The setter runs the same row check first, so the UPDATE below has an active row to
            ' change when one could be found or activated. If none matches, the UPDATE changes
            ' zero rows and raises nothing.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' The value is trimmed and single quotes are doubled before being spliced into the
            ' SQL, e.g. O'B becomes O''B. All setters in this class use the same pattern. The
            ' UPDATE returns no rows, so ADO leaves the recordset closed. Calling Close on it
            ' would raise an error, which is why only the reference is released.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_PrijateFaktury='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set

    End Property
    ''' <summary>
    ''' Shared, unlike the other settings, so it always works on NETCore.Database.Connection. The
    ''' value is True only when the column value is exactly 1. A missing row or a NULL gives "" and
    ''' then 0, so the result is False.
    ''' </summary>
    Public Shared Property Samozdnaneni_DPH(ByVal IDStredisko As Integer) As Boolean
        Get
            ' Shared code has no Me, so both the row check and the read go through
            ' NETCore.Database.Connection, whichever instance or connection the caller holds
            ' elsewhere.
            ControlSettingPart(IDStredisko)
            'kontrola na prazdnou classu
            Dim CMD As SqlCommand = New SqlCommand("SELECT Samozdaneni from UCTO_SET_Predkontace with (nolock) where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", NETCore.Database.Connection)
            ' ExecuteScalar takes the first column of the first returned row, so when several
            ' active rows match, only one of them decides. A stored 1 gives True, while 0 or 2
            ' gives False.
            If Val(CMD.ExecuteScalar & "") = 1 Then
                Samozdnaneni_DPH = True
            Else
                Samozdnaneni_DPH = False
            End If
            ' The command is handed to NETCore.Database.Close on the same shared connection that
            ' ran it.
            NETCore.Database.Close(CMD)
        End Get

        Set(ByVal Value As Boolean)
            ' The active row is ensured on the shared connection before it is updated, matching
            ' the getter.
            ControlSettingPart(IDStredisko)
            ' IIf picks 1 or 0, and the number is concatenated into the SQL. For True and cost
            ' centre 5 the text reads "SET Samozdaneni=1 where isnull(ID_Stredisko,-1)=5 AND
            ' Active=1", and that is the only pair of values the getter's test of = 1 expects.
            Dim CMD As New SqlCommand("UPDATE UCTO_SET_Predkontace SET Samozdaneni=" & IIf(Value = True, 1, 0) & " " &
                                      "where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", NETCore.Database.Connection)
            ' The affected-row count is not checked, so zero matching rows passes without an
            ' error.
            CMD.ExecuteNonQuery()
            NETCore.Database.Close(CMD)
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes UCT_DPH_Samozdaneni_Vstup on the instance connection. Unlike
    ''' FakturyPrijate, the fallback comes from SQL isnull. A row whose column is NULL gives
    ''' "000-000-PFZ000-000", while a missing row gives "".
    ''' </summary>
    Public Property Samozdnaneni_DPH_UcetVstup(ByVal IDStredisko As Integer, Optional ByVal IDKontakt As Integer = -1) As String
        Get
            ControlSettingPart(IDStredisko)
            'kontrola na prazdnou classu
            Dim ADO As New Recordset
            ' The isnull expression produces an unnamed column, which is why the value is read
            ' below by position with Fields(0) and not by name.
            ADO.Open("SELECT isnull(UCT_DPH_Samozdaneni_Vstup,'000-000-PFZ000-000') from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The SQL isnull has already replaced NULL, so the & "" only guards the
                ' conversion. Trim strips spaces stored around the account.
                Samozdnaneni_DPH_UcetVstup = Trim(ADO.Fields(0).Value & "")
            Else
                ' With no active row the result is "", the reverse of the field-level getters,
                ' which return their placeholder in that case.
                Samozdnaneni_DPH_UcetVstup = ""
            End If
            ADO.Close()
            ADO = Nothing
        End Get
        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Writing "" stores an empty string, not NULL. The getter's isnull fallback then no
            ' longer applies, and it returns "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_DPH_Samozdaneni_Vstup='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Works like Samozdnaneni_DPH_UcetVstup but on UCT_DPH_Samozdaneni_Vystup. Both fall back to
    ''' the same text "000-000-PFZ000-000", so after a fallback the input and output settings cannot
    ''' be told apart.
    ''' </summary>
    Public Property Samozdnaneni_DPH_UcetVystup(ByVal IDStredisko As Integer, Optional ByVal IDKontakt As Integer = -1) As String
        Get
            ControlSettingPart(IDStredisko)
            'kontrola na prazdnou classu
            Dim ADO As New Recordset
            ' Like the input variant, NULL is turned into the placeholder in SQL and the unnamed
            ' column is read by index.
            ADO.Open("SELECT isnull(UCT_DPH_Samozdaneni_Vystup,'000-000-PFZ000-000') from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                Samozdnaneni_DPH_UcetVystup = Trim(ADO.Fields(0).Value & "")
            Else
                ' No active row gives "", not the placeholder.
                Samozdnaneni_DPH_UcetVystup = ""
            End If
            ADO.Close()
            ADO = Nothing
        End Get
        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and read back as "". Only a NULL column makes the
            ' getter return the placeholder.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_DPH_Samozdaneni_Vystup='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' A flag kept in Rezim_VydanychDobropisu as 1 or 0. It is read and written through the
    ''' instance connection, not the shared one used by Samozdnaneni_DPH.
    ''' </summary>
    Public Property Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni(ByVal IDStredisko As Integer) As Boolean
        Get
            ControlSettingPart(IDStredisko)
            'kontrola na prazdnou classu
            Dim ADO As New Recordset
            ' isnull(...,0) turns a NULL column into 0, so the getter below never sees DBNull.
            ADO.Open("SELECT isnull(Rezim_VydanychDobropisu,0) from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Val of the text is compared with 1. A stored 1 gives True, while 0 or any other
                ' number such as 2 gives False. CBool turns the Object returned by IIf into a
                ' Boolean.
                Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni = CBool(IIf(Val(ADO.Fields(0).Value & "") = 1, True, False))
            Else
                ' A missing active row gives False, the same as a stored 0 or NULL.
                Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni = False
            End If
            ADO.Close()
            ADO = Nothing
        End Get
        Set(ByVal Value As Boolean)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' True is written as 1 and False as 0, the two values the getter distinguishes.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET Rezim_VydanychDobropisu=" & IIf(Value = True, 1, 0) & " " &
                     "where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account paired with the flag above, kept in Rezim_VydanychDobropisu_UCT. A NULL column gives
    ''' the all-zero placeholder through SQL isnull, while a missing row gives "".
    ''' </summary>
    Public Property Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni_UCET(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            'kontrola na prazdnou classu
            Dim ADO As New Recordset
            ' The unnamed isnull column is read below with Fields(0).
            ADO.Open("SELECT isnull(Rezim_VydanychDobropisu_UCT,'000-000-000000-000') from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni_UCET = Trim(ADO.Fields(0).Value & "")
            Else
                ' With no active row the result is "", not the all-zero placeholder that a NULL
                ' column produces.
                Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni_UCET = ""
            End If
            ADO.Close()
            ADO = Nothing
        End Get
        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Storing "" leaves an empty string, which the getter returns as "". The all-zero
            ' placeholder appears only for NULL.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET Rezim_VydanychDobropisu_UCT='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Posting side for received invoices. A missing row also gives neni_.
    ''' </summary>
    Public Property FakturyPrijateStrana(ByVal IDStredisko As Integer) As Ucto.Enums.StranaUctu
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' The whole row is selected, and the side column is then picked out by name.
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Val of the trimmed text: "1" maps to MD, "2" maps to DL. Anything else,
                ' including NULL (read as "" and then 0) or non-numeric text, maps to neni_.
                Dim IDStrana As Double = Val(Trim(ADO.Fields("UCT_PrijateFaktury_Strana").Value & ""))
                If IDStrana = 1 Then
                    FakturyPrijateStrana = Ucto.Enums.StranaUctu.MD
                ElseIf IDStrana = 2 Then
                    FakturyPrijateStrana = Ucto.Enums.StranaUctu.DL
                Else
                    FakturyPrijateStrana = Ucto.Enums.StranaUctu.neni_
                End If
            Else
                FakturyPrijateStrana = Ucto.Enums.StranaUctu.neni_
            End If
            ' The read-only cursor is closed and the local reference dropped, as in the other
            ' getters.
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As Ucto.Enums.StranaUctu)
            ' The row check runs before writing the side, as in the string setters.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset

            ' This writes the enum's numeric value. The getter maps back only 1 and 2, so a round
            ' trip returns MD or DL only if those members have the values 1 and 2.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_PrijateFaktury_Strana=" & Value & " where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property


    ''' <summary>
    ''' The placeholder is returned only when no active row exists. A NULL column gives "".
    ''' </summary>
    Public Property FakturyPrijateDPH(ByVal IDStredisko As Integer) As String
        Get
            ' The check runs first. The placeholder "000-000-PFDPH0-000" below is reached only
            ' when no active row comes back.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The column UCT_PrijateFaktury_DPH is read from the first active row. NULL
                ' becomes "" through the & "".
                FakturyPrijateDPH = Trim(ADO.Fields("UCT_PrijateFaktury_DPH").Value & "")
            Else
                FakturyPrijateDPH = "000-000-PFDPH0-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset

            ' Writing "" stores an empty string. Because a row then exists, the getter returns ""
            ' rather than its placeholder.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_PrijateFaktury_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Same read and write pattern as FakturyPrijate, for UCT_VydaneFaktury, but it is not the
    ''' default property and takes no IDKontakt. The placeholder "000-000-VF0000-000" is returned
    ''' only when no active row exists.
    ''' </summary>
    Public Property FakturyVydane(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Only the first active row is read. A NULL column gives "".
                FakturyVydane = Trim(ADO.Fields("UCT_VydaneFaktury").Value & "")
            Else
                FakturyVydane = "000-000-VF0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' The value is trimmed and quote-doubled like every other setter, then written to
            ' every active row for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_VydaneFaktury='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account kept in UCT_Zaloha_Prijata_Sluzby. It has its own placeholder "000-000-ZALPSL-000",
    ''' returned only when no active row exists.
    ''' </summary>
    Public Property ZalohyPrijate_Sluzby(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The first active row's column is trimmed. A NULL column gives "".
                ZalohyPrijate_Sluzby = Trim(ADO.Fields("UCT_Zaloha_Prijata_Sluzby").Value & "")
            Else
                ZalohyPrijate_Sluzby = "000-000-ZALPSL-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as ''. The getter then returns "" and no longer falls back
            ' to the placeholder.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Prijata_Sluzby='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account kept in UCT_Zaloha_Prijata_Zbozi. Its placeholder "000-000-ZALPZB-000" is also used
    ''' by ZalohyPrijate_Investice, ZalohyPrijate_DPH and ZalohyZaplacene_DPH.
    ''' </summary>
    Public Property ZalohyPrijate_Zbozi(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            ' This getter builds the result in the local Vystup and returns it at the end, instead
            ' of assigning to the property name. The value returned is the same either way.
            Dim ADO As New Recordset, Vystup As String = ""
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' A NULL column gives "". Only a missing row gives the placeholder below.
                Vystup = Trim(ADO.Fields("UCT_Zaloha_Prijata_Zbozi").Value & "")
            Else
                Vystup = "000-000-ZALPZB-000"
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Writing the placeholder text itself stores it literally, so the getter returns it
            ' even though a row exists.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Prijata_Zbozi='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account kept in UCT_Zaloha_Prijata_Investice. It follows the same read and write rules as
    ''' the services and goods variants.
    ''' </summary>
    Public Property ZalohyPrijate_Investice(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The first active row is read. NULL gives "" rather than the shared placeholder.
                ZalohyPrijate_Investice = Trim(ADO.Fields("UCT_Zaloha_Prijata_Investice").Value & "")
            Else
                ' Uses the same placeholder as ZalohyPrijate_Zbozi, so after a fallback the two
                ' settings cannot be told apart.
                ZalohyPrijate_Investice = "000-000-ZALPZB-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre, after the row check in
            ' ControlSettingPart.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Prijata_Investice='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account kept in UCT_Zaloha_Prijata_DPH. The result is built in Vystup and returned, like
    ''' ZalohyPrijate_Zbozi.
    ''' </summary>
    Public Property ZalohyPrijate_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset, Vystup As String = ""
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' A NULL column gives "". The placeholder is reached only with no active row.
                Vystup = Trim(ADO.Fields("UCT_Zaloha_Prijata_DPH").Value & "")
            Else
                ' Uses the same placeholder as the received-goods advance.
                Vystup = "000-000-ZALPZB-000"
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and read back as "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Prijata_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Account kept in UCT_Zaloha_Zaplacena_Sluzby. Its own placeholder "000-000-ZALZSL-000" is
    ''' returned only when no active row exists.
    ''' </summary>
    Public Property ZalohyZaplacene_Sluzby(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from the first active row, with NULL turned into "".
                ZalohyZaplacene_Sluzby = Trim(ADO.Fields("UCT_Zaloha_Zaplacena_Sluzby").Value & "")
            Else
                ZalohyZaplacene_Sluzby = "000-000-ZALZSL-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre. Storing "" makes the getter return
            ' "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Zaplacena_Sluzby='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Account kept in UCT_Zaloha_Zaplacena_Zbozi. Its placeholder "000-000-ZALZZB-000" is shared
    ''' with ZalohyZaplacene_Investice.
    ''' </summary>
    Public Property ZalohyZaplacene_Zbozi(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' A NULL column gives "". Only a missing row reaches the placeholder.
                ZalohyZaplacene_Zbozi = Trim(ADO.Fields("UCT_Zaloha_Zaplacena_Zbozi").Value & "")
            Else
                ZalohyZaplacene_Zbozi = "000-000-ZALZZB-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' The value is trimmed and quote-doubled before it is spliced into the UPDATE, as in
            ' the other setters.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Zaplacena_Zbozi='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Account kept in UCT_Zaloha_Zaplacena_Investice, read and written through the instance
    ''' connection.
    ''' </summary>
    Public Property ZalohyZaplacene_Investice(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Only the first active row is read. NULL becomes "".
                ZalohyZaplacene_Investice = Trim(ADO.Fields("UCT_Zaloha_Zaplacena_Investice").Value & "")
            Else
                ' Uses the same placeholder as ZalohyZaplacene_Zbozi.
                ZalohyZaplacene_Investice = "000-000-ZALZZB-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Storing "" leaves an empty string, so the getter no longer returns the placeholder.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Zaplacena_Investice='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Account kept in UCT_Zaloha_Zaplacena_DPH. The result is built in Vystup and returned at the
    ''' end.
    ''' </summary>
    Public Property ZalohyZaplacene_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset, Vystup As String = ""
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' A NULL column gives "". The placeholder below applies only to a missing row.
                Vystup = Trim(ADO.Fields("UCT_Zaloha_Zaplacena_DPH").Value & "")
            Else
                ' Uses the placeholder of the received-goods advance, not one for paid advances.
                Vystup = "000-000-ZALPZB-000"
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zaloha_Zaplacena_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' VAT account for issued invoices, kept in UCT_VydaneFaktury_DPH. Its own placeholder
    ''' "000-000-EFVDPH-000" is returned only when no active row exists.
    ''' </summary>
    Public Property FakturyVydaneDPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from the first active row. A NULL column gives "".
                FakturyVydaneDPH = Trim(ADO.Fields("UCT_VydaneFaktury_DPH").Value & "")
            Else
                FakturyVydaneDPH = "000-000-EFVDPH-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and then read back as "", not as the placeholder.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_VydaneFaktury_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Posting side for issued invoices, kept in UCT_VydaneFaktury_Strana. It uses the same 1/2
    ''' mapping as FakturyPrijateStrana, and a missing row gives neni_.
    ''' </summary>
    Public Property FakturyVydaneStrana(ByVal IDStredisko As Integer) As Ucto.Enums.StranaUctu
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Val parses the leading number of the trimmed text. "1" gives MD and "2" gives
                ' DL, while "", NULL or text that is not a number all give 0 and so neni_.
                Dim IDStrana As Double = Val(Trim(ADO.Fields("UCT_VydaneFaktury_Strana").Value & ""))
                If IDStrana = 1 Then
                    FakturyVydaneStrana = Ucto.Enums.StranaUctu.MD
                ElseIf IDStrana = 2 Then
                    FakturyVydaneStrana = Ucto.Enums.StranaUctu.DL
                Else
                    FakturyVydaneStrana = Ucto.Enums.StranaUctu.neni_
                End If
            Else
                FakturyVydaneStrana = Ucto.Enums.StranaUctu.neni_
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As Ucto.Enums.StranaUctu)
            ' The row is ensured first, so the numeric side is written into an existing active row
            ' when the check succeeds.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' This writes the enum's numeric value. The getter maps back only 1 and 2, so any
            ' other stored value reads back as neni_.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_VydaneFaktury_Strana=" & Value & " where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Cash account kept in UCT_Pokladna. The placeholder "000-000-POKLAD-000" is returned only
    ''' when no active row exists.
    ''' </summary>
    Public Property Pokladna(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from the first active row. NULL becomes "".
                Pokladna = Trim(ADO.Fields("UCT_Pokladna").Value & "")
            Else
                Pokladna = "000-000-POKLAD-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ' As in the other setters, an active row is ensured here first.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' The value is trimmed and quote-doubled, then written to every active row for the
            ' cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Pokladna='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set

    End Property
    ''' <summary>
    ''' VAT account for cash, kept in UCT_Pokladna_DPH. The placeholder "000-000-PKLDPH-000" applies
    ''' only when no active row is found.
    ''' </summary>
    Public Property PokladnaDPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' A NULL column gives "" rather than the placeholder.
                PokladnaDPH = Trim(ADO.Fields("UCT_Pokladna_DPH").Value & "")
            Else
                PokladnaDPH = "000-000-PKLDPH-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Storing "" leaves an empty string, which the getter returns as "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Pokladna_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Per cost centre. The overload below with a Strana argument is keyed by bank account instead.
    ''' </summary>
    Public Property Banka(ByVal IDStredisko As Integer) As String
        Get
            ' Banka(x) with one argument resolves to this read-write property, while Banka(x,
            ' Strana) resolves to the read-only overload that reads UCTO_SET_Predkontace_Banka.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from UCT_Banka on the first active row. NULL gives "".
                Banka = Trim(ADO.Fields("UCT_Banka").Value & "")
            Else
                ' The placeholder "000-000-EBANKA-000" is returned only when the cost centre has
                ' no active row.
                Banka = "000-000-EBANKA-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre. The per-account table of the
            ' overload is not touched.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Banka='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Stock account kept in UCT_Sklad, with placeholder "000-000-ESKLAD-000" for a missing row.
    ''' </summary>
    Public Property Sklad(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from the first active row. A NULL column gives "".
                Sklad = Trim(ADO.Fields("UCT_Sklad").Value & "")
            Else
                Sklad = "000-000-ESKLAD-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and read back as "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Sklad='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' The MD and DL, base and VAT variants all fall back to the same placeholder, so a fallback
    ''' does not show which one was missing.
    ''' </summary>
    Public Property SmlouvaZavazek_MD(ByVal IDStredisko As Integer) As String
        Get
            ' Every contract variant in this class reads the whole row and then picks its own
            ' column by name. Only the column name and the placeholder differ.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' Read from UCT_SmlouvaZavazek_MD. NULL gives "" while a missing row gives the
                ' shared placeholder.
                SmlouvaZavazek_MD = Trim(ADO.Fields("UCT_SmlouvaZavazek_MD").Value & "")
            Else
                SmlouvaZavazek_MD = "000-000-SZ0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaZavazek_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The DL side of the liability contract, in UCT_SmlouvaZavazek_DL.
    ''' </summary>
    Public Property SmlouvaZavazek_DL(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The first active row's value is trimmed. NULL gives "".
                SmlouvaZavazek_DL = Trim(ADO.Fields("UCT_SmlouvaZavazek_DL").Value & "")
            Else
                SmlouvaZavazek_DL = "000-000-SZ0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and read back as "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaZavazek_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' VAT account on the MD side of the liability contract, in UCT_SmlouvaZavazek_MD_DPH.
    ''' </summary>
    Public Property SmlouvaZavazek_MD_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' NULL gives "". Only a missing row reaches "000-000-SZ0000-000".
                SmlouvaZavazek_MD_DPH = Trim(ADO.Fields("UCT_SmlouvaZavazek_MD_DPH").Value & "")
            Else
                SmlouvaZavazek_MD_DPH = "000-000-SZ0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written after the row check, to all active rows for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaZavazek_MD_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' VAT account on the DL side of the liability contract, in UCT_SmlouvaZavazek_DL_DPH.
    ''' </summary>
    Public Property SmlouvaZavazek_DL_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The first active row is read. NULL gives "".
                SmlouvaZavazek_DL_DPH = Trim(ADO.Fields("UCT_SmlouvaZavazek_DL_DPH").Value & "")
            Else
                SmlouvaZavazek_DL_DPH = "000-000-SZ0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value stays an empty string, so the getter returns "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaZavazek_DL_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The four receivable-contract variants share one placeholder, like the liability-contract
    ''' ones.
    ''' </summary>
    Public Property SmlouvaPohledavka_MD(ByVal IDStredisko As Integer) As String
        Get
            ' Reads UCT_SmlouvaPohledavka_MD. A missing row gives "000-000-SP0000-000".
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' NULL in the first active row gives "".
                SmlouvaPohledavka_MD = Trim(ADO.Fields("UCT_SmlouvaPohledavka_MD").Value & "")
            Else
                SmlouvaPohledavka_MD = "000-000-SP0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written to every active row for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaPohledavka_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The DL side of the receivable contract, in UCT_SmlouvaPohledavka_DL.
    ''' </summary>
    Public Property SmlouvaPohledavka_DL(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The trimmed value of the first active row. NULL gives "".
                SmlouvaPohledavka_DL = Trim(ADO.Fields("UCT_SmlouvaPohledavka_DL").Value & "")
            Else
                SmlouvaPohledavka_DL = "000-000-SP0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Storing "" leaves an empty string, which the getter returns unchanged.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaPohledavka_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' VAT account on the MD side of the receivable contract, in UCT_SmlouvaPohledavka_MD_DPH.
    ''' </summary>
    Public Property SmlouvaPohledavka_MD_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' NULL gives "". Only a missing row gives the shared placeholder.
                SmlouvaPohledavka_MD_DPH = Trim(ADO.Fields("UCT_SmlouvaPohledavka_MD_DPH").Value & "")
            Else
                SmlouvaPohledavka_MD_DPH = "000-000-SP0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' Written after the row check, to all active rows for the cost centre.
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaPohledavka_MD_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' VAT account on the DL side of the receivable contract, in UCT_SmlouvaPohledavka_DL_DPH.
    ''' </summary>
    Public Property SmlouvaPohledavka_DL_DPH(ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                ' The first active row's value is trimmed. NULL gives "".
                SmlouvaPohledavka_DL_DPH = Trim(ADO.Fields("UCT_SmlouvaPohledavka_DL_DPH").Value & "")
            Else
                SmlouvaPohledavka_DL_DPH = "000-000-SP0000-000"
            End If
            ADO.Close()
            ADO = Nothing
        End Get

        Set(ByVal Value As String)
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' An empty value is stored as '' and read back as "".
            ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_SmlouvaPohledavka_DL_DPH='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ADO = Nothing
        End Set
    End Property
    ''' <summary>
    ''' There is no EOF check. ADO raises an error when Fields is read with no current row, so this
    ''' relies on ControlSettingPart having produced an active row. For a Strana other than MD or
    ''' DL, the result is "".
    ''' </summary>
    Public Property Zapocet(ByVal Strana As Ucto.Enums.StranaUctu, ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            ' Vystup starts as "". For neni_, no Select case matches and Fields is never touched,
            ' so that call returns "" even when no row exists.
            Dim ADO As New Recordset, Vystup As String = ""
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ' MD reads UCT_Zapocet_MD and DL reads UCT_Zapocet_DL from the first active
                    ' row. NULL gives "".
                    Vystup = Trim(ADO.Fields("UCT_Zapocet_MD").Value & "")
                Case Ucto.Enums.StranaUctu.DL
                    Vystup = Trim(ADO.Fields("UCT_Zapocet_DL").Value & "")
            End Select
            ' The cursor is closed on every path, because no Select branch returns early.
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ' The row check runs even when Strana will lead to no write below.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            ' For a Strana other than MD or DL, nothing is written.
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zapocet_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Case Ucto.Enums.StranaUctu.DL
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Zapocet_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End Select

            ' For a Strana other than MD or DL the Recordset was never opened, so only the
            ' reference is dropped.
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' The all-zero default is returned only when Strana is neither MD nor DL. With a row present,
    ''' a NULL column gives "". With no row, reading Fields raises an error.
    ''' </summary>
    Public Property Factoring(ByVal Strana As Ucto.Enums.StranaUctu, ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            ' The start value differs from Zapocet. For the same neni_ call, Zapocet returns ""
            ' while Factoring returns "000-000-000000-000".
            Dim ADO As New Recordset, Vystup As String = "000-000-000000-000"
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ' MD reads UCT_Factoring_MD and DL reads UCT_Factoring_DL, both from the first
                    ' active row.
                    Vystup = Trim(ADO.Fields("UCT_Factoring_MD").Value & "")
                Case Ucto.Enums.StranaUctu.DL
                    Vystup = Trim(ADO.Fields("UCT_Factoring_DL").Value & "")
            End Select
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ' The row is ensured first. The UPDATE below then runs only for MD or DL.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Factoring_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Case Ucto.Enums.StranaUctu.DL
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Factoring_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End Select

            ' Nothing was opened for any other Strana, so releasing the reference is all that
            ' happens in that case.
            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes through the instance connection.
    ''' There is no EOF check, so reading with no active row raises an error.
    ''' </summary>
    Public Property InterniDoklad(ByVal Strana As Ucto.Enums.StranaUctu, ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            ' Vystup has no start value. Both branches of the If assign it, so it is always set
            ' before Return.
            Dim ADO As New Recordset, Vystup As String
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ' Every Strana other than MD, including neni_, reads the DL column. The setter, by
            ' contrast, ignores values other than MD and DL.
            If Strana = Ucto.Enums.StranaUctu.MD Then
                ' Only MD reads UCT_InterniDoklad_MD. A NULL value gives "".
                Vystup = Trim(ADO.Fields("UCT_InterniDoklad_MD").Value & "")
            Else
                Vystup = Trim(ADO.Fields("UCT_InterniDoklad_DL").Value & "")
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ' The row check runs first. Then the Select writes the MD or DL column, and nothing
            ' for any other Strana.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_InterniDoklad_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Case Ucto.Enums.StranaUctu.DL
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_InterniDoklad_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End Select

            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' There is no EOF check, so reading with no active row raises an error.
    ''' </summary>
    Public Property UcetProPrevod(ByVal Strana As Ucto.Enums.StranaUctu, ByVal IDStredisko As Integer) As String
        Get
            ControlSettingPart(IDStredisko)
            ' Like InterniDoklad, Vystup is set by both branches of the If before it is returned.
            Dim ADO As New Recordset, Vystup As String
            ADO.Open("SELECT * from UCTO_SET_Predkontace where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ' Every Strana other than MD reads the DL column. The setter writes only for MD or DL.
            If Strana = Ucto.Enums.StranaUctu.MD Then
                ' MD reads UCT_Prevod_MD and every other side reads UCT_Prevod_DL, taken from the
                ' first active row.
                Vystup = Trim(ADO.Fields("UCT_Prevod_MD").Value & "")
            Else
                Vystup = Trim(ADO.Fields("UCT_Prevod_DL").Value & "")
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get

        Set(ByVal Value As String)
            ' The row check runs first. Only MD and DL lead to an UPDATE.
            ControlSettingPart(IDStredisko)
            Dim ADO As New Recordset
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Prevod_MD='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Case Ucto.Enums.StranaUctu.DL
                    ADO.Open("UPDATE UCTO_SET_Predkontace SET UCT_Prevod_DL='" & Replace(Trim(Value), "'", "''") & "' where isnull(ID_Stredisko,-1)=" & IDStredisko & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End Select

            ADO = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Keyed by income type, not by cost centre, and ControlSettingPart is not called. An income
    ''' type without an active row, or a Strana other than MD or DL, gives the all-zero default.
    ''' </summary>
    Public ReadOnly Property Polozka_Prijem(ByVal DruhPrijmu As Integer, ByVal Strana As Ucto.Enums.StranaUctu) As String
        Get
            ' The all-zero default stays unless a row is found and Strana is MD or DL.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' The cost centre plays no part here. Rows come from
            ' UCTO_SET_Predkontace_Polozky_Prijem matched on ID_DruhPrijmu, and if several active
            ' rows match, only the first is read.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Polozky_Prijem where ID_DruhPrijmu=" & DruhPrijmu & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ' Both sides read the Zbozi columns of the income table. Whichever Strana is
                    ' passed, no other column is consulted.
                    Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_MD").Value & "")
                Case Ucto.Enums.StranaUctu.DL
                    Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_DL").Value & "")
            End Select
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property

    ''' <summary>
    ''' Keyed by issue type. It follows the same rules as Polozka_Prijem: an issue type without an
    ''' active row, or a Strana other than MD or DL, gives the all-zero default.
    ''' </summary>
    Public ReadOnly Property Polozka_Vydej(ByVal DruhVydeje As Integer, ByVal Strana As Ucto.Enums.StranaUctu) As String
        Get
            ' Starts from the all-zero default, which is kept for a missing row or an unmatched
            ' Strana.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' Rows come from UCTO_SET_Predkontace_Polozky_Vydej matched on ID_DruhVydeje. No cost
            ' centre and no row check are involved.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Polozky_Vydej where ID_DruhVydeje=" & DruhVydeje & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ' As in Polozka_Prijem, only the Zbozi columns are read, the MD or the DL one.
                    Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_MD").Value & "")
                Case Ucto.Enums.StranaUctu.DL
                    Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_DL").Value & "")
            End Select
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property

    ''' <summary>
    ''' Keyed by the integer value of the document type. A missing active row, an item type not
    ''' listed below, or a Strana other than MD or DL, leaves the all-zero default.
    ''' </summary>
    Public ReadOnly Property Polozka_Prodej(ByVal DruhDokladu As Core.Doklady.Enums.Druhy, ByVal TypPolozky As Doklady.Enums.TypPolozky, ByVal Strana As Ucto.Enums.StranaUctu) As String
        Get
            ' The default is kept when no row exists, when Strana is neither MD nor DL, or when
            ' TypPolozky is none of the eleven types listed below.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' CType turns the document type enum into its integer, so a member with value 3
            ' produces "ID_DruhDokladu=3" in the SQL.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Polozky_Prodej where ID_DruhDokladu=" & CType(DruhDokladu, Integer) & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
            Select Case Strana
                Case Ucto.Enums.StranaUctu.MD
                    ' Each item type maps to one column per side. ASTZaloha_Prijem reads the
                    ' ASTPriplatek_Plus column and ASTZaloha_Vydej reads the ASTPriplatek_Minus
                    ' column, so the enum names and column names differ.
                    Select Case TypPolozky
                        Case Doklady.Enums.TypPolozky.Zbozi
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Sluzba
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Sluzby_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Sleva
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Sleva_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Spotreba
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Spotreba_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Material
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Material_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Majetek
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Majetek_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Cenina
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Cenina_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.ASTZaloha_Prijem
                            Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.ASTZaloha_Vydej
                            Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Ostatni
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Ostatni_MD").Value & "")
                        Case Doklady.Enums.TypPolozky.Korekce
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Korekce_MD").Value & "")
                    End Select
                ' The DL branch mirrors the MD branch with _DL columns. A new item type has to be
                ' added to both branches here and in Polozka_Nakup to be mapped.
                Case Ucto.Enums.StranaUctu.DL
                    Select Case TypPolozky
                        Case Doklady.Enums.TypPolozky.Zbozi
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Sluzba
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Sluzby_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Sleva
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Sleva_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Spotreba
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Spotreba_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Material
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Material_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Majetek
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Majetek_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Cenina
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Cenina_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.ASTZaloha_Prijem
                            Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.ASTZaloha_Vydej
                            Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Ostatni
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Ostatni_DL").Value & "")
                        Case Doklady.Enums.TypPolozky.Korekce
                            Vystup = Trim(ADO.Fields("UCT_Ucet_Korekce_DL").Value & "")
                    End Select
            End Select
            End If
            ' The cursor is closed once, after the Select, whichever branch ran.
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property

    ''' <summary>
    ''' Opened on the instance connection with the default cursor.
    ''' </summary>
    Public ReadOnly Property Polozka_Nakup(ByVal DruhDokladu As Core.Doklady.Enums.Druhy, ByVal TypPolozky As Doklady.Enums.TypPolozky, ByVal Strana As Ucto.Enums.StranaUctu) As String
        Get
            ' The all-zero default is kept for a missing row or for a Strana or item type that is
            ' not mapped below.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' Without cursor and lock arguments, ADO opens a forward-only, read-only recordset.
            ' That is enough here, since only the first row is read.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Polozky_Nakup where ID_DruhDokladu=" & CType(DruhDokladu, Integer) & " AND Active=1 ", Me.ADO)
            ' A missing row is checked for here. The user is shown a
            ' message with the document-type number, and the all-zero default is returned.
            If ADO.EOF = False Then
                ' The Strana and item-type mapping is the same as in Polozka_Prodej, but the
                ' columns come from UCTO_SET_Predkontace_Polozky_Nakup.
                Select Case Strana
                    Case Ucto.Enums.StranaUctu.MD
                        Select Case TypPolozky
                            Case Doklady.Enums.TypPolozky.Zbozi
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Sluzba
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Sluzby_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Sleva
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Sleva_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Spotreba
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Spotreba_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Material
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Material_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Majetek
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Majetek_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Cenina
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Cenina_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.ASTZaloha_Prijem
                                Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.ASTZaloha_Vydej
                                Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Ostatni
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Ostatni_MD").Value & "")
                            Case Doklady.Enums.TypPolozky.Korekce
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Korekce_MD").Value & "")
                        End Select
                    Case Ucto.Enums.StranaUctu.DL
                        Select Case TypPolozky
                            Case Doklady.Enums.TypPolozky.Zbozi
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Zbozi_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Sluzba
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Sluzby_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Sleva
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Sleva_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Spotreba
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Spotreba_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Material
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Material_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Majetek
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Majetek_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Cenina
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Cenina_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.ASTZaloha_Prijem
                                Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.ASTZaloha_Vydej
                                Vystup = Trim(ADO.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Ostatni
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Ostatni_DL").Value & "")
                            Case Doklady.Enums.TypPolozky.Korekce
                                Vystup = Trim(ADO.Fields("UCT_Ucet_Korekce_DL").Value & "")
                        End Select
                End Select
            Else
                ' The localized text for the key is joined with the document type's integer value.
                ' MsgBox is modal, so the getter returns the default only after the user closes
                ' the box.
                MsgBox(Translator.LocalizedStringByKey("<LS:1014#> ") & CType(DruhDokladu, Integer))
            End If
            ' The recordset is closed on both paths, including after the message.
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property

    ''' <summary>
    ''' Overload keyed by bank account ID, not by cost centre. A missing row or a Strana other than
    ''' MD or DL gives the all-zero default. A NULL column gives "".
    ''' </summary>
    Public ReadOnly Property Banka(ByVal IDBankUcet As Integer, ByVal Strana As Ucto.Enums.StranaUctu) As String
        Get
            ' Neither ControlSettingPart nor the cost-centre table is involved. The lookup uses
            ' only the bank account ID.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' Rows come from UCTO_SET_Predkontace_Banka matched on ID_BankUcet. With several
            ' active rows, only the first is read.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Banka where ID_BankUcet=" & IDBankUcet & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                Select Case Strana
                    Case Ucto.Enums.StranaUctu.MD
                        ' MD reads UCT_Ucet_MD and DL reads UCT_Ucet_DL. A NULL value gives "".
                        Vystup = Trim(ADO.Fields("UCT_Ucet_MD").Value & "")
                    Case Ucto.Enums.StranaUctu.DL
                        Vystup = Trim(ADO.Fields("UCT_Ucet_DL").Value & "")
                End Select
            Else
                Vystup = "000-000-000000-000"
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property

    ''' <summary>
    ''' Keyed by the integer value of the payment method. A missing row or a Strana other than MD or
    ''' DL gives the all-zero default. A NULL column gives "".
    ''' </summary>
    Public ReadOnly Property Uhrada(ByVal IDTypUhrady As Uhrady.ZpusobyUhrady, ByVal Strana As Ucto.Enums.StranaUctu) As String

        Get
            ' The all-zero default is kept when no active row exists or Strana is neither MD nor
            ' DL.
            Dim Vystup As String = "000-000-000000-000"
            Dim ADO As New Recordset
            ' CType turns the payment method into its integer, which is matched against
            ' ID_FormaUhrady in UCTO_SET_Predkontace_Uhrady.
            ADO.Open("SELECT * from UCTO_SET_Predkontace_Uhrady where ID_FormaUhrady=" & CType(IDTypUhrady, Integer) & " AND Active=1", Me.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If ADO.EOF = False Then
                Select Case Strana
                    Case Ucto.Enums.StranaUctu.MD
                        ' The MD side reads UCT_Ucet_MD and the DL side reads UCT_Ucet_DL from the
                        ' first active row. NULL gives "".
                        Vystup = Trim(ADO.Fields("UCT_Ucet_MD").Value & "")
                    Case Ucto.Enums.StranaUctu.DL
                        Vystup = Trim(ADO.Fields("UCT_Ucet_DL").Value & "")
                End Select
            Else
                Vystup = "000-000-000000-000"
            End If
            ADO.Close()
            ADO = Nothing
            Return Vystup
        End Get
    End Property
End Class
End Namespace
