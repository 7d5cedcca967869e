' Provides shared helpers for text, grids and combo boxes. One helper strips Czech, Slovak and
' Hungarian accents from text one character at a time. Another group loads and saves per-user
' UltraGrid column layouts from GLOBAL_Nastaveni_Seznamy, falling back to the defaults in
' Z_SYSTEM_GLOBAL_SETING_Seznamy_Sloupce and hiding key columns. The last group fills combo boxes
' with grid view styles or with rows of a_Ciselnik. The grid methods run on
' CurrentConnection.mdCurrent.ADO for the current user's ID, and saving only updates rows that
' already exist, so a layout must be stored before it can be changed.
Partial Public Class CoreOld

#Region "Access databaze Declarations"

    Const cDataBaseTimeOut As Int32 = 1000  'Timeout for ADODB.Recordset

    ''' <summary>
    ''' The two lines of the message are joined by a line feed followed by a carriage return, in
    ''' that order.
    ''' </summary>
    Const cDisconectMessage As String = " ! Nejsou dostupné klíčové soubory ! " & ControlChars.Lf & ControlChars.Cr & _
                                        "   " & "Kontaktujte vašeho správce sítě " & " "
#End Region

#Region "Pro json"
    Private Shared strCurrentPicture As String
    Private Shared TheBytes() As Byte
    Private Shared strfile As String
#End Region


    ''' <summary>
    ''' Trims the text, then rebuilds it one character at a time through Get_ZnakBezDiakritiky. For
    ''' example, "  Žluťoučký " is trimmed to "Žluťoučký", and Ž→Z, ť→t, č→c and ý→y give
    ''' "Zlutoucky". Empty or all-space input returns an empty result.
    ''' </summary>
    Public Function STRING_OdstranDiakritiku(text As String) As String

        Dim length As Integer, i As Integer
        Dim strUpdatedText As String = ""
        Dim stoAktualniZnak As String = ""

        'Odstanim mezery
        text = Trim(text)

        length = Len(text)

        For i = 1 To length
            stoAktualniZnak = Mid(text, i, 1)

            strUpdatedText = strUpdatedText & Get_ZnakBezDiakritiky(stoAktualniZnak)
        Next

        STRING_OdstranDiakritiku = strUpdatedText

    End Function

    ''' <summary>
    ''' Maps a single character to its base letter through the Select Case below, where the first
    ''' matching Case wins. Letters that are already plain, and any character not listed, come back
    ''' unchanged.
    ''' </summary>
    Private Function Get_ZnakBezDiakritiky(znak As String) As String
        Get_ZnakBezDiakritiky = ""

        ' Only the first character is looked at, so a longer argument is cut to one character
        ' before matching.
        znak = Mid(znak, 1, 1)

        Select Case znak
            ' Malá písmena s diakritikou (a vybrané samohlásky)
            Case "á" : Return "a"
            Case "č" : Return "c"
            Case "ď" : Return "d"
            Case "ě" : Return "e"
            Case "é" : Return "e"
            Case "í" : Return "i"
            Case "ľ" : Return "l"
            Case "ň" : Return "n"
            Case "ň" : Return "n"
            Case "ó" : Return "o"
            Case "ř" : Return "r"
            Case "š" : Return "s"
            Case "ť" : Return "t"
            Case "ú" : Return "u"
            Case "ů" : Return "u"
            Case "ý" : Return "y"
            Case "ž" : Return "z"

            ' Velké písmena s diakritikou (a vybrané samohlásky)
            Case "Á" : Return "A"
            Case "Č" : Return "C"
            Case "Ď" : Return "D"
            Case "Ě" : Return "E"
            Case "É" : Return "E"
            Case "Í" : Return "I"
            Case "Ľ" : Return "L"
            Case "Ň" : Return "N"
            Case "Ó" : Return "O"
            Case "Ř" : Return "R"
            Case "Š" : Return "S"
            Case "Ť" : Return "T"
            Case "Ú" : Return "U"
            Case "Ů" : Return "U"
            Case "Ý" : Return "Y"
            Case "Ž" : Return "Z"

            'Maďarsje znaky
            Case "A" : Return "A"
            Case "Â" : Return "A"
            Case "A" : Return "A"
            Case "Ä" : Return "A"
            Case "E" : Return "E"
            Case "E" : Return "E"
            Case "Ë" : Return "E"
            Case "Î" : Return "I"
            Case "I" : Return "I"
            Case "Ô" : Return "O"
            Case "O" : Return "O"
            Case "Ö" : Return "O"
            Case "U" : Return "U"
            Case "Ü" : Return "U"
            Case "â" : Return "a"
            Case "a" : Return "a"
            Case "ä" : Return "a"
            Case "a" : Return "a"
            Case "e" : Return "e"
            Case "ë" : Return "e"
            Case "î" : Return "i"
            Case "i" : Return "i"
            Case "n" : Return "n"
            Case "ô" : Return "o"
            Case "o" : Return "o"
            Case "ö" : Return "o"
            Case "u" : Return "u"
            Case "ü" : Return "u"
            Case "y" : Return "y"
            Case "C" : Return "C"
            Case "c" : Return "c"
            Case "G" : Return "G"
            Case "g" : Return "g"
            Case "H" : Return "H"
            Case "h" : Return "h"
            Case "J" : Return "J"
            Case "j" : Return "j"
            Case "Ő" : Return "O"
            Case "ő" : Return "o"
            Case "S" : Return "S"
            Case "s" : Return "s"
            Case "Ű" : Return "U"
            Case "ű" : Return "u"
            Case "Y" : Return "Y"
            Case "y" : Return "y"
            Case "Y" : Return "Y"

            ' Digits, punctuation and other alphabets fall through here and are kept as they are.
            Case Else : Return znak
        End Select

    End Function

    ''' <summary>
    ''' Applies the stored settings to every column of band 0 only, one column at a time. Each
    ''' column costs at least one database lookup in internal_SetGridColumn.
    ''' </summary>
    Public Sub Grid_NacistNastaveni(ID_Seznam As Integer, GrdLayout As Infragistics.Win.UltraWinGrid.UltraGridLayout)

        Dim intColIndex As Integer


        For intColIndex = 0 To GrdLayout.Bands(0).Columns.Count - 1

            internal_SetGridColumn(ID_Seznam, GrdLayout.Bands(0).Columns(intColIndex))

        Next
    End Sub
    ''' <summary>
    ''' Writes the current visibility, position, width, alignment and format of each band 0 column
    ''' back to the user's row. The caption is only ever read, never written, so header text always
    ''' comes from the database.
    ''' </summary>
    Public Sub Grid_UlozitNastaveni(ID_Seznam As Integer, GrdLayout As Infragistics.Win.UltraWinGrid.UltraGridLayout)

        Dim intColIndex As Integer
        Dim rs As New ADODB.Recordset

        For intColIndex = 0 To GrdLayout.Bands(0).Columns.Count - 1
            ' Cursor type 2 and lock type 3 are ADO's dynamic cursor and optimistic locking, which
            ' the Update below needs. One Recordset object is opened and closed again for each
            ' column. Single quotes in the key are doubled so the SQL literal stays closed.
            rs.Open("SELECT * from GLOBAL_Nastaveni_Seznamy WHERE " & _
                    "     ID_Seznam=" & ID_Seznam & " AND " & _
                    "           ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                    "           Sloupec_Klic like '" & Replace(Trim(GrdLayout.Bands(0).Columns(intColIndex).Key), "'", "''") & "'", _
                    CurrentConnection.mdCurrent.ADO, 2, 3)
            ' A column with no row for this user and list is skipped, because no insert is done
            ' here.
            If Not rs.EOF Then
                If GrdLayout.Bands(0).Columns(intColIndex).Hidden = True Then
                    ' Visibility is stored as 0 for hidden and 1 for shown, which matches the
                    ' Val(...) = 0 test used when loading.
                    rs.Fields("Sloupec_Zobrazit").Value = 0
                Else
                    rs.Fields("Sloupec_Zobrazit").Value = 1
                End If


                rs.Fields("Sloupec_Poradi").Value = GrdLayout.Bands(0).Columns(intColIndex).Header.VisiblePosition
                rs.Fields("Sloupec_Sirka").Value = GrdLayout.Bands(0).Columns(intColIndex).Width

                rs.Fields("Sloupec_Zarovnani").Value = GrdLayout.Bands(0).Columns(intColIndex).CellAppearance.TextHAlign

                rs.Fields("Sloupec_Format").Value = GrdLayout.Bands(0).Columns(intColIndex).Format


                rs.Update()
            End If
            rs.Close()
        Next

        rs = Nothing
    End Sub

    ''' <summary>
    ''' The settings are chosen in order: first the key check hides the column and stops, then the
    ''' user's own row wins, and only then is the system default row used. Whichever row matches
    ''' first is applied in full, and the method exits.
    ''' </summary>
    Private Sub internal_SetGridColumn(ID_Seznam As Integer, GrdCol As Infragistics.Win.UltraWinGrid.UltraGridColumn)

        'Pokud je to klicovy, tak ho schovam
        If internal_Grid_IsKeyCol(ID_Seznam, GrdCol.Key) = True Then
            GrdCol.Hidden = True
            Exit Sub
        End If

        Dim rs As New ADODB.Recordset

        ' The user's row is selected by list ID, user ID and column key, so each user keeps a
        ' separate layout per list.
        rs.Open("SELECT * from GLOBAL_Nastaveni_Seznamy WHERE " & _
                "     ID_Seznam=" & ID_Seznam & " AND " & _
                "           ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                "           Sloupec_Klic like '" & Replace(Trim(GrdCol.Key), "'", "''") & "'", CurrentConnection.mdCurrent.ADO, 2, 3)

        If Not rs.EOF Then
            ' Appending "" lets a null field pass through Val as 0, so a null visibility hides the
            ' column and a null width or position becomes 0.
            If Val(rs.Fields("Sloupec_Zobrazit").Value & "") = 0 Then
                GrdCol.Hidden = True
            Else
                GrdCol.Hidden = False
            End If

            GrdCol.Header.Caption = Trim(rs.Fields("Sloupec_Nazev").Value & "")

            GrdCol.Header.VisiblePosition = Val(rs.Fields("Sloupec_Poradi").Value & "")
            GrdCol.Width = Val(rs.Fields("Sloupec_Sirka").Value & "")

            GrdCol.CellAppearance.TextHAlign = Val(rs.Fields("Sloupec_Zarovnani").Value & "")

            GrdCol.Format = Trim(rs.Fields("Sloupec_Format").Value & "")
            rs.Close()
            Exit Sub
        End If
        rs.Close()

        ' This is the same default row that internal_Grid_IsKeyCol already read for this key, and
        ' here it is used for its display settings.
        rs.Open("SELECT * from Z_SYSTEM_GLOBAL_SETING_Seznamy_Sloupce WHERE " & _
                "     ID_Seznam=" & ID_Seznam & " AND " & _
                "           Sloupec_Klic like '" & Replace(Trim(GrdCol.Key), "'", "''") & "'", CurrentConnection.mdCurrent.ADO, 2, 3)

        If Not rs.EOF Then
            If Val(rs.Fields("Sloupec_Zobrazit").Value & "") = 0 Then
                GrdCol.Hidden = True
            Else
                GrdCol.Hidden = False
            End If
            GrdCol.Header.Caption = Trim(rs.Fields("Sloupec_Nazev").Value & "")

            GrdCol.Header.VisiblePosition = Val(rs.Fields("Sloupec_Poradi").Value & "")
            GrdCol.Width = Val(rs.Fields("Sloupec_Sirka").Value & "")

            GrdCol.CellAppearance.TextHAlign = Val(rs.Fields("Sloupec_Zarovnani").Value & "")

            GrdCol.Format = Trim(rs.Fields("Sloupec_Format").Value & "")
            rs.Close()
            Exit Sub
        End If

        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when the default row has KeyCol equal to 1. It also returns True when no
    ''' default row exists for the key at all.
    ''' </summary>
    Private Function internal_Grid_IsKeyCol(ID_Seznam As Integer, Key As String) As Boolean

        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from Z_SYSTEM_GLOBAL_SETING_Seznamy_Sloupce WHERE " & _
                "     ID_Seznam=" & ID_Seznam & " AND " & _
                "           Sloupec_Klic like '" & Replace(Trim(Key), "'", "''") & "'", CurrentConnection.mdCurrent.ADO, 2, 3)
        If Not rs.EOF Then

            If Val(rs.Fields("KeyCol").Value & "") = 1 Then
                internal_Grid_IsKeyCol = True
            Else
                internal_Grid_IsKeyCol = False
            End If
        Else
            ' A column with no entry in the defaults table counts as a key column, so
            ' internal_SetGridColumn hides it.
            internal_Grid_IsKeyCol = True
        End If
        rs.Close()

        rs = Nothing

    End Function

    ''' <summary>
    ''' Rebuilds the combo box with the three view styles in a fixed order. That order sets the
    ''' indexes used in the Select Case below, so both must change together.
    ''' </summary>
    Public Sub Grid_GetVieStyleBandList(Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional selected As Infragistics.Win.UltraWinGrid.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy)

        Cbo.Clear()
        Cbo.Items.Clear()
        Cbo.ResetText()
        Cbo.Refresh()

        Cbo.Items.Add(Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy, Core.Translator.LocalizedStringByKey("<LS:885#>"))
        Cbo.Items.Add(Infragistics.Win.UltraWinGrid.ViewStyleBand.Vertical, Core.Translator.LocalizedStringByKey("<LS:886#>"))
        Cbo.Items.Add(Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal, Core.Translator.LocalizedStringByKey("<LS:887#>"))

        ' A value other than these three leaves the box with no selection.
        Select Case selected
            Case Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                Cbo.SelectedIndex = 0
            Case Infragistics.Win.UltraWinGrid.ViewStyleBand.Vertical
                Cbo.SelectedIndex = 1
            Case Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
                Cbo.SelectedIndex = 2
        End Select


    End Sub

    ''' <summary>
    ''' Fills two parallel boxes, with display text in cBox and the matching ID at the same index in
    ''' cBoxID. cSloupec picks which Val_n column is shown. Under On Error Resume Next, a failing
    ''' step is skipped, which can leave the boxes partly filled.
    ''' </summary>
    Public Sub dg_DB_GetCiselnik(cCiselnik As Integer, cBox As System.Windows.Forms.ComboBox, cBoxID As System.Windows.Forms.ComboBox, Optional cSloupec As Integer = 1, Optional SelectedItem As Integer = -1)
        On Error Resume Next

        cBox.Items.Clear()
        cBoxID.Items.Clear()

        Dim rs As New ADODB.Recordset
        ' Cursor type 0 and lock type 1 are ADO's forward-only, read-only options, which are
        ' enough for a single pass.
        rs.Open("SELECT * from a_Ciselnik where CiselnikID=" & cCiselnik & " order by sortindex", CurrentConnection.mdCurrent.ADO, 0, 1)
        Do Until rs.EOF
            cBox.Items.Add(Trim(rs.Fields("Val_" & cSloupec).Value & ""))
            cBoxID.Items.Add(Trim(rs.Fields("ID").Value & ""))
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing

        ' With the default -1, the first ID is selected. Otherwise the ID's text is searched for
        ' in cBoxID, and if no item matches, FindStringExact gives -1 and the selection is
        ' cleared. Only cBoxID gets a selection here.
        If cBoxID.Items.Count > 0 And SelectedItem = -1 Then
            cBoxID.SelectedIndex = 0
        Else
            cBoxID.SelectedIndex = cBoxID.FindStringExact(SelectedItem)
        End If


    End Sub
    ''' <summary>
    ''' Loads the a_Ciselnik rows of one list into an UltraComboEditor. Each row's ID becomes the
    ''' DataValue and Tag, and its Val_n column becomes the DisplayText. The method then selects the
    ''' item whose DataValue equals SelectedItem, or else the first item.
    ''' </summary>
    Public Sub CISELNIK_GetCiselnik(cCiselnik As Integer, _
                                    cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, _
                                    Optional ByVal cSloupec As Integer = 1, _
                                    Optional ByVal SelectedItem As Integer = -1, _
                                    Optional cAddNullValue As Boolean = False, _
                                    Optional cNullText As String = " ", _
                                    Optional SortType As CoreOld.enums_CntrSortType = enums_CntrSortType.OrderBy_SortIndex, _
                                    Optional SortOrder As CoreOld.enums_CntrSortOrder = enums_CntrSortOrder.Order_Asc)


        Dim rCmd As New SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader = Nothing

        Try
            Dim vOrderBy As String
            Dim vOrderSort As String

            If SortOrder = enums_CntrSortOrder.Order_Asc Then
                vOrderSort = " Asc"
            Else
                vOrderSort = " Desc"
            End If


            If SortType = enums_CntrSortType.OrderBy_SortIndex Then
                vOrderBy = " ORDER BY SortIndex " & vOrderSort

            Else
                ' The enum's numeric value names the sort column, so a member worth 2 gives "
                ' ORDER BY VAL_2  Asc".
                vOrderBy = " ORDER BY VAL_" & SortType & " " & vOrderSort
            End If


            rCmd.Connection = NETCore.Database.Connection
            ' WITH (NOLOCK) is the SQL Server hint that reads without shared locks, so rows still
            ' being written by other sessions can appear. This query uses
            ' NETCore.Database.Connection rather than the ADO connection used by the grid methods.
            rCmd.CommandText = "SELECT * from a_Ciselnik with (nolock) where CiselnikID=" & cCiselnik & vOrderBy
            rs = rCmd.ExecuteReader


            cBoxInfrag.Items.Clear()

            ' The optional blank item is added first with DataValue -1, so the default
            ' SelectedItem of -1 selects it.
            If cAddNullValue Then

                Dim cv As New Infragistics.Win.ValueListItem
                cv.DisplayText = cNullText
                cv.DataValue = -1
                cv.Tag = -1

                cBoxInfrag.Items.Add(cv)

            End If

            Do While rs.Read
                Dim v As New Infragistics.Win.ValueListItem
                v.DisplayText = Trim(rs("Val_" & cSloupec) & "")
                v.DataValue = rs("ID")
                v.Tag = rs("ID")
                cBoxInfrag.Items.Add(v)
            Loop
            ' The first item whose DataValue equals SelectedItem wins. For example, with the blank
            ' item added and SelectedItem = 7, index 0 holds -1, and the first database row with
            ' ID 7 is selected.
            For i As Integer = 0 To cBoxInfrag.Items.Count - 1

                If cBoxInfrag.Items(i).DataValue = SelectedItem Then

                    cBoxInfrag.SelectedIndex = i
                    ' Leaving here still runs the Finally block, so the reader and command are
                    ' closed on this path too.
                    Exit Sub
                End If
            Next
            If cBoxInfrag.Items.Count > 0 Then cBoxInfrag.SelectedIndex = 0

        Catch ex As Exception

            ' Errors are reported as an event for the Events interface type, or otherwise in a
            ' message box. In either case the method then returns normally.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            ' This runs on every path, whether the method succeeds, hits an exception, or leaves
            ' early with Exit Sub.
            NETCore.Database.Close(rs, rCmd)
        End Try


    End Sub
End Class
