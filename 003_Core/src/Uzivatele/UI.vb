' Opens the person, employee and user picker and builds lists of their IDs from the database. The
' `List` overloads all end in the four-argument version, which shows the `VyberUzivatele` dialog
' modally and returns the chosen ID or -1. Both `GetList` methods start from the same base query
' over `v_UZIVATELE_Seznam` left-joined to `UZIVATELE`. They wrap it in one derived table per
' active filter, then sort by `Uzivatel` in a final outer query. One collects the IDs into a
' `Collection`; the other fills an `UltraComboEditor` and preselects an item. Both read over the
' shared `NETCore.Database.Connection` and release the reader and command through
' `NETCore.Database.Close`.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports Core.Uzivatele
Imports Core.Uzivatele.Forms

Namespace Uzivatele
    Public Class UI

#Region "Funkce zobrazení UI - Funkce volané z ostatních modulů pro výběr osob, zaměstnanců a uživatelů"
        ''' <summary>
        ''' Funkce zobrazí formulář pro výběr uživatele.
        ''' </summary>
        ''' <returns>Vrací ID vybrané osoby.</returns>
        ''' <remarks></remarks>
        Public Shared Function List() As Integer
            ' Defaults are no preselected ID (-1), both types, no archived people and no pokladna
            ' filter.
            Return List(-1, Enums.Typ.Oboji, False, False)
        End Function
        ''' <summary>
        ''' Funkce zobrazí formulář pro výběr uživatele.
        ''' </summary>
        ''' <param name="SelectedID">ID vybraného uživatele</param>
        ''' <returns>Vrací ID vybrané osoby.</returns>
        ''' <remarks></remarks>
        Public Shared Function List(ByVal SelectedID As Integer) As Integer
            ' Same defaults as the parameterless overload, but the dialog opens with `SelectedID`
            ' preselected.
            Return List(SelectedID, Enums.Typ.Oboji, False, False)
        End Function


        ''' <summary>
        ''' Funkce zobrazí formulář pro výběr osoby, zaměstnance nebo uživatele.
        ''' </summary>
        ''' <param name="SelectedID">ID vybrané osoby, uživatele nebo zaměstnance</param>
        ''' <param name="Typ">Typ pro výběr</param>
        ''' <returns>Vrací ID vybrané osoby.</returns>
        ''' <remarks></remarks>
        Public Shared Function List(ByVal SelectedID As Integer, ByVal Typ As Enums.Typ, ByVal ZobrazitArchivovane As Boolean, ByVal ZobrazitsPokladnou As Boolean) As Integer
            ' The `Using` block disposes the dialog on both return paths.
            Using FUzivatel As New VyberUzivatele(SelectedID, Typ, ZobrazitArchivovane, ZobrazitsPokladnou)

            If FUzivatel.ShowDialog = DialogResult.OK Then
                ' The selected ID is read before the form is disposed, because a `Return` inside
                ' `Using` is evaluated before `Dispose` runs.
                Return FUzivatel.iSeletcedID
            Else
                ' -1 means nothing was chosen; `ctlUzivatel` only accepts results greater than 0,
                ' so a cancel leaves its current person unchanged.
                Return -1
            End If
            End Using

        End Function


        ''' <summary>
        ''' Vrací kolekci ID uživatelů podle stavu Archivované uživatele i zaměstnance - Pokud není nastaveno true uživatele vrací pouze aktivní.
        ''' </summary>
        ''' <param name="Typ">Enum pro odlišení uživatelů / osob / zaměstnanců</param>
        ''' <param name="ZobrazitVcetneArchivu">True pokud chceme zobrazit i archivovane uživatele</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetList(ByVal Typ As Enums.Typ, ByVal ZobrazitVcetneArchivu As Boolean, ByVal ZobrazitJensPokladnou As Boolean) As Collection
            ' The keyless `Collection` holds IDs in query order, so callers get them sorted by the
            ' `Uzivatel` name.
            Dim Kolekce As New Collection

            Dim SQLCmd As SqlCommand
            Dim SQLQuery As String
            Dim Reader As SqlDataReader

            ' The base query drops rows whose `SystemHidden` is non-zero, with NULL counted as 0.
            ' The LEFT JOIN keeps rows that have no `UZIVATELE` match, and their `Je_Ridic` is
            ' then NULL.
            SQLQuery = "SELECT " &
                                         "     v_UZIVATELE_Seznam.ID, " &
                                         "           v_UZIVATELE_Seznam.Date_Valid, " &
                                         "            v_UZIVATELE_Seznam.Je_Supervisor," &
                                         "            v_UZIVATELE_Seznam.Je_Uzivatel," &
                                         "            v_UZIVATELE_Seznam.Je_Uzivatel_Aktivni," &
                                         "            v_UZIVATELE_Seznam.Je_Zamestnanec," &
                                         "            v_UZIVATELE_Seznam.Je_Zamestnanec_Aktivni," &
                                         "            v_UZIVATELE_Seznam.Is_Pokladna," &
                                         "            v_UZIVATELE_Seznam.Uzivatel ," &
                                         "             UZIVATELE.Je_Ridic" &
                                         " FROM " &
                                         "      v_UZIVATELE_Seznam " &
                                         "                LEFT JOIN UZIVATELE ON UZIVATELE.ID=v_UZIVATELE_Seznam.ID" & _
                                         " WHERE " &
                                         "     isnull(v_UZIVATELE_Seznam.SystemHidden,0)=0 "


            ' Without archive, only active records pass. Example for `Oboji`: an employee with
            ' `Je_Zamestnanec`=1 and `Je_Zamestnanec_Aktivni`=0 is excluded unless the row is also
            ' an active user.
            If ZobrazitVcetneArchivu = False Then
                Select Case Typ
                    Case Enums.Typ.Oboji
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1)"
                    Case Enums.Typ.Uzivatel
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1"
                    Case Enums.Typ.Zamestnanec
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1"
                End Select
            Else
                Select Case Typ
                    Case Enums.Typ.Oboji
                        ' With archive, the `Oboji` case drops the activity check only for
                        ' employees. A row that is an inactive user and not an employee is still
                        ' excluded.
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1)"
                    Case Enums.Typ.Uzivatel
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Uzivatel,0)=1"
                    Case Enums.Typ.Zamestnanec
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1"
                End Select
            End If
            ' This wraps the type-filtered result again, so a row must pass both the type filter
            ' and `Is_Pokladna`=1.
            If ZobrazitJensPokladnou = True Then
                SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Is_Pokladna,0)=1 "
            End If
            ' `ORDER BY` appears only in this outermost query; none of the inner derived tables is
            ' sorted.
            SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL  Order by Uzivatel"
            ' The command uses the shared connection as it stands; the connection is not opened
            ' here.
            SQLCmd = New SqlCommand(SQLQuery, NETCore.Database.Connection)

            ' Execution errors are not caught here and reach the caller.
            Reader = SQLCmd.ExecuteReader

            While Reader.Read
                Kolekce.Add(Reader("ID"))
            End While
            ' Releases the reader and command once every row has been read.
            NETCore.Database.Close(Reader, SQLCmd)

            Return Kolekce
        End Function


        ''' <summary>
        ''' Vrací UltraComboEditor s Vyplněnými položkani podle typu.
        ''' </summary>
        ''' <param name="cBox"></param>
        ''' <param name="SelectedID">Vybraný ID v nabídce / Předvolit vybraný</param>
        ''' <param name="Typ">Enum podle, jakého druhu vyhledáváme</param>
        ''' <remarks></remarks>
        Public Shared Sub GetList(ByVal cBox As UltraComboEditor, ByVal SelectedID As Integer, ByVal Typ As Enums.Typ, ByVal ZobrazitVcetneArchivu As Boolean, ByVal ZobrazitJensPokladnou As Boolean, ByVal ZobrazitJenRidice As Boolean)
            Dim SQLCmd As SqlCommand
            Dim SQLQuery As String
            Dim Reader As SqlDataReader

            ' Clearing first and then adding the "<není>" item with value -1 keeps that entry at
            ' index 0. The fallback at the end of the method relies on this.
            cBox.Items.Clear()
            cBox.Items.Add(-1, "<není>")

            SQLQuery = "SELECT " &
                                       "     v_UZIVATELE_Seznam.ID, " &
                                       "           v_UZIVATELE_Seznam.Date_Valid, " &
                                       "            v_UZIVATELE_Seznam.Je_Supervisor," &
                                       "            v_UZIVATELE_Seznam.Je_Uzivatel," &
                                       "            v_UZIVATELE_Seznam.Je_Uzivatel_Aktivni," &
                                       "            v_UZIVATELE_Seznam.Je_Zamestnanec," &
                                       "            v_UZIVATELE_Seznam.Je_Zamestnanec_Aktivni," &
                                       "            v_UZIVATELE_Seznam.Is_Pokladna," &
                                       "            v_UZIVATELE_Seznam.Uzivatel ," &
                                       "             UZIVATELE.Je_Ridic" &
                                       " FROM " &
                                       "      v_UZIVATELE_Seznam " &
                                       "                LEFT JOIN UZIVATELE ON UZIVATELE.ID=v_UZIVATELE_Seznam.ID" & _
                                       " WHERE " &
                                       "     isnull(v_UZIVATELE_Seznam.SystemHidden,0)=0 "

            ' The driver filter is applied before the type filter. `Je_Ridic` is compared without
            ' `isnull`, so rows without a `UZIVATELE` match, where it is NULL, fail the test and
            ' drop out.
            If ZobrazitJenRidice = True Then
                SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE Je_Ridic=1 "
            End If

            ' These type and archive filters match those of the collection overload, so both
            ' methods select the same rows for the same arguments.
            If ZobrazitVcetneArchivu = False Then
                Select Case Typ
                    Case Enums.Typ.Oboji
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1)"
                    Case Enums.Typ.Uzivatel
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1"
                    Case Enums.Typ.Zamestnanec
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1"
                End Select
            Else
                Select Case Typ
                    Case Enums.Typ.Oboji
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1)"
                    Case Enums.Typ.Uzivatel
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Uzivatel,0)=1"
                    Case Enums.Typ.Zamestnanec
                        SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1"
                End Select
            End If

            If ZobrazitJensPokladnou = True Then
                SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL WHERE isnull(Is_Pokladna,0)=1 "
            End If

            ' Sorting in the outer query means the combo shows names alphabetically after the
            ' "<není>" entry.
            SQLQuery = "SELECT * FROM (" & SQLQuery & ") DTBL  Order by Uzivatel"
            SQLCmd = New SqlCommand(SQLQuery, NETCore.Database.Connection)

            Reader = SQLCmd.ExecuteReader

            While Reader.Read
                ' Appending "" turns a DBNull name into an empty string before `Trim`, so a
                ' missing name shows as a blank item instead of throwing.
                cBox.Items.Add(Reader("ID"), Trim(Reader("Uzivatel") & ""))
            End While
            NETCore.Database.Close(Reader, SQLCmd)

            ' The loop scans in order and selects the first item whose value equals `SelectedID`.
            ' A `SelectedID` of -1 therefore matches "<není>" at index 0.
            For i As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(i).DataValue = SelectedID Then
                    cBox.SelectedIndex = i
                    Exit Sub
                End If
            Next

            ' If no item matches, for example an ID filtered out by the arguments, the combo falls
            ' back to "<není>".
            cBox.SelectedIndex = 0
        End Sub

#End Region '-------------------------------------------------------------------------------------------------------------
    End Class
End Namespace
