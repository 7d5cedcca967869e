' Looks up and maintains product name rows in SKLAD_CIS_Nazvy through shared members; the members
' that run SQL build a command on Database.Connection and release it with Database.Close. GetID
' finds a name's ID within one sortiment and can create the row if it is missing. The Nazev,
' JeSpravny and IDSortiment properties read or write single columns by ID. GetListGroups fills a
' combo with distinct names, GetList takes its result from a selection dialog, and Struktura
' builds a group path from Struktura lookups.
Imports System.Data.SqlClient

Namespace NETCore.Produkty
Public Class Nazev
    Public Shared Function GetID(ByVal Name As String) As Integer
        ' Plain lookup with no creation, searching under sortiment -1.
        Return GetID(Name, False)
    End Function

    Public Shared Function GetID(ByVal Name As String, ByVal Create As Boolean) As Integer
        Return GetID(Name, Create, -1)
    End Function

    ''' <summary>
    ''' Returns -1 for an empty name, for a name that is not found when Create is False, and after
    ''' any database error. ID_Import defaults to 1 and is only written when a row is created.
    ''' </summary>
    Public Shared Function GetID(ByVal Name As String, ByVal Create As Boolean, ByVal IDSortiment As Integer, Optional ByVal IDImport As Integer = 1) As Integer

        If Name.Length = 0 Then Return -1
        ' Names are cut to 100 characters, so the lookup and any created row both use the same
        ' truncated text.
        If Name.Length > 100 Then Name = Name.Substring(0, 100)
        ' LIKE gets no wildcards added here, so any % or _ in Name acts as a pattern. The same
        ' name under a different ID_Sortiment is not matched.
        Dim cmd As New SqlCommand("SELECT isnull(ID,-1) as ID FROM SKLAD_CIS_Nazvy with (nolock) WHERE Nazev Like @Nazev AND ID_Sortiment=@IDSortiment", Database.Connection)
        cmd.Parameters.AddWithValue("@Nazev", Name)
        cmd.Parameters.AddWithValue("@IDSortiment", IDSortiment)
        Dim ID As Integer

        Try
            ' With no matching row ExecuteScalar returns Nothing, which converts to 0 for the
            ' Integer, so execution falls through to the creation branch.
            ID = cmd.ExecuteScalar
            Database.Close(cmd)
            ' Only a positive ID counts as found; 0 or -1 continues below.
            If ID > 0 Then Return ID

        Catch
            Database.Close(cmd)
            MsgBox(Translator.LocalizedStringByKey("<LS:2893#>") & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try

        If Create Then
            ' Creation takes two steps: an ID is taken from Database.NewID for this table, then
            ' the UPDATE writes the name, import and sortiment onto the row with that ID.
            ID = Database.NewID("SKLAD_CIS_Nazvy")
            cmd = New SqlCommand("UPDATE SKLAD_CIS_Nazvy SET Nazev =@Nazev,ID_Import=@IDImport, ID_Sortiment=@IDSortiment WHERE ID=@ID", Database.Connection)
            cmd.Parameters.AddWithValue("@Nazev", Name)
            cmd.Parameters.AddWithValue("@IDImport", IDImport)
            cmd.Parameters.AddWithValue("@IDSortiment", IDSortiment)
            cmd.Parameters.AddWithValue("@ID", ID)
            Try
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return ID

            Catch
                Database.Close(cmd)
                MsgBox(Translator.LocalizedStringByKey("<LS:2894#>") & "" & Err.Description, MsgBoxStyle.Exclamation)
                Return -1
            End Try
        Else
            Return -1
        End If

    End Function

    Public Shared Function GetList(ByVal HledanyText As String) As Integer
        Using frm As New Nazvy.Get_Nazev(HledanyText)
        If frm.ShowDialog = DialogResult.OK Then
            ' The dialog leaves the chosen ID in its Tag. Val turns a non-numeric or empty Tag
            ' into 0, not -1.
            Return CInt(Val(frm.Tag))
        Else
            Return -1
        End If
        End Using
    End Function

    Public Shared Sub GetListGroups(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        ' With no prefix and no limit, every distinct name is loaded.
        GetListGroups(cbo, "", 0)
    End Sub

    Public Shared Sub GetListGroups(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SearchFromStart As String, ByVal Limit As Integer)

        Try
            cbo.Items.Clear()

            ' TOP is added only for a positive Limit, and WHERE only for a non-empty prefix. GROUP
            ' BY lists a name shared by several sortiments once. Example: Limit 20 and prefix "Ab"
            ' give TOP 20 names starting with "Ab", sorted.
            Dim cmd As New SqlCommand("SELECT  " & _
                                      IIf(Limit > 0, " TOP " & Limit & " ", "") & _
                                      "   isnull(Nazev,'') as Nazev " & _
                                      "FROM       SKLAD_CIS_Nazvy with (nolock) " & _
                                      "       " & IIf(SearchFromStart.Length > 0, " WHERE Nazev Like @SearchFromStart", "") & " " & _
                                      "GROUP BY   Nazev " & _
                                      "ORDER BY   Nazev " & _
                                      "", Database.Connection)
            ' The trailing % turns the filter into a starts-with match.
            If SearchFromStart.Length > 0 Then cmd.Parameters.AddWithValue("@SearchFromStart", SearchFromStart & "%")
            Dim dr As SqlDataReader = Nothing
            Try
                dr = cmd.ExecuteReader()
                While dr.Read
                    ' The name serves as both the item value and its display text.
                    cbo.Items.Add(dr("Nazev"), CStr(dr("Nazev")))
                End While
            Finally
                ' Closes the reader along with the command when the reader was opened, and only
                ' the command when ExecuteReader failed.
                If dr Is Nothing Then Database.Close(cmd) Else Database.Close(dr, cmd)
            End Try
        Catch ex As Exception
            ' In the Events interface the error goes to the event log instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Public Shared ReadOnly Property Nazev(ByVal IDNazev As Integer) As String
        Get
            Return Nazev(IDNazev, True)
        End Get
    End Property
    ''' <summary>
    ''' When ZobrazitSortiment is True the result is "sortiment\name". Rows without a positive
    ''' ID_Sortiment use the '&lt;žádný sortiment&gt;' prefix instead. A missing row yields an empty
    ''' string, because Nothing &amp; "" is "".
    ''' </summary>
    Public Shared ReadOnly Property Nazev(ByVal IDNazev As Integer, ByVal ZobrazitSortiment As Boolean) As String
        Get
            Dim cmd As SqlCommand
            Dim Value As String = ""
            If ZobrazitSortiment = False Then
                Value = "SELECT         SKLAD_CIS_Nazvy.Nazev as Nazev " & _
                "FROM           SKLAD_CIS_Nazvy  with (nolock) " & _
                "      WHERE          SKLAD_CIS_Nazvy.ID =" & IDNazev

            ElseIf ZobrazitSortiment = True Then
                Value = "SELECT            CASE WHEN SKLAD_CIS_Nazvy.ID_Sortiment > 0 THEN isnull(SKLAD_CIS_Sortimenty.Nazev,'') + '\' + SKLAD_CIS_Nazvy.Nazev ELSE '<žádný sortiment>\' + SKLAD_CIS_Nazvy.Nazev END as Nazev " &
                "FROM           SKLAD_CIS_Nazvy  with (nolock) " & _
                "             LEFT JOIN                  SKLAD_CIS_Sortimenty with (nolock) ON SKLAD_CIS_Nazvy.ID_Sortiment=SKLAD_CIS_Sortimenty.ID " &
            "      WHERE          SKLAD_CIS_Nazvy.ID =" & IDNazev
            End If

            cmd = New SqlClient.SqlCommand(Value, Database.Connection)
            Dim retval As String = Trim(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            Return retval
        End Get
    End Property

    Public Shared Property JeSpravny(ByVal IDNazev As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Je_Spravny FROM SKLAD_CIS_Nazvy WHERE ID=" & IDNazev, Database.Connection)
            ' Only a stored value of 1 reads as True; NULL, 0 or a missing row give False.
            Dim retval As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Database.Close(cmd)
            Return retval
        End Get
        Set(ByVal value As Boolean)
            ' Stores the Boolean as 1 or 0.
            Dim cmd As New SqlClient.SqlCommand("UPDATE SKLAD_CIS_Nazvy SET Je_Spravny = " & IIf(value, 1, 0) & " WHERE ID=" & IDNazev, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    Public Shared Property IDSortiment(ByVal IDNazev As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Sortiment FROM SKLAD_CIS_Nazvy WHERE ID=" & IDNazev, Database.Connection)
            ' A NULL column or a missing row reads as 0.
            Dim retval As Integer = CInt(Val(cmd.ExecuteScalar & ""))
            Database.Close(cmd)
            Return retval
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment = " & value & " WHERE ID=" & IDNazev, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Follows the chain from name to sortiment to podskupina to skupina, with each ID feeding the
    ''' next lookup. It then joins the three names from the top down, for example
    ''' "Skupina\Podskupina\Sortiment", or "Skupina/Podskupina/Sortiment" with "/" as the separator.
    ''' The name itself is not part of the result.
    ''' </summary>
    Public Shared ReadOnly Property Struktura(ByVal IDNazev As Integer, Optional ByVal Separator As String = "\") As String
        Get
            Dim IDSortiment, IDPodskupina, IDSkupina As Integer
            Dim strSkupina As String = ""
            IDSortiment = Core.NETCore.Produkty.Struktura.IDSortiment(IDNazev)
            IDPodskupina = Core.NETCore.Produkty.Struktura.IDPodskupina(IDSortiment)
            IDSkupina = Core.NETCore.Produkty.Struktura.IDSkupina(IDPodskupina)
            strSkupina = Core.NETCore.Produkty.Struktura.NazevSkupiny(IDSkupina)
            strSkupina &= Separator & Core.NETCore.Produkty.Struktura.NazevPodskupiny(IDPodskupina)
            strSkupina &= Separator & Core.NETCore.Produkty.Struktura.NazevSortimentu(IDSortiment)
            Return strSkupina
        End Get
    End Property

End Class
End Namespace
