' Records and reads back a per-IDUzivatel history of searches in TecDoc_SearchHistory, using
' SearchType 1 for Add_CarrApplication, 2 for Add_TecDocNumber and 3 for Add_MotorAplication. Each
' Add_ method first deletes any row of the same user and type whose Search_Number and four car IDs
' match the new search, then inserts the new row, so repeating a search leaves a single row for
' it. IDs that a search type does not use are written as -1 by both the delete and the insert.
' LoadList_SearchHistory shows up to 50 rows of one type keyed by row ID, and GetHistoryItem turns
' such an ID back into a SearchHistoryItem.
Namespace NETCore.TecDoc

    Public Class SearchHistory

        ''' <summary>
        ''' One TecDoc_SearchHistory row as GetHistoryItem fills it: Desc comes from
        ''' Search_Description, Number from Search_Number and the four car IDs from the Search_Car*
        ''' columns. GetHistoryItem does not set Datum, so it keeps its default value.
        ''' </summary>
        Public Structure SearchHistoryItem

            Dim ID As Integer
            Dim SearchType As Integer
            Dim Desc As String
            Dim Datum As Date
            Dim Number As String
            Dim CarTypeID As Integer
            Dim CarManuID As Integer
            Dim CarModelID As Integer
            Dim CarEngineID As Integer

        End Structure

        ''' <summary>
        ''' Type 1 rows are identified by the four car IDs together with an empty Search_Number. The
        ''' name arguments only feed the description text.
        ''' </summary>
        Public Shared Sub Add_CarrApplication(ByVal IDUzivatel As Integer, ByVal CarTypeID As Integer, ByVal CarManuID As Integer, ByVal CarModelID As Integer, ByVal CarEngineID As Integer, _
                                              ByVal CarTypeName As String, ByVal CarManuName As String, ByVal CarModelName As String, ByVal CarEngineName As String)
            Dim cmd As SqlClient.SqlCommand

            ' Search_Number is matched against '' because the insert below stores '' for this
            ' type; if the two differed, the delete would never find the older copy.
            cmd = New SqlClient.SqlCommand("DELETE         TecDoc_SearchHistory " & _
                                                     "WHERE          ID_Uzivatel=" & IDUzivatel & " AND " & _
                                                    "                 SearchType=" & 1 & " AND " & _
                                                       "                 Search_Number='' AND " & _
                                                       "                 Search_CarTypeID=" & CarTypeID & " AND " & _
                                                       "                Search_CarManuID=" & CarManuID & " AND " & _
                                                       "                Search_CarModelID=" & CarModelID & " AND " & _
                                                       "                Search_CarEngineID=" & CarEngineID & "     ", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ' The description joins the three names with ', ', e.g. A, B and C give 'A, B, C', and
            ' then passes the result to Database.CorrectSQLString with 150. The vbTab in the
            ' column list is whitespace inside the SQL and does not change the column name.
            cmd = New SqlClient.SqlCommand("INSERT INTO    TecDoc_SearchHistory" & _
                                                       "                (ID_Uzivatel," & _
                                                       "                SearchType," & _
                                                       "                Search_Description" & vbTab & "," & _
                                                       "                Search_Number," & _
                                                       "                Search_CarTypeID," & _
                                                       "                Search_CarManuID," & _
                                                       "                Search_CarModelID," & _
                                                       "                Search_CarEngineID )" & _
                                                       " SELECT         " & IDUzivatel & " ," & _
                                                       "                " & 1 & " ," & _
                                                       "                '" & Database.CorrectSQLString(CarManuName & ", " & CarModelName & ", " & CarEngineName, 150) & "' ," & _
                                                       "                '' ," & _
                                                       "                " & CarTypeID & " ," & _
                                                       "                " & CarManuID & " ," & _
                                                       "                " & CarModelID & " ," & _
                                                       "                " & CarEngineID & "     ", Database.Connection)
            cmd.ExecuteNonQuery()

            Database.Close(cmd)

        End Sub

        ''' <summary>
        ''' Type 2 rows carry only the searched number; every car ID is -1, and the delete matches
        ''' -1 in the same four columns so that it finds the rows this insert writes.
        ''' </summary>
        Public Shared Sub Add_TecDocNumber(ByVal IDUzivatel As Integer, ByVal Number As String)

            Dim cmd As SqlClient.SqlCommand

            cmd = New SqlClient.SqlCommand("DELETE         TecDoc_SearchHistory " & _
                                                     "WHERE          ID_Uzivatel=" & IDUzivatel & " AND " & _
                                                    "                 SearchType=" & 2 & " AND " & _
                                                       "                 Search_Number=@Number AND " & _
                                                       "                 Search_CarTypeID=" & -1 & " AND " & _
                                                       "                Search_CarManuID=" & -1 & " AND " & _
                                                       "                Search_CarModelID=" & -1 & " AND " & _
                                                       "                Search_CarEngineID=" & -1 & "     ", Database.Connection)
            ' Number & "" passes an empty string when Number is Nothing, so the parameter still
            ' has a value.
            cmd.Parameters.AddWithValue("@Number", Number & "")
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ' The number is written twice: as the description, through CorrectSQLString with 150,
            ' and as Search_Number, through CorrectSQLString with 50.
            cmd = New SqlClient.SqlCommand("INSERT INTO    TecDoc_SearchHistory" & _
                                                       "                (ID_Uzivatel," & _
                                                       "                SearchType," & _
                                                       "                Search_Description" & vbTab & "," & _
                                                       "                Search_Number," & _
                                                       "                Search_CarTypeID," & _
                                                       "                Search_CarManuID," & _
                                                       "                Search_CarModelID," & _
                                                       "                Search_CarEngineID )" & _
                                                       " SELECT         " & IDUzivatel & " ," & _
                                                       "                " & 2 & " ," & _
                                                       "                '" & Database.CorrectSQLString(Number, 150) & "' ," & _
                                                       "                '" & Database.CorrectSQLString(Number, 50) & "' ," & _
                                                       "                '" & -1 & "' ," & _
                                                       "                " & -1 & " ," & _
                                                       "                " & -1 & " ," & _
                                                       "                " & -1 & "     ", Database.Connection)
            cmd.ExecuteNonQuery()

            Database.Close(cmd)
        End Sub

        ''' <summary>
        ''' Type 3 rows are keyed by KodMotoru as Search_Number together with TypVozidla,
        ''' ManufacturerID and CarEngineID, with Search_CarModelID fixed at -1. Unlike the other
        ''' types, the description is the caller's VysledekHledani text and is not built here.
        ''' </summary>
        Public Shared Sub Add_MotorAplication(ByVal IDUzivatel As Integer, ByVal TypVozidla As Integer, ByVal ManufacturerID As Integer, ByVal CarEngineID As Integer, ByVal KodMotoru As String, ByVal VysledekHledani As String)

            Dim cmd As SqlClient.SqlCommand

            ' Deleting the matching row before the insert follows the same order as the other Add_
            ' methods and keeps one row per combination.
            cmd = New SqlClient.SqlCommand("DELETE         TecDoc_SearchHistory " & _
                                                     "WHERE          ID_Uzivatel=" & IDUzivatel & " AND " & _
                                                    "                 SearchType=" & 3 & " AND " & _
                                                       "                 Search_Number=@KodMotoru AND " & _
                                                       "                 Search_CarTypeID=" & TypVozidla & " AND " & _
                                                       "                Search_CarManuID=" & ManufacturerID & " AND " & _
                                                       "                Search_CarModelID=" & -1 & " AND " & _
                                                       "                Search_CarEngineID=" & CarEngineID & "     ", Database.Connection)
            ' As in Add_TecDocNumber, & "" turns a Nothing KodMotoru into an empty string.
            cmd.Parameters.AddWithValue("@KodMotoru", KodMotoru & "")
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ' TypVozidla goes into Search_CarTypeID and ManufacturerID into Search_CarManuID, the
            ' same columns the delete above compares, so a repeat of this search finds and
            ' replaces its earlier row.
            cmd = New SqlClient.SqlCommand("INSERT INTO    TecDoc_SearchHistory" & _
                                                     "                (ID_Uzivatel," & _
                                                     "                SearchType," & _
                                                     "                Search_Description" & vbTab & "," & _
                                                     "                Search_Number," & _
                                                     "                Search_CarTypeID," & _
                                                     "                Search_CarManuID," & _
                                                     "                Search_CarModelID," & _
                                                     "                Search_CarEngineID )" & _
                                                     " SELECT         " & IDUzivatel & " ," & _
                                                     "                " & 3 & " ," & _
                                                     "                '" & Database.CorrectSQLString(VysledekHledani, 150) & "' ," & _
                                                     "                '" & Database.CorrectSQLString(KodMotoru, 50) & "' ," & _
                                                     "                '" & TypVozidla & "' ," & _
                                                     "                " & ManufacturerID & " ," & _
                                                     "                " & -1 & " ," & _
                                                     "                " & CarEngineID & "     ", Database.Connection)
            cmd.ExecuteNonQuery()

            Database.Close(cmd)

        End Sub
        ''' <summary>
        ''' Clears lst, then adds up to 50 rows for one IDUzivatel and SearchType Typ, highest ID
        ''' first. with (nolock) reads without waiting for locks, so rows that are still being
        ''' written can appear.
        ''' </summary>
        Public Shared Sub LoadList_SearchHistory(ByVal lst As Infragistics.Win.UltraWinListView.UltraListView, ByVal IDUzivatel As Integer, ByVal Typ As Integer)
            lst.Items.Clear()
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("SELECT TOP 50 * FROM TecDoc_SearchHistory with (nolock) WHERE ID_Uzivatel=" & IDUzivatel & " AND SearchType=" & Typ & " ORDER BY ID Desc", Database.Connection)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            Do While dr.Read = True
                ' The item is built from the row ID, the value that GetHistoryItem takes back to
                ' rebuild the search.
                Dim item As New Infragistics.Win.UltraWinListView.UltraListViewItem(dr.Item("ID"))
                ' For types other than 3, the Date column is added in parentheses in dd.MM.yyyy
                ' HH:mm form. IIf evaluates both branches, so Date is read and formatted for type
                ' 3 as well.
                item.Value = dr.Item("Search_Description") & IIf(Typ <> 3, " (" & Format(dr.Item("Date"), "dd.MM.yyyy HH:mm") & ")", "")
                lst.Items.Add(item)
            Loop
            Database.Close(dr, cmd)

        End Sub

        ''' <summary>
        ''' Starts from a placeholder in which ID, SearchType and every car ID are -1 and both
        ''' strings are empty. An ID with no row therefore returns that placeholder and does not
        ''' throw; callers can test for ID = -1.
        ''' </summary>
        Public Shared Function GetHistoryItem(ByVal ID As Integer) As SearchHistoryItem
            GetHistoryItem = New SearchHistoryItem With {.ID = -1, .SearchType = -1, .Desc = "", .Number = "", .CarTypeID = -1, .CarManuID = -1, .CarModelID = -1, .CarEngineID = -1} 'Nastavím prázdný objekt
            Dim cmd As New SqlClient.SqlCommand("SELECT * FROM TecDoc_SearchHistory with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            ' Only the first row is read. ID is copied from the argument, not from the column. The
            ' columns read here must not be NULL, because DBNull does not convert to String or
            ' Integer and the assignment throws InvalidCastException.
            If dr.Read = True Then
                GetHistoryItem.ID = ID
                GetHistoryItem.SearchType = dr.Item("SearchType")
                GetHistoryItem.Desc = dr.Item("Search_Description")
                GetHistoryItem.Number = dr.Item("Search_Number")
                GetHistoryItem.CarTypeID = dr.Item("Search_CarTypeID")
                GetHistoryItem.CarManuID = dr.Item("Search_CarManuID")
                GetHistoryItem.CarModelID = dr.Item("Search_CarModelID")
                GetHistoryItem.CarEngineID = dr.Item("Search_CarEngineID")
            End If

            Database.Close(dr, cmd)

        End Function

    End Class

End Namespace
