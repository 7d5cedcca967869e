' Issues the next document number from the numbering series in GLOBAL_CiselneRady, and also holds
' lookups of users and centres and a few string helpers. A number is issued in three steps: pick
' one series that is active for the document type, preferring the current centre and falling back
' to the general series stored with centre -1; raise that series' counter in a single UPDATE; then
' build the text from the row's prefix, old counter value and suffix. When several series qualify,
' the user picks one in a dialog. Failures show a message box and give "N/A". The user and centre
' lookups read tables through the ADO connection of the current session.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Partial Public Class CoreOld

   ''' <summary>
   ''' Chooses the series by counting the candidates first, then acts on the count: with one it
   ''' reads that ID, with several it asks the user, and with none it repeats the same steps for the
   ''' general series. GetDate() is evaluated on the server, so a series counts as active by the
   ''' server's clock, not the client's.
   ''' </summary>
   Public Shared Function CislenaRada_Konecna(ByVal DruhDokladuID As enums_DokladyDruhy) As String
      Dim mRC As String = ""
      Try
         Dim cCm As SqlCommand
         Dim cID As Integer = -1
         Dim cCount As Integer = 0
         cCm = New SqlCommand("SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" & _
                               "        Datum_Od<=GetDate() AND" & _
                               "        Datum_Do>=GetDate() AND" & _
                               "        ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko, NETCore.Database.Connection)
         ' Appending "" turns a null scalar into an empty string, which Val reads as 0, so the
         ' count branches below always receive a number.
         cCount = Val(cCm.ExecuteScalar & "")
         NETCore.Database.Close(cCm)

         Dim cRd As SqlDataReader
         If cCount = 1 Then
            cCm = New SqlCommand("SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                                  "        Datum_Od<=GetDate() AND" &
                                  "        Datum_Do>=GetDate() AND" &
                                  "        ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko, NETCore.Database.Connection)
            cID = Val(cCm.ExecuteScalar & "")
            NETCore.Database.Close(cCm)
         ElseIf cCount > 1 Then
            ' The dialog is given the document type and the centre, and the chosen series is read
            ' from the first selected grid row.
            Using mForm = New CustomForms.Vyber_CiselneRady(DruhDokladuID, CurrentConnection.mdCurrent.IDStredisko)
               If mForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                  cID = mForm.Grd.Selected.Rows(0).Cells("ID").Value
               Else
                  ' Cancelling the choice returns "N/A" before the UPDATE runs, so no counter is
                  ' raised.
                  MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, vbCritical)
                  mRC = "N/A"
                  Return mRC
               End If
            End Using
         ElseIf cCount = 0 Then
            ' No series belongs to the current centre, so the lookup is repeated for the general
            ' series, whose rows carry ID_Stredisko -1.
            cCm = New SqlCommand("SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                        "        Datum_Od<=GetDate() AND" &
                        "        Datum_Do>=GetDate() AND" &
                        "        ID_Stredisko=-1", NETCore.Database.Connection)
            cCount = Val(cCm.ExecuteScalar & "")
            NETCore.Database.Close(cCm)
            If cCount = 1 Then
               cCm = New SqlCommand("SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                                     "        Datum_Od<=GetDate() AND" &
                                     "        Datum_Do>=GetDate() AND" &
                                     "        ID_Stredisko=-1 ", NETCore.Database.Connection)
               cID = Val(cCm.ExecuteScalar & "")
               NETCore.Database.Close(cCm)
            ElseIf cCount > 1 Then
               Using mForm = New CustomForms.Vyber_CiselneRady(DruhDokladuID, -1)
                  If mForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                     cID = mForm.Grd.Selected.Rows(0).Cells("ID").Value
                  Else
                     MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, vbCritical)
                     mRC = "N/A"
                     Return mRC
                  End If
               End Using
            ElseIf cCount = 0 Then
               ' With no series at all, the UPDATE below runs with ID -1; it matches no row unless
               ' one has that ID, so Read fails and the 902 message and "N/A" follow.
               cID = -1
            End If
         End If
         ' Raising the counter and returning the row as it was before the change happen in one
         ' statement, so another caller cannot update that row between the read and the increment.
         ' For example, a stored ID_Aktual of 41 becomes 42, and 41 goes into this number.
         cCm = New SqlCommand("UPDATE  GLOBAL_CiselneRady SET ID_Aktual=isnull(ID_Aktual,0) + 1 OUTPUT deleted.* WHERE ID=" & cID, NETCore.Database.Connection)
         cRd = cCm.ExecuteReader
         If cRd.Read Then
            mRC = Trim(cRd("Prefix") & "")
            ' The number is the value of ID_Aktual before the same statement raises it. A null
            ' ID_Aktual gives 0 here, and the update counts on from 0 as well.
            mRC = mRC & NUMERIC_FormatInt(Val(cRd("ID_Aktual") & ""), Val(cRd("NCount") & ""))
            mRC = mRC & Trim(cRd("Sufix") & "")
            ' With Add_Year set to 1, a YYYY or yyyy placeholder in the prefix or suffix becomes
            ' the four-digit year taken from the server time.
            If Val(cRd("Add_Year") & "") = 1 Then
               mRC = Replace(mRC, "YYYY", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "yyyy"))
               mRC = Replace(mRC, "yyyy", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "yyyy"))
            End If
         Else
            ' The reader and the command are closed before the message box, so the connection is
            ' not held while the dialog waits.
            NETCore.Database.Close(cRd, cCm)
            MsgBox(Translator.LocalizedStringByKey("<LS:902#>"), vbCritical)
            mRC = "N/A"
            Return mRC
         End If
         NETCore.Database.Close(cRd, cCm)

      Catch ex As Exception
         ' Any exception, including one from the dialog or from a non-numeric grid cell, ends as
         ' "N/A" with the method name and the exception text shown.
         MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
         mRC = "N/A"
      End Try
      Return mRC
   End Function

   ''' <summary>
   ''' Same as the overload above, except that every lookup, the general-series fallback
   ''' included, filters by Datum, from the start of that day to 23:59:59.
   ''' </summary>
   Public Shared Function CislenaRada_Konecna(ByVal DruhDokladuID As enums_DokladyDruhy, ByVal Datum As Date) As String
      Dim mRC As String = ""
      Try
         Dim cID As Integer = -1
         Dim cCount As Integer = 0
         Dim cCm As SqlCommand
         cCm = New SqlCommand("SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" & _
                               "        Datum_Od<=@DatumOd AND" & _
                               "        Datum_Do>=@DatumDo AND" & _
                               "        ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko, NETCore.Database.Connection)
         ' @DatumOd is midnight of Datum and @DatumDo is 23:59:59 of the same day, whatever the
         ' time of day in Datum. A series therefore qualifies only if it starts no later than that
         ' midnight and ends no earlier than 23:59:59. For example, a Datum of the 15th at 14:30
         ' excludes a series whose Datum_Do is the 15th at 00:00.
         cCm.Parameters.AddWithValue("@DatumOd", DateSerial(Datum.Year, Datum.Month, Datum.Day))
         cCm.Parameters.AddWithValue("@DatumDo", DateSerial(Datum.Year, Datum.Month, Datum.Day).Add(New TimeSpan(23, 59, 59)))
         cCount = Val(cCm.ExecuteScalar & "")
         NETCore.Database.Close(cCm)

         Dim cRd As SqlDataReader
         If cCount = 1 Then
            cCm = New SqlCommand("SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                                  "        Datum_Od<=@DatumOd AND" &
                                  "        Datum_Do>=@DatumDo AND" &
                                  "        ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko, NETCore.Database.Connection)
            cCm.Parameters.AddWithValue("@DatumOd", DateSerial(Datum.Year, Datum.Month, Datum.Day))
            cCm.Parameters.AddWithValue("@DatumDo", DateSerial(Datum.Year, Datum.Month, Datum.Day).Add(New TimeSpan(23, 59, 59)))
            cID = Val(cCm.ExecuteScalar & "")
            NETCore.Database.Close(cCm)
         ElseIf cCount > 1 Then
            ' The dialog receives only the document type and the centre, not Datum.
            Using mForm = New CustomForms.Vyber_CiselneRady(DruhDokladuID, CurrentConnection.mdCurrent.IDStredisko)
               If mForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                  cID = mForm.Grd.Selected.Rows(0).Cells("ID").Value
               Else
                  MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, vbCritical)
                  mRC = "N/A"
                  Return mRC
               End If
            End Using
         ElseIf cCount = 0 Then
            cCm = New SqlCommand("SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                        "        Datum_Od<=@DatumOd AND" &
                        "        Datum_Do>=@DatumDo AND" &
                        "        ID_Stredisko=-1", NETCore.Database.Connection)
            cCm.Parameters.AddWithValue("@DatumOd", DateSerial(Datum.Year, Datum.Month, Datum.Day))
            cCm.Parameters.AddWithValue("@DatumDo", DateSerial(Datum.Year, Datum.Month, Datum.Day).Add(New TimeSpan(23, 59, 59)))
            cCount = Val(cCm.ExecuteScalar & "")
            NETCore.Database.Close(cCm)
            If cCount = 1 Then
               cCm = New SqlCommand("SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND" &
                                     "        Datum_Od<=@DatumOd AND" &
                                     "        Datum_Do>=@DatumDo AND" &
                                     "        ID_Stredisko=-1 ", NETCore.Database.Connection)
               cCm.Parameters.AddWithValue("@DatumOd", DateSerial(Datum.Year, Datum.Month, Datum.Day))
               cCm.Parameters.AddWithValue("@DatumDo", DateSerial(Datum.Year, Datum.Month, Datum.Day).Add(New TimeSpan(23, 59, 59)))
               cID = Val(cCm.ExecuteScalar & "")
               NETCore.Database.Close(cCm)
            ElseIf cCount > 1 Then
               Using mForm = New CustomForms.Vyber_CiselneRady(DruhDokladuID, -1)
                  If mForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                     cID = mForm.Grd.Selected.Rows(0).Cells("ID").Value
                  Else
                     MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, vbCritical)
                     mRC = "N/A"
                     Return mRC
                  End If
               End Using
            ElseIf cCount = 0 Then
               cID = -1
            End If
         End If
         ' The number is assembled as in the first overload, and the year put in by Add_Year comes
         ' from the server time, not from Datum.
         cCm = New SqlCommand("UPDATE  GLOBAL_CiselneRady SET ID_Aktual=isnull(ID_Aktual,0) + 1 OUTPUT deleted.* WHERE ID=" & cID, NETCore.Database.Connection)
         cRd = cCm.ExecuteReader
         If cRd.Read Then
            mRC = Trim(cRd("Prefix") & "")
            mRC = mRC & NUMERIC_FormatInt(Val(cRd("ID_Aktual") & ""), Val(cRd("NCount") & ""))
            mRC = mRC & Trim(cRd("Sufix") & "")
            If Val(cRd("Add_Year") & "") = 1 Then
               mRC = Replace(mRC, "YYYY", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "yyyy"))
               mRC = Replace(mRC, "yyyy", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "yyyy"))
            End If
         Else
            NETCore.Database.Close(cRd, cCm)
            MsgBox(Translator.LocalizedStringByKey("<LS:902#>"), vbCritical)
            mRC = "N/A"
            Return mRC
         End If
         NETCore.Database.Close(cRd, cCm)

      Catch ex As Exception
         MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
         mRC = "N/A"
      End Try
      Return mRC
   End Function


   ''' <summary>
   ''' Gives the ID_Provereni of the given user, 0 when that column is null, and -1 when no
   ''' UZIVATELE row has the ID.
   ''' </summary>
   Public Function UZIVATELE_Provereni(ByVal cUserID As Integer) As Integer
      Dim cRd As New ADODB.Recordset
      cRd.Open("SELECT * from UZIVATELE where ID=" & cUserID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
      If Not cRd.EOF Then
         UZIVATELE_Provereni = Val(cRd.Fields("ID_Provereni").Value & "")
      Else
         UZIVATELE_Provereni = -1
      End If
      cRd.Close()
      cRd = Nothing
   End Function

   ''' <summary>
   ''' Same lookup as the overload above, made for the user of the current session.
   ''' </summary>
   Public Function UZIVATELE_Provereni() As Integer
      Dim cRd As New ADODB.Recordset
      cRd.Open("SELECT * from UZIVATELE where ID=" & CurrentConnection.mdCurrent.User.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
      If Not cRd.EOF Then
         UZIVATELE_Provereni = Val(cRd.Fields("ID_Provereni").Value & "")
      Else
         UZIVATELE_Provereni = -1
      End If
      cRd.Close()
      cRd = Nothing
   End Function

   ''' <summary>
   ''' Fills the combo with a leading "no user" item followed by users sorted by first name, then
   ''' selects IDSelect.
   ''' </summary>
   Public Sub UZIVATELE_LOAD_SeznamUzivatelu(ByVal cBox As UltraComboEditor, ByVal IDSelect As Integer, ByVal IDTyp As TypyUzivatelu, Optional ByVal PouzeZobrazit As Boolean = False, Optional ByVal ZobrazitArchivovane As Boolean = True)
      Dim cRd As New ADODB.Recordset
      Dim cString As String = ""
      ' In display-only mode no WHERE clause is built, so every row, archived ones included, is
      ' listed and the combo is disabled.
      If Not PouzeZobrazit Then
         ' A null Archivace counts as 0. Showing archived users drops only rows marked -1, while
         ' hiding them keeps only rows marked 0.
         If ZobrazitArchivovane Then
            cString = " WHERE isnull(Archivace,0)<>-1  "
         Else
            cString = " WHERE isnull(Archivace,0)=0  "
         End If
         ' Case Else adds no condition, so any other type lists users and employees alike.
         Select Case IDTyp
            Case TypyUzivatelu.Uzivatel
               cString = cString & " AND isnull(Je_Uzivatel,0)=1  "
            Case TypyUzivatelu.UzivatelAZamestnanec
               cString = cString & " AND isnull(Je_Uzivatel,0)=1 AND isnull(Je_Zamestnanec,0)=1 "
            Case TypyUzivatelu.UzivatelNeboZamestnanec
               cString = cString & " AND (isnull(Je_Uzivatel,0)=1 OR isnull(Je_Zamestnanec,0)=1) "
            Case TypyUzivatelu.Zamestnanec
               cString = cString & " AND isnull(Je_Zamestnanec,0)=1 "
            Case Else
         End Select
      Else
         cBox.Enabled = False
      End If
      cBox.Items.Clear()
      Dim cVal As Infragistics.Win.ValueListItem
      cVal = New Infragistics.Win.ValueListItem
      ' The item's value is -1, so an IDSelect of -1 selects it.
      cVal.DisplayText = Translator.LocalizedStringByKey("<LS:903#>") 'Bez specifikace uživatele
      cVal.DataValue = -1
      cVal.Tag = -1 'ID uzivatele
      cBox.Items.Add(cVal)
      cRd.Open("SELECT * from UZIVATELE " & cString & " Order by Jmeno ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
      While Not cRd.EOF
         cVal = New Infragistics.Win.ValueListItem
         ' Trim removes only the outer spaces, so a missing middle part such as an empty Jmeno
         ' leaves two spaces inside the text.
         cVal.DisplayText = Trim(cRd.Fields("Titul_Pred").Value & " " & cRd.Fields("Jmeno").Value & " " & cRd.Fields("Prijmeni").Value & " " & cRd.Fields("Titul_Za").Value)
         cVal.DataValue = cRd.Fields("ID").Value
         cVal.Tag = cRd.Fields("ID").Value 'ID uzivatele
         cBox.Items.Add(cVal)
         cRd.MoveNext()
      End While
      cRd.Close()

      'Nastav vybranou polozku
      Dim cNum As Integer
      ' The first item whose value equals IDSelect is selected, and the method returns at once.
      For cNum = 0 To cBox.Items.Count - 1
         If cBox.Items(cNum).DataValue = IDSelect Then
            cBox.SelectedIndex = cNum
            Exit Sub
         End If
      Next

      ' If IDSelect is not found, the "no user" item at index 0 is selected. The list always holds
      ' at least that item.
      If cBox.Items.Count > 0 Then cBox.SelectedIndex = 0
   End Sub

   ''' <summary>
   ''' Gives True only when the confirmation dialog closes with OK. Any other close gives False.
   ''' </summary>
   Public Function UZIVATELE_PotvrzeniHeslem() As Boolean

      Using cForm As New FrmHesloPotvrzeni
         If cForm.ShowDialog = DialogResult.OK Then
            Return True
         Else
            Return False
         End If
      End Using

   End Function


   Public Sub UZIVATELE_ZmenaHesel()
      Using cForm As New FrmZmenaHesel
         ' The form loads its data before it is shown modally.
         cForm.Nacist()
         cForm.ShowDialog()
      End Using
   End Sub

   ''' <summary>
   ''' Removes diacritics first, then keeps only ASCII digits and letters, plus spaces when
   ''' LeaveSpace is set. If the diacritic step gives "Zlutoucky kun 7", the result is
   ''' "Zlutouckykun7", or "Zlutoucky kun 7" with LeaveSpace.
   ''' </summary>
   Public Function STRING_UnicodeFormat(ByVal Retezec As String, Optional ByVal LeaveSpace As Boolean = False) As String
      Dim i As Integer
      Try
         Retezec = MdCore.df.STRING_OdstranDiakritiku(Retezec)
      Catch
         Return ""
      End Try
      Try

         Dim mRC As String = ""
         For i = 1 To Len(Retezec)
            If Asc(Mid(Retezec, i, 1)) >= 48 And Asc(Mid(Retezec, i, 1)) <= 57 Then mRC = mRC & Mid(Retezec, i, 1)
            If Asc(Mid(Retezec, i, 1)) >= 65 And Asc(Mid(Retezec, i, 1)) <= 90 Then mRC = mRC & Mid(Retezec, i, 1)
            If Asc(Mid(Retezec, i, 1)) >= 97 And Asc(Mid(Retezec, i, 1)) <= 122 Then mRC = mRC & Mid(Retezec, i, 1)
            If LeaveSpace Then If Mid(Retezec, i, 1) = " " Then mRC = mRC & Mid(Retezec, i, 1)
         Next i
         Return mRC

      Catch
         ' A failure while filtering gives the text with diacritics removed but not filtered.
         Return Retezec
      End Try
   End Function

   ''' <summary>
   ''' Keeps each character that STRING_IsNumeric accepts, plus "." and ",". With CharToAscii, each
   ''' other character is replaced by its character code, so "A1-2" gives "65" "1" "45" "2", that is
   ''' "651452". Without it, those characters are dropped.
   ''' </summary>
   Public Function STRING_ExtractNumbers(ByVal Retezec As String, Optional ByVal CharToAscii As Boolean = False) As String
      STRING_ExtractNumbers = ""
      Try
         ' Empty or whitespace-only input gives an empty string.
         If Trim(Retezec) = "" Then STRING_ExtractNumbers = "" : Exit Function
         Dim mRC As String = ""
         For i As Integer = 1 To Len(Retezec)
            If STRING_IsNumeric(Mid(Retezec, i, 1)) Or Mid(Retezec, i, 1) = "." Or Mid(Retezec, i, 1) = "," Then
               mRC = mRC & Mid(Retezec, i, 1)
            Else
               Try
                  If CharToAscii Then mRC = mRC & Asc(Mid(Retezec, i, 1))
               Catch
               End Try
            End If
         Next
         STRING_ExtractNumbers = mRC
      Catch
         Return ""
      End Try
   End Function

   ''' <summary>
   ''' A text counts as numeric when CDbl can convert it under the current culture.
   ''' </summary>
   Public Function STRING_IsNumeric(ByVal Retezec As String) As Boolean
      Try
         Dim cRC As Double = CDbl(Retezec)
         ' Mono gives NaN for a blank text where .NET throws
         If Double.IsNaN(cRC) Then Return False
         Return True
      Catch
         Return False
      End Try
   End Function

   ''' <summary>
   ''' Takes the first Lenght characters of a new GUID after non-alphanumerics are removed. The
   ''' default GUID text is lowercase hexadecimal, so the result holds only 0-9 and a-f. After the 4
   ''' hyphens go, 32 characters remain, and Mid past the end adds nothing, so any Lenght above 32
   ''' still gives 32 characters.
   ''' </summary>
   Public Function STRING_GeneratePassword(ByVal Lenght As Integer) As String
      Dim cI As Integer
      Dim mRC As String = ""
      Dim cText As String = MdCore.df.STRING_UnicodeFormat(Guid.NewGuid.ToString, False)
      For cI = 1 To Lenght
         mRC = mRC & Mid(cText, cI, 1)
      Next
      Return mRC
   End Function

   ''' <summary>
   ''' Gives "(Number) Nazev" for the centre, for example "(12) Sklad", and the localized text 904
   ''' when no row has that ID.
   ''' </summary>
   Public Function STREDISKO_Get_Nazev(ByVal StrediskoID As Integer) As String
      Dim cRs As New ADODB.Recordset
      cRs.Open("SELECT * from PROVOZOVNY_CIS_Strediska where ID=" & StrediskoID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

      If Not cRs.EOF Then
         STREDISKO_Get_Nazev = "(" & Trim(cRs.Fields("Number").Value & "") & ") " & Trim(cRs.Fields("Nazev").Value & "")
      Else
         STREDISKO_Get_Nazev = Translator.LocalizedStringByKey("<LS:904#>")
      End If

      cRs.Close()
      cRs = Nothing
   End Function

End Class
