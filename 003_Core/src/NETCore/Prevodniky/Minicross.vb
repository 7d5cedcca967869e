' Maintains a supplier cross-reference table (SYSTEM_Kontakty_Cross) that links a supplier contact
' and the supplier's own item code and brand to an internal product group, and returns rows as
' immutable MinicrossItem objects. The two Add overloads first look for an existing matching row
' and update only its barcode and verification flag; otherwise they fill a row under an ID from
' Database.NewID. The lookup functions read from the table with NOLOCK and order candidates by
' Is_True descending, so verified links win. When a lookup finds more than one candidate, the user
' picks one in the Frm_Upresnit_Minicross dialog and the chosen ID is reloaded through GetItem.
' Every method uses the shared NETCore.Database.Connection and releases commands and readers
' through Database.Close.
Namespace NETCore.Prevodniky
Public Class Minicross

    ''' <summary>
    ''' Read-only snapshot of one cross-reference row; all values are set once through a constructor
    ''' and only exposed through getters.
    ''' </summary>
    Public Class MinicrossItem
        Private iID As Integer = -1
        Private iIDSkupina As Integer = -1
        Private iIDDodavatel As Integer = -1
        Private iCisloDodavatele As String = ""
        Private iNazevPolozkyDodavatele As String = ""
        Private iVerified As Boolean = False
        Private iZnacka As String = ""
        ''' <summary>
        ''' Set to True only by the full constructor, so it separates a loaded row from the empty
        ''' result the lookups return when nothing is found or an error occurs.
        ''' </summary>
        Private iValid As Boolean = False

        ''' <summary>
        ''' Empty result: ID, IDSkupina and IDDodavatel stay -1 and the strings stay empty, so
        ''' callers can test ID &lt; 1 for "not found".
        ''' </summary>
        Public Sub New()
            iValid = False
        End Sub


        ''' <summary>
        ''' IDDodavatel comes last in the parameter list, unlike in the Add methods, so the lookups
        ''' pass it as the final argument.
        ''' </summary>
        Public Sub New(ByVal ID As Integer, ByVal IDSkupina As Integer, ByVal CisloDodavatele As String, ByVal NazevPolozkyDodavatele As String, ByVal Verified As Boolean, ByVal Znacka As String, ByVal IDDodavatel As Integer)
            Me.iID = ID
            Me.iIDSkupina = IDSkupina
            Me.iCisloDodavatele = CisloDodavatele
            Me.iNazevPolozkyDodavatele = NazevPolozkyDodavatele
            Me.iVerified = Verified
            Me.iZnacka = Znacka
            Me.iIDDodavatel = IDDodavatel
            iValid = True
        End Sub

        Public ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get
        End Property
        Public ReadOnly Property IDSkupina() As Integer
            Get
                Return iIDSkupina
            End Get
        End Property
        Public ReadOnly Property CisloDodavatele() As String
            Get
                Return iCisloDodavatele
            End Get
        End Property
        Public ReadOnly Property NazevPolozkyDodavatele() As String
            Get
                Return iNazevPolozkyDodavatele
            End Get
        End Property
        Public ReadOnly Property Verified() As Boolean
            Get
                Return iVerified
            End Get
        End Property
        Public ReadOnly Property Znacka() As String
            Get
                Return iZnacka
            End Get
        End Property
        Public ReadOnly Property IDDodavatel() As Integer
            Get
                Return iIDDodavatel
            End Get
        End Property

    End Class


    ''' <summary>
    ''' Creates or refreshes a link between supplier IDDodavatel and the product group found from
    ''' CisloSkupiny and Vyrobce. It returns the existing or new row ID, or -1 when input is
    ''' rejected or a database step fails. Overeno = 2 means "keep the current verification flag"
    ''' for an existing row.
    ''' </summary>
    Public Shared Function Add(ByVal IDDodavatel As Integer, ByVal CisloSkupiny As String, ByVal Vyrobce As String, ByVal CisloDodavatele As String,
                             ByVal NazevPolozkyDodavatele As String, ByVal CarovyKod As String, ByVal Overeno As Integer,
                             ByVal VyrobceDodavatel As String, ByVal ImportIfNotConnected As Boolean) As Integer
        ' The group number, maker and supplier code are required; an empty value of any of them
        ' rejects the call before any database work.
        If CisloSkupiny.Length = 0 Then Return -1
        If Vyrobce.Length = 0 Then Return -1
        If CisloDodavatele.Length = 0 Then Return -1

        ' Only the two values used for the group lookup pass through CorrectSQLString. The
        ' supplier fields are sent later as SQL parameters instead.
        CisloSkupiny = NETCore.Database.CorrectSQLString(CisloSkupiny)
        Vyrobce = NETCore.Database.CorrectSQLString(Vyrobce)
        ' Appending an empty string turns Nothing into "", so the Length checks below cannot fail
        ' on a missing value.
        NazevPolozkyDodavatele = NazevPolozkyDodavatele & ""
        CarovyKod = CarovyKod & ""
        VyrobceDodavatel = VyrobceDodavatel & ""
        ' This overload keeps the full 50 characters of the brand, while the other overload cuts
        ' an over-long brand to 49.
        If VyrobceDodavatel.Length > 50 Then VyrobceDodavatel = VyrobceDodavatel.Substring(0, 50)

        ' Codes over 40 characters are cut to 39, not 40. For example, a 45-character code is
        ' stored as its first 39 characters, and a 40-character code is stored unchanged. Names
        ' over 150 characters are likewise cut to 149.
        If CisloDodavatele.Length > 40 Then CisloDodavatele = CisloDodavatele.Substring(0, 39)
        If NazevPolozkyDodavatele.Length > 150 Then NazevPolozkyDodavatele = NazevPolozkyDodavatele.Substring(0, 149)
        ' An over-long barcode is dropped entirely rather than truncated, so a clipped and wrong
        ' barcode is never stored.
        If CarovyKod.Length > 50 Then CarovyKod = ""

        Dim IDSkupina As Integer = Core.NETCore.Produkty.Skupina.GetID(CisloSkupiny, Vyrobce)

        ' If no group matches, the call stops unless ImportIfNotConnected is set. In that case the
        ' link is stored with the unmatched group ID from GetID.
        If IDSkupina < 1 And Not ImportIfNotConnected Then Return -1

        Dim IDCross As Integer
        Dim cmdr As New SqlClient.SqlCommand
        Try
            ' A duplicate is the same group, the same supplier code, the same supplier contact and
            ' a brand matching @Znacka through LIKE. Any % or _ in the brand therefore works as a
            ' wildcard.
            Dim Sql As String = "SELECT ID FROM SYSTEM_Kontakty_Cross with (nolock)" &
                                " WHERE  ID_Produkt=" & IDSkupina & " AND" &
                                "        Cizi_Kod=@CisloDodavatele AND" &
                                "        Znacka Like @Znacka AND" &
                                "        ID_Kontakt=" & IDDodavatel
            cmdr = New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
            cmdr.Parameters.AddWithValue("@Znacka", VyrobceDodavatel)
            ' ExecuteScalar gives Nothing when no row matches; & "" and Val turn that into 0, so
            ' IDCross > 0 means a duplicate exists.
            IDCross = Val(cmdr.ExecuteScalar & "")
            NETCore.Database.Close(cmdr)

            If IDCross > 0 Then
                ' An existing row keeps its stored barcode unless a non-empty one is supplied, so
                ' a later call without a barcode cannot erase it.
                If CarovyKod.Length > 0 Then
                    cmdr = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_Cross SET " &
                                                    "BarCode=@BarCode WHERE ID=" & IDCross,
                                                    NETCore.Database.Connection)
                    cmdr.Parameters.AddWithValue("@BarCode", CarovyKod)
                    cmdr.ExecuteNonQuery()
                    NETCore.Database.Close(cmdr)
                End If
                ' The value 2 skips this update, so the existing verification flag stays as it is.
                ' Any other value overwrites Is_True.
                If Overeno <> 2 Then
                    cmdr = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_Cross SET Is_True=" & Overeno & " WHERE ID=" & IDCross,
                    NETCore.Database.Connection)
                    cmdr.ExecuteNonQuery()
                    NETCore.Database.Close(cmdr)
                End If
                Return IDCross
            End If
        Catch
            ' A failure during the duplicate check is shown to the user and ends the call with -1,
            ' so no new row is written after a failed check.
            MsgBox(Translator.LocalizedStringByKey("<LS:2432#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try

        Try
            ' The UPDATE below only has an effect if a row with this ID already exists. The code
            ' relies on Database.NewID to supply such a row, then fills every column in one
            ' statement.
            Dim ID As Integer = Database.NewID("SYSTEM_Kontakty_Cross")
            ' For a new row, Is_True receives Overeno as given, including 2; only existing rows
            ' treat 2 as "leave unchanged".
            Dim Sql As String = "UPDATE SYSTEM_Kontakty_Cross SET " &
                                 "   ID_Kontakt=" & IDDodavatel & "," &
                                 "        ID_Produkt=" & IDSkupina & "," &
                                 "        Cizi_Nazev=@Nazev," &
                                 "        Cizi_Kod=@CisloDodavatele," &
                                 "         Znacka=@Znacka," &
                                 "         BarCode=@BarCode," &
                                 "        Is_True=" & Overeno & " WHERE  ID=" & ID
            cmdr = New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            cmdr.Parameters.AddWithValue("@Nazev", NazevPolozkyDodavatele)
            cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
            cmdr.Parameters.AddWithValue("@Znacka", VyrobceDodavatel)
            cmdr.Parameters.AddWithValue("@BarCode", CarovyKod)
            cmdr.ExecuteNonQuery()
            NETCore.Database.Close(cmdr)
            Return ID
        Catch
            NETCore.Database.Close(cmdr)
            MsgBox(Translator.LocalizedStringByKey("<LS:2433#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Same create-or-refresh flow as the overload above, but the caller supplies the group ID
    ''' directly, so there is no maker lookup and no ImportIfNotConnected gate.
    ''' </summary>
    Public Shared Function Add(ByVal IDDodavatel As Integer, ByVal IDSkupina As Integer, ByVal CisloDodavatele As String,
                                ByVal NazevPolozkyDodavatele As String, ByVal CarovyKod As String,
                                ByVal Overeno As Integer, ByVal VyrobceDodavatel As String) As Integer
        ' Only the supplier code is required here. The group ID is used as passed, even when it is
        ' below 1.
        If CisloDodavatele.Length = 0 Then Return -1

        NazevPolozkyDodavatele = NazevPolozkyDodavatele & ""
        CarovyKod = CarovyKod & ""

        If CisloDodavatele.Length > 40 Then CisloDodavatele = CisloDodavatele.Substring(0, 39)
        If NazevPolozkyDodavatele.Length > 150 Then NazevPolozkyDodavatele = NazevPolozkyDodavatele.Substring(0, 149)
        If CarovyKod.Length > 50 Then CarovyKod = ""
        ' Unlike the first overload, the brand gets no Nothing-to-"" step, and a brand over 50
        ' characters is cut to 49 characters.
        If VyrobceDodavatel.Length > 50 Then VyrobceDodavatel = VyrobceDodavatel.Substring(0, 49)


        Dim IDCross As Integer
        Dim cmdr As New SqlClient.SqlCommand
        Try
            Dim Sql As String = "SELECT ID FROM SYSTEM_Kontakty_Cross with (nolock)" &
                                " WHERE  ID_Produkt=" & IDSkupina & " AND" &
                                "        Cizi_Kod=@CisloDodavatele AND" &
                                "        Znacka Like @Znacka AND" &
                                "        ID_Kontakt=" & IDDodavatel
            cmdr = New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
            cmdr.Parameters.AddWithValue("@Znacka", VyrobceDodavatel)
            IDCross = Val(cmdr.ExecuteScalar & "")
            NETCore.Database.Close(cmdr)

            If IDCross > 0 Then
                If CarovyKod.Length > 0 Then
                    cmdr = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_Cross SET " &
                                                "BarCode=@BarCode WHERE ID=" & IDCross,
                                                NETCore.Database.Connection)
                    cmdr.Parameters.AddWithValue("@BarCode", CarovyKod)
                    cmdr.ExecuteNonQuery()
                    NETCore.Database.Close(cmdr)
                End If
                If Overeno <> 2 Then
                    cmdr = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_Cross SET Is_True=" & Overeno & " WHERE ID=" & IDCross,
                    NETCore.Database.Connection)
                    cmdr.ExecuteNonQuery()
                    NETCore.Database.Close(cmdr)
                End If
                Return IDCross
            End If
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2432#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try

        ' The insert path matches the first overload: an ID from Database.NewID, then one UPDATE
        ' that fills contact, group, name, code, barcode, brand and flag.
        Try
            Dim ID As Integer = Database.NewID("SYSTEM_Kontakty_Cross")
            Dim Sql As String = "UPDATE SYSTEM_Kontakty_Cross SET " &
                                 "   ID_Kontakt=" & IDDodavatel & "," &
                                 "        ID_Produkt=" & IDSkupina & "," &
                                 "        Cizi_Nazev=@Nazev," &
                                 "        Cizi_Kod=@CisloDodavatele," &
                                 "         BarCode=@BarCode," &
                                 "        Znacka=@Znacka," &
                                 "        Is_True=" & Overeno & " WHERE  ID=" & ID
            cmdr = New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            cmdr.Parameters.AddWithValue("@Nazev", NazevPolozkyDodavatele)
            cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
            cmdr.Parameters.AddWithValue("@BarCode", CarovyKod)
            cmdr.Parameters.AddWithValue("@Znacka", VyrobceDodavatel)
            cmdr.ExecuteNonQuery()
            NETCore.Database.Close(cmdr)
            Return ID
        Catch
            NETCore.Database.Close(cmdr)
            MsgBox(Translator.LocalizedStringByKey("<LS:2433#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Looks up the link for a supplier code and contact, and with HledatPodobne also tries again
    ''' without the brand filter. It returns an empty MinicrossItem for an empty code, when there is
    ''' no match, or on error.
    ''' </summary>
    Public Shared Function FindItem(ByVal CisloDodavatele As String, ByVal IDDodavatel As Integer, ByVal Znacka As String, Optional ByVal HledatPodobne As Boolean = True) As MinicrossItem
        If CisloDodavatele.Length = 0 Then Return New MinicrossItem
        Dim Item As MinicrossItem
        Dim dr As SqlClient.SqlDataReader = Nothing
        ' The rows are copied into a table variable and read back ordered by Is_True descending.
        ' Only the first row is read, so a verified link (Is_True = 1) is preferred over
        ' unverified ones.
        Dim cmdr As New SqlClient.SqlCommand("DECLARE @Res table (ID int ,ID_Produkt int ,Cizi_Kod nvarchar(50), Cizi_Nazev nvarchar(250) , Znacka nvarchar(50), Is_True int)INSERT INTO @Res (ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True) SELECT ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True FROM SYSTEM_Kontakty_Cross with (nolock) WHERE Cizi_Kod=@CisloDodavatele AND ID_Kontakt=" & IDDodavatel & " AND Znacka Like @Znacka  SELECT * FROM @Res order by Is_True Desc ", NETCore.Database.Connection)
        cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
        ' The brand is compared with LIKE, so a caller can pass a pattern such as "ABC%" to accept
        ' several brands. Nothing is turned into "", which matches only empty brands.
        cmdr.Parameters.AddWithValue("@Znacka", Znacka & "")
        Try
            dr = cmdr.ExecuteReader
            If dr.Read Then
                ' Verified becomes True only when Is_True is exactly 1. IDDodavatel is taken from
                ' the argument, because the query does not return ID_Kontakt.
                Item = New MinicrossItem(Val(dr.Item("ID") & ""),
                                         Val(dr.Item("ID_Produkt") & ""),
                                         Trim(dr.Item("Cizi_Kod") & ""),
                                         Trim(dr.Item("Cizi_Nazev") & ""),
                                         IIf(Val(dr.Item("Is_True") & "") = 1, True, False),
                                         Trim(dr.Item("Znacka") & ""),
                                         IDDodavatel)
            Else
                ' The first reader is closed before the fallback command runs on the same shared
                ' connection, which by default allows only one open data reader.
                Database.Close(dr, cmdr)
                ' Fallback: same code and contact with any brand, still preferring verified rows.
                ' The returned item then carries the brand actually stored, which may differ from
                ' the requested one.
                If HledatPodobne Then
                    cmdr = New SqlClient.SqlCommand("DECLARE @Res table (ID int ,ID_Produkt int ,Cizi_Kod nvarchar(50), Cizi_Nazev nvarchar(250) , Znacka nvarchar(50), Is_True int)INSERT INTO @Res (ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True) SELECT ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True FROM SYSTEM_Kontakty_Cross with (nolock) WHERE Cizi_Kod=@CisloDodavatele AND ID_Kontakt=" & IDDodavatel & "  SELECT * FROM @Res order by Is_True Desc ", NETCore.Database.Connection)
                    cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele)
                    dr = cmdr.ExecuteReader
                    If dr.Read Then
                        Item = New MinicrossItem(Val(dr.Item("ID") & ""),
                                                 Val(dr.Item("ID_Produkt") & ""),
                                                 Trim(dr.Item("Cizi_Kod") & ""),
                                                 Trim(dr.Item("Cizi_Nazev") & ""),
                                                 IIf(Val(dr.Item("Is_True") & "") = 1, True, False),
                                                 Trim(dr.Item("Znacka") & ""),
                                                 IDDodavatel)
                    Else
                        Item = New MinicrossItem
                    End If
                Else
                    Item = New MinicrossItem
                End If
            End If
            Database.Close(dr, cmdr)
        Catch
            Database.Close(dr, cmdr)
            MsgBox(Translator.LocalizedStringByKey("<LS:2434#>") & Err.Description, MsgBoxStyle.Exclamation)
            Item = New MinicrossItem
        End Try
        Return Item
    End Function



    ''' <summary>
    ''' Prefix search on the supplier code. For example, "AB12" matches both "AB12" and "AB123". A
    ''' single match is returned directly, while several matches are resolved by the user in a
    ''' dialog.
    ''' </summary>
    Public Shared Function FindItemWithExactionByNumber(ByVal CisloDodavatele As String, ByVal IDDodavatel As Integer) As MinicrossItem
        If CisloDodavatele.Length = 0 Then Return New MinicrossItem
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim cmdr As New SqlClient.SqlCommand("DECLARE @Res table (ID int ,ID_Produkt int ,Cizi_Kod nvarchar(50), Cizi_Nazev nvarchar(250) , Znacka nvarchar(50), Is_True int)INSERT INTO @Res (ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True) SELECT ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True FROM SYSTEM_Kontakty_Cross with (nolock) WHERE Cizi_Kod Like @CisloDodavatele AND ID_Kontakt=" & IDDodavatel & "  SELECT * FROM @Res order by Is_True Desc ", NETCore.Database.Connection)
        ' The % is appended to the value and not written into the SQL, so the code itself stays a
        ' parameter. Any wildcard characters inside CisloDodavatele also take effect.
        cmdr.Parameters.AddWithValue("@CisloDodavatele", CisloDodavatele & "%")
        Try
            dr = cmdr.ExecuteReader
            If dr.Read Then
                Dim CI As New MinicrossItem(Val(dr.Item("ID") & ""),
                                         Val(dr.Item("ID_Produkt") & ""),
                                         Trim(dr.Item("Cizi_Kod") & ""),
                                         Trim(dr.Item("Cizi_Nazev") & ""),
                                         IIf(Val(dr.Item("Is_True") & "") = 1, True, False),
                                         Trim(dr.Item("Znacka") & ""),
                                         IDDodavatel)
                ' A second row means the prefix is ambiguous. The first candidate is discarded and
                ' the choice passes to GetExactionByNumber, whose dialog gets the code after
                ' CorrectSQLString.
                If dr.Read Then Return GetExactionByNumber(NETCore.Database.CorrectSQLString(CisloDodavatele), IDDodavatel)
                Return CI

            Else
                Return New MinicrossItem
            End If
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2434#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return New MinicrossItem
        Finally
            ' The Finally block runs after every Return above, including the dialog path, so the
            ' reader and command are always passed to Database.Close.
            Database.Close(dr, cmdr)
        End Try

    End Function

    ''' <summary>
    ''' Finds the supplier link for a known group: one row is returned directly, and several rows
    ''' open the selection dialog for that group and supplier.
    ''' </summary>
    Public Shared Function FindItemWithExactionByGroupID(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer) As MinicrossItem
        ' Only negative IDs are rejected here; 0 still runs the query.
        If IDSkupina < 0 Then Return New MinicrossItem
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim cmdr As New SqlClient.SqlCommand("DECLARE @Res table (ID int ,ID_Produkt int ,Cizi_Kod nvarchar(50), Cizi_Nazev nvarchar(250) , Znacka nvarchar(50), Is_True int)INSERT INTO @Res (ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True) SELECT ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Produkt=" & IDSkupina & " AND ID_Kontakt=" & IDDodavatel & "  SELECT * FROM @Res order by Is_True Desc ", NETCore.Database.Connection)
        Try
            dr = cmdr.ExecuteReader
            If dr.Read Then
                Dim CI As New MinicrossItem(Val(dr.Item("ID") & ""),
                                         Val(dr.Item("ID_Produkt") & ""),
                                         Trim(dr.Item("Cizi_Kod") & ""),
                                         Trim(dr.Item("Cizi_Nazev") & ""),
                                         IIf(Val(dr.Item("Is_True") & "") = 1, True, False),
                                         Trim(dr.Item("Znacka") & ""),
                                         IDDodavatel)
                ' Several links for the same group and supplier are ambiguous, so the user chooses
                ' one; cancelling the dialog yields an empty item.
                If dr.Read Then Return GetExactionByGroupID(IDSkupina, IDDodavatel)
                Return CI

            Else
                Return New MinicrossItem
            End If
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2434#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return New MinicrossItem
        Finally
            Database.Close(dr, cmdr)
        End Try

    End Function

    ''' <summary>
    ''' Loads one row by its primary key. Unlike the other lookups, it takes IDDodavatel from the
    ''' stored ID_Kontakt column, so the result is complete without caller context.
    ''' </summary>
    Public Shared Function GetItem(ByVal ID As Integer) As MinicrossItem
        Dim Item As MinicrossItem
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim cmdr As New SqlClient.SqlCommand("SELECT ID,ID_Produkt,Cizi_Kod,Cizi_Nazev,Znacka, Is_True,ID_Kontakt FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID=" & ID, NETCore.Database.Connection)
        Try
            dr = cmdr.ExecuteReader
            If dr.Read Then

                Item = New MinicrossItem(Val(dr.Item("ID") & ""),
                                         Val(dr.Item("ID_Produkt") & ""),
                                         Trim(dr.Item("Cizi_Kod") & ""),
                                         Trim(dr.Item("Cizi_Nazev") & ""),
                                         IIf(Val(dr.Item("Is_True") & "") = 1, True, False),
                                         Trim(dr.Item("Znacka") & ""),
                                         Val(dr.Item("ID_Kontakt") & ""))
            Else
                Item = New MinicrossItem
            End If
            Database.Close(dr, cmdr)
        Catch
            Database.Close(dr, cmdr)
            MsgBox(Translator.LocalizedStringByKey("<LS:2434#>") & Err.Description, MsgBoxStyle.Exclamation)
            Item = New MinicrossItem
        End Try
        Return Item

    End Function

    ''' <summary>
    ''' Shows the selection dialog for a supplier code and contact. On OK, the ID in the first
    ''' selected grid row is reloaded through GetItem; any other dialog result gives an empty item.
    ''' </summary>
    Public Shared Function GetExactionByNumber(ByVal Cislo As String, ByVal IDDodavatel As Integer) As MinicrossItem
        Using fm As New Frm_Upresnit_Minicross(Cislo, "", IDDodavatel)
        If fm.ShowDialog = DialogResult.OK Then
            ' Only the first selected row counts, and the full record is read again from the
            ' database rather than taken from the grid cells.
            Return GetItem(Val(fm.IxleZaGrid1.Selected.Rows(0).Cells("ID").Value & ""))
        Else
            Return New MinicrossItem
        End If
        End Using
    End Function

    ''' <summary>
    ''' Same as GetExactionByNumber, but the dialog is opened for a group ID and supplier instead of
    ''' a code.
    ''' </summary>
    Public Shared Function GetExactionByGroupID(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer) As MinicrossItem
        Using fm As New Frm_Upresnit_Minicross(IDSkupina, IDDodavatel)
        If fm.ShowDialog = DialogResult.OK Then
            Return GetItem(Val(fm.IxleZaGrid1.Selected.Rows(0).Cells("ID").Value & ""))
        Else
            Return New MinicrossItem
        End If
        End Using
    End Function

    ''' <summary>
    ''' Duplicates one cross-reference row for another supplier contact: every copied column keeps
    ''' its value except ID_Kontakt, which becomes NewSupplier. If the source ID does not exist,
    ''' nothing is written. There is no Try block, so database errors reach the caller.
    ''' </summary>
    Public Shared Sub CopyItem(ByVal ID As Integer, ByVal NewSupplier As Integer)
        ' Unlike the lookups, this read has no NOLOCK hint, so the source row is read under the
        ' default locking.
        Dim cmdr As New SqlClient.SqlCommand("SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID=" & ID, NETCore.Database.Connection)
        Dim dr As SqlClient.SqlDataReader = cmdr.ExecuteReader
        If dr.Read Then
            ' The target row ID comes from Database.NewID while this command text is built. The
            ' UPDATE then copies group, OEM link and verification flag as numbers taken from the
            ' source row.
            Dim cmd As New SqlClient.SqlCommand("UPDATE     SYSTEM_Kontakty_Cross SET" &
                                                "        ID_Kontakt=" & NewSupplier & "," &
                                                "            ID_Produkt=" & Val(dr("ID_Produkt") & "") & "," &
                                                "            Cizi_Kod=@CisloDodavatele," &
                                                "            Cizi_Nazev=@Nazev," &
                                                "            ID_Oem=" & Val(dr("ID_Oem") & "") & "," &
                                                "            Is_True=" & Val(dr("Is_True") & "") & "," &
                                                "            BarCode=@BarCode," &
                                                "             Znacka=@Znacka " &
                                                " WHERE      ID=" & Database.NewID("SYSTEM_Kontakty_Cross"), NETCore.Database.Connection)
            ' Text columns are trimmed and passed as parameters. A NULL in the source becomes an
            ' empty string in the copy.
            cmd.Parameters.AddWithValue("@CisloDodavatele", Trim(dr("Cizi_Kod") & ""))
            cmd.Parameters.AddWithValue("@Nazev", Trim(dr("Cizi_Nazev") & ""))
            cmd.Parameters.AddWithValue("@BarCode", Trim(dr("BarCode") & ""))
            cmd.Parameters.AddWithValue("@Znacka", Trim(dr("Znacka") & ""))
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End If
        ' The source reader is closed only after the copy command has run, because its values are
        ' read while that command is built.
        Database.Close(dr, cmdr)
    End Sub


End Class

End Namespace
