' Warehouse lookups and combo fillers. The two shared lookups and the shared warehouse lists query
' through NETCore.Database.Connection with SqlClient, while the instance methods use the ADO
' connection held by the object. Single-value lookups signal a missing row with -1, an empty
' string or a localized text instead of throwing. The combo fillers clear the editor, add one item
' per row with the row ID as DataValue and Tag, then select the item matching the requested ID or
' fall back to the first item.
Imports Core.Sklad.SeriovaCisla
Imports Core.Sklad.Prevody

Namespace Sklad
Public Class UI
    ''' <summary>
    ''' Used only by the instance methods. The shared methods ignore it and use the NETCore
    ''' SqlClient connection instead.
    ''' </summary>
    Private ADO As ADODB.Connection
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Each read creates a fresh UI bound to the session's current ADO connection.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance As UI
        Get
            Return New UI(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As UI
        Get
            Return New UI(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' Vrací název skladu
    ''' </summary>
    ''' <param name="SkladID">ID Skladu</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Shared Function NazevSkladu(ByVal SkladID As Integer, Optional ByVal WithNumber As Boolean = True) As String
        ' SkladID is an Integer, so concatenating it into the SQL can only add digits.
        ' Concatenating a column with "" turns a DBNull into an empty string before Trim.
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Try
            Cmd.CommandText = "SELECT Number, Name from PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & SkladID
            Cmd.Connection = NETCore.Database.Connection
            Dr = Cmd.ExecuteReader
            ' With WithNumber True, Number "12" and Name "Main" give "(12) Main"; with WithNumber
            ' False the result is just "Main".
            If Dr.Read = True Then
                If WithNumber = False Then
                    Return Trim(Dr.Item("Name") & "")
                Else
                    Return "(" & Trim(Dr.Item("Number") & "") & ") " & Trim(Dr.Item("Name") & "")
                End If
            Else
                Return Translator.LocalizedStringByKey("<LS:1007#>")
            End If
        Catch ex As Exception
            ' Errors become a private text event when the user's interface type is Events, and a
            ' message box otherwise. Either way, nothing is rethrown.
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Finally runs on every path, including the Returns inside the Try, so the reader and
            ' command are handed to NETCore.Database.Close after each call.
            NETCore.Database.Close(Dr, Cmd)
        End Try
    End Function

    ''' <summary>
    ''' Vrací íslo skladu
    ''' </summary>
    ''' <param name="SkladID"></param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Shared Function CisloSkladu(ByVal SkladID As Integer) As String

        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Try
            Cmd.CommandText = "SELECT Number, Name from PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & SkladID
            Cmd.Connection = NETCore.Database.Connection
            Dr = Cmd.ExecuteReader
            If Dr.Read = True Then
                ' For Number "12" the result is "(12) " with a trailing space. This is the same
                ' prefix NazevSkladu builds, without the name. A missing warehouse gives an empty
                ' string, not the localized text.
                Return "(" & Trim(Dr.Item("Number") & "") & ") "
            Else
                Return ""
            End If
        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(Dr, Cmd)
        End Try
    End Function

    ''' <summary>
    ''' Vrací popis skladu
    ''' </summary>
    ''' <param name="SkladID">ID Skladu</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Function PopisSkladu(ByVal SkladID As Integer) As String
        Dim rs As New ADODB.Recordset
        ' Cursor type 2 and lock type 3 are the ADO dynamic cursor and optimistic lock. There is
        ' no Try here, so errors reach the caller.
        rs.Open("SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & SkladID, ADO, 2, 3)
        If rs.EOF = False Then
            PopisSkladu = Trim(rs("Popis").Value & "")
        Else
            PopisSkladu = Translator.LocalizedStringByKey("<LS:1007#>")
        End If
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' ke ID skladové karty vrací ID skladu
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IDSkladuKeSkladoveKarte(ByVal IDSkladKarta As Integer) As Integer
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_Karty WHERE ID=" & IDSkladKarta, ADO, 2, 3)
        If rs.EOF = False Then
            ' Val of an empty string is 0, so a card whose ID_sklad is null returns 0. A card that
            ' does not exist returns -1.
            IDSkladuKeSkladoveKarte = Val(rs("ID_sklad").Value & "")
        Else
            IDSkladuKeSkladoveKarte = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

    Public Function IDPodproduktuKeSkladoveKarte(ByVal IDSkladKarta As Integer) As Integer
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_Karty WHERE ID=" & IDSkladKarta, ADO, 2, 3)
        If rs.EOF = False Then
            ' Same pattern as IDSkladuKeSkladoveKarte but reads ID_Produkt: a null gives 0, and a
            ' missing card gives -1.
            IDPodproduktuKeSkladoveKarte = Val(rs("ID_Produkt").Value & "")
        Else
            IDPodproduktuKeSkladoveKarte = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Pokud je doklad - p?íjemka generovan? p?evodem, tento doklad vrac? pozn. ID p?evodu
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IDPrevoduKPrijemce(ByVal IDPrijemka As Integer) As Integer
        Dim rs As New ADODB.Recordset
        ' Several transfer items can point to the same receipt. Only the first row returned is
        ' read, and the query has no ORDER BY, so which row that is depends on the database.
        rs.Open("SELECT * FROM DOKLADY_Prevody_Polozky WHERE ID_Prijemka=" & IDPrijemka, ADO, 2, 3)
        If rs.EOF = False Then
            IDPrevoduKPrijemce = Val(rs("ID_Prevod").Value & "")
        Else
            IDPrevoduKPrijemce = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Pokud je doklad - vydejka generovan? p?evodem, tento doklad vrac? pozn. ID p?evodu
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IDPrevoduKVydejce(ByVal IDVydejka As Integer) As Integer
        Dim rs As New ADODB.Recordset
        ' Mirrors IDPrevoduKPrijemce, matching on ID_Vydejka instead of ID_Prijemka.
        rs.Open("SELECT * FROM DOKLADY_Prevody_Polozky WHERE ID_Vydejka=" & IDVydejka, ADO, 2, 3)
        If rs.EOF = False Then
            IDPrevoduKVydejce = Val(rs("ID_Prevod").Value & "")
        Else
            IDPrevoduKVydejce = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Naplní Combo v?emi t?ídami konstrukce
    ''' </summary>
    ''' <param name="Cbo"></param>
    ''' <remarks></remarks>
    Public Sub SeznamDruhuPrijmu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectID As Integer = -1)
        Dim Pol As Infragistics.Win.ValueListItem
        Dim rs As ADODB.Recordset
        Try
            rs = New ADODB.Recordset
            ' Cursor type 0 and lock type 1 are forward-only and read-only, which is enough for
            ' the single MoveNext pass below.
            rs.Open("SELECT     * FROM DOKLADY_CIS_Druh_Prijmu order by   Nazev", ADO, 0, 1)
            ' Clearing first means repeated calls replace the list rather than append to it.
            Cbo.Items.Clear()
            Do Until rs.EOF = True
                Pol = New Infragistics.Win.ValueListItem
                Pol.DisplayText = Trim(rs("Nazev").Value & "")
                Pol.DataValue = rs("ID").Value
                Pol.Tag = rs("ID").Value
                Cbo.Items.Add(Pol)
                rs.MoveNext()
            Loop
            rs.Close()
            ' The first item whose DataValue equals SelectID wins, and Exit Sub skips the
            ' fallback. With the default -1, the fallback selects the first item unless some row
            ' has ID -1. An empty list leaves the selection untouched.
            For i As Integer = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = SelectID Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next
            If Cbo.Items.Count > 0 Then
                Cbo.SelectedIndex = 0
            End If
        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same filling and selection logic as SeznamDruhuPrijmu, but over the issue-type table. Errors
    ''' go to NETCore RaiseErr with Err.Description instead of an event or message box.
    ''' </summary>
    Public Sub SeznamDruhuVydeje(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectID As Integer = -1)
        Dim Pol As Infragistics.Win.ValueListItem
        Dim rs As ADODB.Recordset
        Try
            rs = New ADODB.Recordset
            rs.Open("SELECT     * FROM DOKLADY_CIS_Druh_Vydeje order by   Nazev", ADO, 0, 1)
            Cbo.Items.Clear()
            Do Until rs.EOF = True
                Pol = New Infragistics.Win.ValueListItem
                Pol.DisplayText = Trim(rs("Nazev").Value & "")
                Pol.DataValue = rs("ID").Value
                Pol.Tag = rs("ID").Value
                Cbo.Items.Add(Pol)
                rs.MoveNext()
            Loop
            rs.Close()
            For i As Integer = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = SelectID Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next
            If Cbo.Items.Count > 0 Then
                Cbo.SelectedIndex = 0
            End If
        Catch : NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    ''' <summary>
    ''' Uloží do comba seznam skladù
    ''' </summary>
    ''' <param name="Cbo"></param>
    ''' <remarks></remarks>
    Public Shared Sub SeznamSkladu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectID As Integer = -1)
        Try
            Dim Pol As Infragistics.Win.ValueListItem
            Dim rs As SqlClient.SqlDataReader
            Dim Cmd As SqlClient.SqlCommand
            Cbo.Items.Clear()
            ' The inner query adds a Sort column: level-1 warehouses use their own ID, and others
            ' use ID_Parent. A parent with ID 5 and a child with ID_Parent 5 therefore both get
            ' Sort 5 and are listed together, ordered by Number within the group. Archived rows
            ' are left out, and a null Archivace counts as not archived.
            Cmd = New SqlClient.SqlCommand("SELECT     PROVOZOVNY_CIS_Sklady.ID," & _
                                           "PROVOZOVNY_CIS_Sklady.Archivace," & _
                                           "PROVOZOVNY_CIS_Sklady.Locked," & _
                                           "PROVOZOVNY_CIS_Sklady.ID_Level, PROVOZOVNY_CIS_Sklady.ID_Provozovna, PROVOZOVNY_CIS_Sklady.Number, " & _
                           "           PROVOZOVNY_CIS_Sklady.Name  " & _
                           "FROM       (SELECT *,CASE WHEN ID_Level=1 THEN ID ELSE ID_Parent END as Sort FROM PROVOZOVNY_CIS_Sklady with (nolock) ) PROVOZOVNY_CIS_Sklady  " & _
                           "WHERE      isnull(Archivace,0)=0 order by   Sort, Number ", NETCore.Database.Connection)
            rs = Cmd.ExecuteReader
            While rs.Read = True
                Pol = New Infragistics.Win.ValueListItem
                ' Level-1 rows get the localized prefix. Every other level is shown indented with
                ' spaces and "'-", with no deeper nesting.
                If Val(rs("ID_Level") & "") = 1 Then
                    Pol.DisplayText = Translator.LocalizedStringByKey("<LS:1008#>") & " [" & Trim(rs("Number") & "") & "] " & Trim(rs("Name") & "")
                Else
                    Pol.DisplayText = "      '-" & "[" & Trim(rs("Number") & "") & "] " & Trim(rs("Name") & "")
                End If
                ' Locked warehouses are only greyed. They are still added and can still be
                ' selected.
                If (Val(rs("Locked") & "") = 1) Then
                    Pol.Appearance.ForeColor = Drawing.Color.Gray
                End If
                Pol.DataValue = rs("ID")
                Pol.Tag = rs("ID")

                Cbo.Items.Add(Pol)
            End While
            ' The reader is closed before the selection pass. That pass only reads Cbo.Items.
            NETCore.Database.Close(rs, Cmd)

            For i As Integer = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = SelectID Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next
            If Cbo.Items.Count > 0 Then
                Cbo.SelectedIndex = 0
            End If
        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Uloží do comba seznam skladù patøící danému støedisku
    ''' </summary>
    ''' <param name="Cbo"></param>
    ''' <param name="IDStredisko"></param>
    ''' <remarks></remarks>
    Public Shared Sub SeznamSkladu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDStredisko As Integer, ByVal SelectID As Integer)
        ' Lists only warehouses joined to the given centre, ordered by Number alone, so there is
        ' no parent grouping here. SelectID is required in this overload. A two-argument call such
        ' as SeznamSkladu(Cbo, 5) binds to the other overload and treats 5 as the ID to select.
        Try
            Dim Pol As Infragistics.Win.ValueListItem
            Dim rs As SqlClient.SqlDataReader
            Dim Cmd As SqlClient.SqlCommand
            Cbo.Items.Clear()
            Cmd = New SqlClient.SqlCommand("SELECT     PROVOZOVNY_CIS_Sklady.ID,PROVOZOVNY_CIS_Sklady.Archivace,PROVOZOVNY_CIS_Sklady.Locked,PROVOZOVNY_CIS_Sklady.ID_Level, PROVOZOVNY_CIS_Sklady.ID_Provozovna, PROVOZOVNY_CIS_Sklady.Number, " & _
                           "           PROVOZOVNY_CIS_Sklady.Name , PROVOZOVNY_Strediska_Sklady.ID_Stredisko " & _
                           "FROM       PROVOZOVNY_CIS_Sklady INNER JOIN " & _
                           "           PROVOZOVNY_Strediska_Sklady ON PROVOZOVNY_CIS_Sklady.ID = PROVOZOVNY_Strediska_Sklady.ID_Sklad  " & _
                           "WHERE      PROVOZOVNY_Strediska_Sklady.ID_Stredisko=" & IDStredisko & " AND " & _
                           "           isnull(PROVOZOVNY_CIS_Sklady.Archivace,0)=0 order by   PROVOZOVNY_CIS_Sklady.Number", NETCore.Database.Connection)
            rs = Cmd.ExecuteReader
            While rs.Read = True
                Pol = New Infragistics.Win.ValueListItem
                If Val(rs("ID_Level") & "") = 1 Then
                    Pol.DisplayText = Translator.LocalizedStringByKey("<LS:1008#>") & " [" & Trim(rs("Number") & "") & "] " & Trim(rs("Name") & "")
                Else
                    Pol.DisplayText = "      '-" & "[" & Trim(rs("Number") & "") & "] " & Trim(rs("Name") & "")
                End If
                If (Val(rs("Locked") & "") = 1) Then
                    Pol.Appearance.ForeColor = Drawing.Color.Gray
                End If
                Pol.DataValue = rs("ID")
                Pol.Tag = rs("ID")

                Cbo.Items.Add(Pol)
            End While
            NETCore.Database.Close(rs, Cmd)

            For i As Integer = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = SelectID Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next
            If Cbo.Items.Count > 0 Then
                Cbo.SelectedIndex = 0
            End If
        Catch ex As Exception
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Slouží pro jednotlivé UI pohledy slouzící k výbìru položek z provozoven. Automaticky poskytne jejich chování
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function GelList_Sklady(ByVal IDSelected As Integer, ByVal IDIgnored As Integer, ByVal JenAktualniStredisko As Boolean, ByVal Caption As String, ByVal Desc As String) As Object
        ' Shows frmGetSklad modally. On OK it returns the selected item's DataValue as an Object;
        ' on any other result it returns -1. Using disposes the form after the return value has
        ' been read.
        Using frm As New frmGetSklad(IDSelected, IDIgnored, JenAktualniStredisko, Caption, Desc)
            If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Return frm.cboSklad.SelectedItem.DataValue
            Else
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Funkce vrátí zda zadaný doklad je pøíjemkou nebo výdejka
    ''' </summary>
    ''' <param name="IDPrijemkaVydejka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PrijemkaNeboVydejka(ByVal IDPrijemkaVydejka As Integer) As Enums.DruhPohybu
        ' The numeric ID_Typ is converted straight to Enums.DruhPohybu. A missing document yields
        ' -1 whatever members that enum defines.
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM DOKLADY_Prijemky WHERE ID=" & IDPrijemkaVydejka, ADO, 2, 3)
        If rs.EOF = False Then
            PrijemkaNeboVydejka = Val(rs("ID_Typ").Value & "")
        Else
            PrijemkaNeboVydejka = -1
        End If
        rs.Close()
    End Function

End Class
End Namespace
