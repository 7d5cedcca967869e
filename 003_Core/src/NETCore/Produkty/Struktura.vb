' Maintains a three-level product classification: groups (ID_Level=1) and subgroups (ID_Level=2,
' tied to a group by ID_Parent) in SKLAD_CIS_Produktoveskupiny, assortments in
' SKLAD_CIS_Sortimenty tied to a subgroup by ID_Skupina, and name rows in SKLAD_CIS_Nazvy that
' point at an assortment. The Add methods walk this chain top-down, each find-or-create step
' returning the ID that becomes the parent of the next step. Indexed shared properties read or
' write one column by ID, and the GetList methods fill combo editors from the same tables. The
' delete methods either move the children onto a substitute or delete them first, then delete the
' row itself. Every query runs on Database.Connection and, on the normal path, is passed to
' Database.Close afterwards; the Add and delete methods report their own failures, while the
' properties and list fillers let exceptions reach the caller.
Imports System.Data.SqlClient

Namespace NETCore.Produkty
Public Class Struktura
    ''' <summary>
    ''' Returns the name ID for a full classification path, or -1 when an exception reaches this
    ''' handler. Blank parts are replaced by localized defaults, then group, subgroup, assortment
    ''' and name are found or created in that order. IDImport goes to every level and ends up in
    ''' ID_Import of any row created. Example: Add("A", "", "C", "N") finds or creates group A, then
    ''' the default-named subgroup under A, then C under that subgroup, then N under C.
    ''' </summary>
    Public Shared Function Add(ByVal Skupina As String, ByVal Podskupina As String, ByVal Sortiment As String, ByVal Nazev As String, Optional ByVal IDImport As Integer = -1) As Integer
        Dim tIDNazev As Integer
        Try
            ' Trim is used only for the blank test; a non-blank value keeps its surrounding spaces
            ' and is matched and stored exactly as given.
            If Trim(Skupina).Length = 0 Then Skupina = Translator.LocalizedStringByKey("<LS:2895#>")
            If Trim(Podskupina).Length = 0 Then Podskupina = Translator.LocalizedStringByKey("<LS:2895#>")
            If Trim(Sortiment).Length = 0 Then Sortiment = Translator.LocalizedStringByKey("<LS:2895#>")
            If Trim(Nazev).Length = 0 Then Nazev = Translator.LocalizedStringByKey("<LS:2896#>")
            Dim tIDNazvy As Integer
            Dim tIDSortiment As Integer
            Dim tIDPodskupina As Integer
            Dim tIDSkupina As Integer
            tIDSkupina = -1
            ' The Add methods below catch their own database errors and return -1 without
            ' throwing, so a failed level does not stop this chain; that -1 is then passed on as
            ' the parent ID of the next level.
            If Skupina.Length > 0 Then
                tIDSkupina = AddSkupina(Skupina, IDImport)
            End If
            tIDPodskupina = -1
            If Podskupina.Length > 0 Then
                tIDPodskupina = AddPodskupina(Podskupina, tIDSkupina, IDImport)
            End If
            tIDSortiment = -1
            If Sortiment.Length >= 0 Then
                tIDSortiment = AddSortiment(Sortiment, tIDPodskupina, IDImport)
            End If
            tIDNazvy = -1
            If Nazev.Length > 0 Then
                ' The name is resolved through Nazev.GetID with the assortment ID and IDImport,
                ' and its return value becomes the result of the whole method.
                tIDNazvy = NETCore.Produkty.Nazev.GetID(Nazev, True, tIDSortiment, IDImport)
            End If
            tIDNazev = tIDNazvy
        Catch
            ' Err.Description carries the message of the exception caught here, because a Catch
            ' without a variable still fills the VB Err object.
            MsgBox(Translator.LocalizedStringByKey("<LS:2897#>") & Err.Description, MsgBoxStyle.Exclamation)
            tIDNazev = -1
        End Try
        Return tIDNazev
    End Function

    ''' <summary>
    ''' Like Add but stops at the assortment and returns its ID, or -1 when an exception reaches
    ''' this handler. No IDImport is passed, so any row created here gets the default -1 in
    ''' ID_Import. ReplaceZarazeni uses it to turn three combo texts into one assortment ID.
    ''' </summary>
    Public Shared Function AddStruktura(ByVal Skupina As String, ByVal Podskupina As String, ByVal Sortiment As String) As Integer
        Dim tIDSortiment As Integer
        Try
            If Trim(Skupina).Length = 0 Then
                Skupina = Translator.LocalizedStringByKey("<LS:2895#>")
            End If
            If Trim(Podskupina).Length = 0 Then
                Podskupina = Translator.LocalizedStringByKey("<LS:2895#>")
            End If
            If Trim(Sortiment).Length = 0 Then
                Sortiment = Translator.LocalizedStringByKey("<LS:2895#>")
            End If
            Dim tIDSkupina As Integer = AddSkupina(Skupina)
            Dim tIDPodskupina As Integer = AddPodskupina(Podskupina, tIDSkupina)
            Dim IDSortiment As Integer = AddSortiment(Sortiment, tIDPodskupina)
            tIDSortiment = IDSortiment
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2897#>") & Err.Description, MsgBoxStyle.Exclamation)
            tIDSortiment = -1
        End Try
        Return tIDSortiment
    End Function

    ''' <summary>
    ''' Find-or-create for a group: returns the ID of a level-1 row with exactly this name,
    ''' otherwise creates one. An empty name returns -1 before any query. Lookup and insert both use
    ''' the name cut to 100 characters, so a 150-character name is stored as its first 100
    ''' characters and matched the same way on later calls, which keeps repeated calls from adding a
    ''' second row.
    ''' </summary>
    Public Shared Function AddSkupina(ByVal Nazev As String, Optional ByVal IDImport As Integer = -1) As Integer
        Dim mQuery As SqlCommand
        If Len(Nazev) = 0 Then Return -1
        Nazev = Left(Nazev, 100)
        Dim mIDSkupina As Integer
        ' With no matching row ExecuteScalar returns Nothing, which VB turns into 0 for the
        ' Integer; isnull maps a null ID to -1. In both cases the value is not above 0, so control
        ' falls through to the insert.
        mQuery = New SqlCommand("SELECT isnull(ID,-1) as ID FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE Nazev = @Nazev AND ID_Level=1 ", Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            mIDSkupina = mQuery.ExecuteScalar
            Database.Close(mQuery)
            If mIDSkupina > 0 Then
                Return mIDSkupina
            End If
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2898#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
        Dim InsertID As Integer
        ' The following UPDATE fills in the row whose ID NewID returns for this table, so creating
        ' a group relies on that row already existing when the UPDATE runs.
        InsertID = Database.NewID("SKLAD_CIS_Produktoveskupiny")

        ' Only the name is a parameter; IDImport and InsertID are integers placed into the text,
        ' and ID_Level=1 is what marks the row as a group.
        mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny SET Nazev = @Nazev, ID_Import=" & IDImport & ", ID_Level=1 WHERE ID=" & InsertID, Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
            Return InsertID
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2899#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same find-or-create as AddSkupina at level 2, but the lookup is limited to ID_Parent, so the
    ''' same name under two groups gives two rows: "X" under group 5 and "X" under group 7 get
    ''' separate IDs. IDSkupina is written unchanged into ID_Parent of a new row, including -1.
    ''' </summary>
    Public Shared Function AddPodskupina(ByVal Nazev As String, ByVal IDSkupina As Integer, Optional ByVal IDImport As Integer = -1) As Integer
        Dim mQuery As SqlCommand

        If Len(Nazev) = 0 Then Return -1
        Nazev = Left(Nazev, 100)
        Dim mIDPodskupina As Integer
        mQuery = New SqlCommand("SELECT isnull(ID,-1) as ID FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE Nazev = @Nazev AND ID_Level=2 AND ID_Parent=" & IDSkupina, Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            mIDPodskupina = mQuery.ExecuteScalar
            Database.Close(mQuery)
            If mIDPodskupina > 0 Then
                Return mIDPodskupina
            End If
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2900#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
        Dim InsertID As Integer
        InsertID = Database.NewID("SKLAD_CIS_Produktoveskupiny")

        mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny SET Nazev = @Nazev,ID_Import=" & IDImport & ", ID_Level=2, ID_Parent=" & IDSkupina & " WHERE ID=" & InsertID, Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
            Return InsertID
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2901#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Find-or-create for an assortment, matched by name within one subgroup through ID_Skupina.
    ''' Names are cut to 300 characters here rather than 100, and an empty name returns -1 before
    ''' any query.
    ''' </summary>
    Public Shared Function AddSortiment(ByVal Nazev As String, ByVal IDPodskupina As Integer, Optional ByVal IDImport As Integer = -1) As Integer
        Dim mQuery As SqlCommand

        If Len(Nazev) = 0 Then Return -1
        Nazev = Left(Nazev, 300)
        Dim mIDSortiment As Integer
        mQuery = New SqlCommand("SELECT isnull(ID,-1) as ID FROM SKLAD_CIS_Sortimenty with (nolock) WHERE Nazev = @Nazev AND ID_Skupina=" & IDPodskupina, Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            ' As in AddSkupina, a missing row reads as 0 and only an ID above 0 counts as found.
            mIDSortiment = mQuery.ExecuteScalar
            Database.Close(mQuery)
            If mIDSortiment > 0 Then
                Return mIDSortiment
            End If
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2902#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
        Dim InsertID As Integer
        InsertID = Database.NewID("SKLAD_CIS_Sortimenty")

        mQuery = New SqlCommand("UPDATE SKLAD_CIS_Sortimenty SET Nazev = @Nazev,ID_Import=" & IDImport & ", ID_Skupina=" & IDPodskupina & " WHERE ID=" & InsertID, Database.Connection)
        mQuery.Parameters.AddWithValue("@Nazev", Nazev)
        Try
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
            Return InsertID
        Catch
            Database.Close(mQuery)
            MsgBox(Translator.LocalizedStringByKey("<LS:2903#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Refills the combo with all groups ordered by name, using the ID as data value and the
    ''' trimmed name as display text, then selects the item whose ID equals IDSelected. Nothing is
    ''' caught here, so a failed query reaches the caller with the combo already cleared.
    ''' </summary>
    Public Shared Sub GetList_Skupiny(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer)
        Dim mQuery As SqlCommand
        Dim mConect As SqlConnection
        mConect = Database.Connection
        Dim mReader As SqlDataReader

        Cbo.Items.Clear()

        mQuery = New SqlCommand("SELECT ID,Nazev FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID_Level=1  ORDER BY Nazev ", mConect)

        mReader = mQuery.ExecuteReader

        While mReader.Read
            ' Appending an empty string turns a DBNull column into text first; Val then gives 0
            ' for a null ID and Trim an empty text for a null name.
            Cbo.Items.Add(Val(mReader.Item("ID") & ""), Trim(mReader.Item("Nazev") & ""))
        End While
        Database.Close(mReader, mQuery)

        Dim i As Integer
        ' Exit Sub on the first matching item skips the fallback below.
        For i = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = IDSelected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' With no match, for example IDSelected = -1, index 0 is selected and Text is then
        ' cleared, so the control shows no value.
        Cbo.SelectedIndex = 0
        Cbo.Text = ""
    End Sub

    Public Shared Sub GetList_Podskupiny(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer)
        ' Passing -1 as the group filter lists the subgroups of all groups.
        GetList_Podskupiny(Cbo, IDSelected, -1)
    End Sub

    Public Shared Sub GetList_Podskupiny(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer, ByVal IDSkupina As Integer)
        Dim mQuery As SqlCommand
        Dim mConect As SqlConnection
        mConect = Database.Connection
        Dim mReader As SqlDataReader

        Cbo.Items.Clear()

        ' The parent filter is added only for a positive IDSkupina; for 0 or -1 every level-2 row
        ' is listed. IIf evaluates both branches, which does nothing here since both are plain
        ' strings.
        mQuery = New SqlCommand("SELECT ID,Nazev FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID_Level=2 " & IIf(IDSkupina > 0, " AND ID_Parent=" & IDSkupina, "") & " ORDER BY Nazev ", mConect)

        mReader = mQuery.ExecuteReader

        While mReader.Read
            Cbo.Items.Add(Val(mReader.Item("ID") & ""), Trim(mReader.Item("Nazev") & ""))
        End While
        Database.Close(mReader, mQuery)

        Dim i As Integer
        For i = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = IDSelected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        Cbo.SelectedIndex = 0
        Cbo.Text = ""
    End Sub

    Public Shared Sub GetList_Sortimenty(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer)
        ' Passing -1 lists assortments of all subgroups.
        GetList_Sortimenty(Cbo, IDSelected, -1)
    End Sub

    Public Shared Sub GetList_Sortimenty(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer, ByVal IDPodskupina As Integer)
        Dim mQuery As SqlCommand
        Dim mConect As SqlConnection
        mConect = Database.Connection
        Dim mReader As SqlDataReader

        Cbo.Items.Clear()

        ' The WHERE clause is present only for a positive IDPodskupina; otherwise ORDER BY follows
        ' the table name directly.
        mQuery = New SqlCommand("SELECT ID, Nazev FROM SKLAD_CIS_Sortimenty with (nolock) " & IIf(IDPodskupina > 0, " WHERE ID_Skupina=" & IDPodskupina, "") & " ORDER BY Nazev ", mConect)

        mReader = mQuery.ExecuteReader

        While mReader.Read
            Cbo.Items.Add(Val(mReader.Item("ID") & ""), Trim(mReader.Item("Nazev") & ""))
        End While
        Database.Close(mReader, mQuery)

        Dim i As Integer
        For i = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = IDSelected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        Cbo.SelectedIndex = 0
        Cbo.Text = ""
    End Sub

    ''' <summary>
    ''' Reading returns the assortment ID a name row points to, writing repoints it. The getter
    ''' gives -1 for a missing row as well as for a null or 0 column: a NULL arrives as DBNull,
    ''' DBNull &amp; "" is "", Val("") is 0, and 0 is turned into -1.
    ''' </summary>
    Public Shared Property IDSortiment(ByVal IDNazev As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT ID_Sortiment FROM SKLAD_CIS_Nazvy with (nolock) WHERE ID=" & IDNazev, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then R = -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            ' The setter writes Value as given, without checking that such an assortment exists;
            ' -1 is stored as -1.
            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Nazvy  SET ID_Sortiment=" & Value & " WHERE ID=" & IDNazev, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the subgroup of an assortment, kept in SKLAD_CIS_Sortimenty.ID_Skupina; 0,
    ''' null or a missing row reads as -1.
    ''' </summary>
    Public Shared Property IDPodskupina(ByVal IDSortiment As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT ID_Skupina FROM SKLAD_CIS_Sortimenty with (nolock) WHERE ID=" & IDSortiment, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then R = -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Sortimenty  SET ID_Skupina=" & Value & " WHERE ID=" & IDSortiment, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the parent of a subgroup through ID_Parent. No level filter applies, so for
    ''' a level-1 row with a null ID_Parent the getter returns -1 rather than failing.
    ''' </summary>
    Public Shared Property IDSkupina(ByVal IDPodskupina As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT ID_Parent FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID=" & IDPodskupina, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then R = -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny  SET ID_Parent=" & Value & " WHERE ID=" & IDPodskupina, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Reads a row's name by ID, trimmed; an empty or missing name returns a fixed literal
    ''' placeholder, while the subgroup and assortment getters return a localized string instead.
    ''' </summary>
    Public Shared Property NazevSkupiny(ByVal IDSkupina As Integer) As String
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As String
            mQuery = New SqlCommand("SELECT Nazev FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID=" & IDSkupina, mConect)
            R = Trim(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R.Length = 0 Then Return "<nezařazeno>"
            Return R
        End Get
        Set(ByVal Value As String)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny  SET Nazev=@Nazev WHERE ID=" & IDSkupina, mConect)
            ' If(Value, "") stores an empty string rather than NULL when Nothing is assigned; a
            ' later read of that row then returns the placeholder.
            mQuery.Parameters.AddWithValue("@Nazev", If(Value, ""))
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Same table and query as NazevSkupiny; the two differ only in the text returned for an empty
    ''' name.
    ''' </summary>
    Public Shared Property NazevPodskupiny(ByVal IDPodskupina As Integer) As String
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As String
            mQuery = New SqlCommand("SELECT Nazev FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID=" & IDPodskupina, mConect)
            R = Trim(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R.Length = 0 Then Return Translator.LocalizedStringByKey("<LS:2895#>")
            Return R
        End Get
        Set(ByVal Value As String)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny  SET Nazev=@Nazev WHERE ID=" & IDPodskupina, mConect)
            mQuery.Parameters.AddWithValue("@Nazev", If(Value, ""))
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Reads IDRCRule of a row in the group table, with 0, null or a missing row giving -1; the
    ''' setter writes Value unchanged. No level filter applies, so this property and RCRule_Skupina
    ''' read and write the same column for any ID.
    ''' </summary>
    Public Shared Property RCRule_Podskupina(ByVal ID As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT IDRCRule FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID=" & ID, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then Return -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny  SET IDRCRule=" & Value & " WHERE ID=" & ID, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Identical in query and behavior to RCRule_Podskupina; only the name tells the levels apart.
    ''' </summary>
    Public Shared Property RCRule_Skupina(ByVal ID As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT IDRCRule FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID=" & ID, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then Return -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Produktoveskupiny  SET IDRCRule=" & Value & " WHERE ID=" & ID, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' The same rule value for assortments, kept in SKLAD_CIS_Sortimenty.IDRCRule, with 0 or a
    ''' missing row read as -1.
    ''' </summary>
    Public Shared Property RCRule_Sortiment(ByVal ID As Integer) As Integer
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As Integer
            mQuery = New SqlCommand("SELECT IDRCRule FROM SKLAD_CIS_Sortimenty with (nolock) WHERE ID=" & ID, mConect)
            R = Val(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R = 0 Then Return -1
            Return R
        End Get
        Set(ByVal Value As Integer)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Sortimenty  SET IDRCRule=" & Value & " WHERE ID=" & ID, mConect)
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Assortment name by ID, trimmed, with the localized default for an empty or missing name. The
    ''' setter does not cut the text to 300 characters as AddSortiment does.
    ''' </summary>
    Public Shared Property NazevSortimentu(ByVal IDSortiment As Integer) As String
        Get
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection
            Dim R As String
            mQuery = New SqlCommand("SELECT Nazev FROM SKLAD_CIS_Sortimenty with (nolock) WHERE ID=" & IDSortiment, mConect)
            R = Trim(mQuery.ExecuteScalar & "")
            Database.Close(mQuery)
            If R.Length = 0 Then Return Translator.LocalizedStringByKey("<LS:2895#>")
            Return R
        End Get
        Set(ByVal Value As String)
            Dim mQuery As SqlCommand
            Dim mConect As SqlConnection
            mConect = Database.Connection

            mQuery = New SqlCommand("UPDATE SKLAD_CIS_Sortimenty  SET Nazev=@Nazev WHERE ID=" & IDSortiment, mConect)
            mQuery.Parameters.AddWithValue("@Nazev", If(Value, ""))
            mQuery.ExecuteNonQuery()
            Database.Close(mQuery)
        End Set
    End Property

    ''' <summary>
    ''' Deletes a group with no substitute, so its subgroups and their assortments are deleted with
    ''' it.
    ''' </summary>
    Public Shared Sub OdstranitSkupinu(ByVal ID As Integer)
        Dim mIDNahradniSkupina As Integer = -1
        OdstranitSkupinu(ID, mIDNahradniSkupina)
    End Sub

    ''' <summary>
    ''' With a substitute ID &gt; 0, subgroups are moved under it. Otherwise the group's subgroups
    ''' and the assortments belonging to them are deleted.
    ''' </summary>
    Public Shared Sub OdstranitSkupinu(ByVal ID As Integer, ByVal IDNahradniSkupina As Integer)
        Dim mCommand As New SqlClient.SqlCommand
        Dim mError As Exception
        mCommand.Connection = Database.Connection
        Try
            mCommand.CommandText = ""
            ' Move mode changes only the parent of the subgroups; their assortments stay attached
            ' to them because ID_Skupina is not touched.
            If IDNahradniSkupina > 0 Then
                mCommand.CommandText = mCommand.CommandText & "UPDATE SKLAD_CIS_Produktoveskupiny  SET ID_Parent=" & IDNahradniSkupina & " WHERE ID_Parent=" & ID & " "
            Else
                ' Assortments go first, found by joining on subgroups whose parent is this group;
                ' once the next statement has removed those subgroups, this join would find
                ' nothing.
                mCommand.CommandText = mCommand.CommandText & "DELETE SKLAD_CIS_Sortimenty FROM SKLAD_CIS_Sortimenty JOIN SKLAD_CIS_Produktoveskupiny ON SKLAD_CIS_Sortimenty.ID_Skupina=SKLAD_CIS_Produktoveskupiny.ID " & " WHERE SKLAD_CIS_Produktoveskupiny.ID_Parent=" & ID & " "
                mCommand.CommandText = mCommand.CommandText & "DELETE SKLAD_CIS_Produktoveskupiny WHERE ID_Level=2 AND ID_Parent=" & ID & " "
            End If
            ' All statements are sent as one batch in a single ExecuteNonQuery, so the children
            ' are handled before the parent row is deleted.
            mCommand.CommandText = mCommand.CommandText & "DELETE " & "    SKLAD_CIS_Produktoveskupiny " & " WHERE ID=" & ID
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            mError = ex
            ' Errors are reported, not rethrown: as a private event in the Events interface,
            ' otherwise as a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(mCommand)
            ' Finally runs AktulizovatPrirazeniNazvu after the command is closed, even when the
            ' batch failed.
            Skupina.AktulizovatPrirazeniNazvu()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a subgroup with no substitute, so its assortments are deleted along with it.
    ''' </summary>
    Public Shared Sub OdstranitPodskupinu(ByVal ID As Integer)
        Dim mIDSkupina As Integer = IDSkupina(ID)
        Dim mIDNahradniPodskupina As Integer = -1
        OdstranitPodskupinu(ID, mIDNahradniPodskupina)
    End Sub

    ''' <summary>
    ''' The same batch shape as OdstranitSkupinu one level lower: assortments of this subgroup move
    ''' to IDNahradniPodskupina when it is positive, otherwise they are deleted, and the subgroup
    ''' row is removed last. Name rows in SKLAD_CIS_Nazvy are not part of this batch.
    ''' </summary>
    Public Shared Sub OdstranitPodskupinu(ByVal ID As Integer, ByVal IDNahradniPodskupina As Integer)
        Dim mCommand As New SqlClient.SqlCommand
        Dim mError As Exception
        mCommand.Connection = Database.Connection
        Try
            mCommand.CommandText = ""

            If IDNahradniPodskupina > 0 Then
                mCommand.CommandText = mCommand.CommandText & "UPDATE    " & " SKLAD_CIS_Sortimenty  SET ID_Skupina=" & IDNahradniPodskupina & " WHERE ID_Skupina=" & ID & " "
            Else
                mCommand.CommandText = mCommand.CommandText & "DELETE    " & " SKLAD_CIS_Sortimenty WHERE ID_Skupina=" & ID & " "
            End If

            mCommand.CommandText = mCommand.CommandText & "DELETE " & "    SKLAD_CIS_Produktoveskupiny " & " WHERE ID=" & ID
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            mError = ex
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(mCommand)
            ' As in OdstranitSkupinu, this runs even when the batch failed.
            Skupina.AktulizovatPrirazeniNazvu()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes an assortment with -1 as substitute, so its name rows end up with ID_Sortiment = -1.
    ''' </summary>
    Public Shared Sub OdstranitSortiment(ByVal ID As Integer)
        Dim mIDPodskupina As Integer = IDPodskupina(ID)
        Dim mIDNahradniSortiment As Integer = -1
        OdstranitSortiment(ID, mIDNahradniSortiment)
    End Sub

    ''' <summary>
    ''' Repoints all name rows from this assortment to IDNahradniSortiment, whatever its value, then
    ''' deletes the assortment. The two statements run as separate ExecuteNonQuery calls, so if the
    ''' delete fails, the names stay moved.
    ''' </summary>
    Public Shared Sub OdstranitSortiment(ByVal ID As Integer, ByVal IDNahradniSortiment As Integer)
        Dim mCommand As New SqlClient.SqlCommand
        Dim mError As Exception
        mCommand.Connection = Database.Connection
        Try
            mCommand.CommandText = "UPDATE SKLAD_CIS_Nazvy  SET ID_Sortiment=" & IDNahradniSortiment & " WHERE ID_Sortiment=" & ID
            mCommand.ExecuteNonQuery()
            mCommand.CommandText = "DELETE SKLAD_CIS_Sortimenty WHERE ID=" & ID
            mCommand.ExecuteNonQuery()
            ' Here AktulizovatPrirazeniNazvu sits inside Try, unlike in the group and subgroup
            ' deletes, so it is skipped when either statement fails.
            Skupina.AktulizovatPrirazeniNazvu()
        Catch ex As Exception
            mError = ex
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & mError.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(mCommand)
        End Try
    End Sub

    ''' <summary>
    ''' All merge work is done by frmMergeStructureGroup; this opens it modally with the two IDs and
    ''' the level and returns True only when it closes with OK. Using disposes the form once the
    ''' result is known.
    ''' </summary>
    Public Shared Function MergeStructure(ByVal IDToMerge As Integer, ByVal IDToReplace As Integer, ByVal Level As Enums.UrovenSkladu) As Boolean
        Using frm As New frmMergeStructureGroup(IDToMerge, IDToReplace, Level)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function

    ''' <summary>
    ''' Result of ReplaceZarazeni: the chosen assortment ID, two recalculation flags read from check
    ''' boxes, and Provest, which is True only when the dialog was confirmed.
    ''' </summary>
    Public Structure ReplaceZarazeniSelection
        Dim IDNovySortiment As Integer
        Dim PrepocitatMOC As Boolean
        Dim PrepocitatCeny As Boolean
        Dim Provest As Boolean
    End Structure

    Public Shared Function ReplaceZarazeni() As ReplaceZarazeniSelection
        ' Nothing is passed as the starting classification.
        Return ReplaceZarazeni(Nothing)
    End Function

    ''' <summary>
    ''' Shows the GetZarazeni dialog seeded with IDZarazeniPuvodni. On OK the three combo texts go
    ''' through AddStruktura, so typed names that do not exist yet are created and blank ones get
    ''' the default; IDNovySortiment can still be -1 with Provest True if AddStruktura failed. On
    ''' cancel the fields are set explicitly to -1 and False, since a new structure would hold 0 in
    ''' the ID.
    ''' </summary>
    Public Shared Function ReplaceZarazeni(ByVal IDZarazeniPuvodni As Skupina.ZarazeniSkupiny) As ReplaceZarazeniSelection
        Dim Replace As New ReplaceZarazeniSelection
        Using frm As New GetZarazeni(IDZarazeniPuvodni)

        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Replace.IDNovySortiment = AddStruktura(frm.cboProduktovaSkupina.Text, frm.cboProduktovaPodskupina.Text, frm.CboSortiment.Text)
            ' PrepocitatMOC is taken from ChkPrepocetPultCen and PrepocitatCeny from
            ' chkPrepocetProdejnichCen, so swapping these controls swaps the flags.
            Replace.PrepocitatMOC = frm.ChkPrepocetPultCen.Checked
            Replace.PrepocitatCeny = frm.chkPrepocetProdejnichCen.Checked
            Replace.Provest = True
        Else
            Replace.IDNovySortiment = -1
            Replace.PrepocitatMOC = False
            Replace.PrepocitatCeny = False
            Replace.Provest = False
        End If
        End Using

        Return Replace
    End Function
End Class
End Namespace
