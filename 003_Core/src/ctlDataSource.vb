''' <summary>
''' A user control that lets the user pick an Excel, Access, dBase or delimited text source, lists
''' its tables in cbo_Databaze and exposes the chosen table's rows as an in-memory DataTableReader.
''' Either SelectDataFile overload sets iFile and iImportType, opens the OleDb connection cn for
''' non-text types and fills the combo. Selecting an item raises ValueChanged, which loads the rows,
''' counts them, stores the reader in rd and raises PopulateColumns with the column names.
''' ValueChanged needs cn from SelectDataFile, and Reopen needs cm from a prior ValueChanged; Close
''' releases cn and rd and empties the combo.
''' </summary>
Public Class ctlDataSource


    ''' <summary>
    ''' Opened by SelectDataFile for Excel, Access and dBase sources, then used by ValueChanged for
    ''' schema lookups and queries until Close drops it.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' The SELECT * command for the selected table, kept so Reopen can run it again.
    ''' </summary>
    Dim cm As OleDb.OleDbCommand
    ''' <summary>
    ''' Reader over an in-memory copy of the selected table, handed out through Data and closed by
    ''' Close.
    ''' </summary>
    Dim rd As DataTableReader
    ''' <summary>
    ''' The numbers do not match the dialog's filter indexes; SelectDataFile maps between them
    ''' explicitly in both directions.
    ''' </summary>
    Public Enum ImportType
        Excel2007 = 1
        Excel2003 = 2
        Access = 3
        Dbase = 4
        CSVSemiColonDelimiter = 5
        CSVSemiColonEquateDelimiter = 10
        CSVTabDelimiter = 6

    End Enum

    ''' <summary>
    ''' Path of the chosen source; ValueChanged reads text files from here, not from the combo item.
    ''' </summary>
    Dim iFile As String = ""
    ''' <summary>
    ''' DataValue of the selected combo item, so for Excel sheets it keeps the trailing "$".
    ''' </summary>
    Dim iDatabaseName As String = ""
    ''' <summary>
    ''' Type of the source actually open, as distinct from ImportFileType, which only preselects the
    ''' dialog filter.
    ''' </summary>
    Dim iImportType As ImportType = ImportType.Excel2003
    ''' <summary>
    ''' Controls wait-cursor handling and whether ValueChanged and the parameterized SelectDataFile
    ''' report errors or rethrow them; only the parameterized SelectDataFile changes it.
    ''' </summary>
    Dim iFireFormsEvents As Boolean = True
    ''' <summary>
    ''' Type of datasource
    ''' </summary>
    Property ImportFileType As ImportType = ImportType.Excel2003
    ReadOnly Property File As String
        Get
            Return iFile

        End Get
    End Property

    ReadOnly Property DatabaseName() As String

        Get
            Return iDatabaseName
        End Get


    End Property
    ReadOnly Property ImportTyp() As ImportType
        Get
            Return iImportType
    End Get
    End Property
    ''' <summary>
    ''' Cancelling the dialog leaves every field, the connection and the combo as they were; errors
    ''' here are always reported, never thrown.
    ''' </summary>
    Sub SelectDataFile()
        Try


            Dim openFileDialog1 As New OpenFileDialog()

            openFileDialog1.Filter = ""
            With openFileDialog1
                ' Ten entries with a 1-based FilterIndex: 1 and 2 are both *.xls and get the same
                ' Jet connection string, and the *.txt entries 8 to 10 reuse the text types of
                ' entries 5 to 7.
                .Filter = .Filter & "Microsoft Excel 8.0 (*.xls)|*.xls|Microsoft Excel - starší formáty (*.xls)|*.xls|Access database (*.mdb)|*.mdb|DBase IV (*.dbf)|*.dbf|Textový soubor CSV oddělený středníkem (*.csv)|*.csv|Textový soubor CSV oddělený středníkem a rovnítkem (*.csv)|*.csv|Textový soubor CSV oddělený tabulátorem (*.csv)|*.csv|Textový soubor oddělený středníkem (*.txt)|*.txt|Textový soubor oddělený středníkem a rovnítkem (*.txt)|*.txt|Textový soubor oddělený tabulátorem (*.txt)|*.txt"

            End With

            ' Dbase has no case here, so it falls to Else and the dialog opens on index 2.
            Select Case ImportFileType
                Case ImportType.Access
                    openFileDialog1.FilterIndex = 3
                Case ImportType.CSVSemiColonDelimiter
                    openFileDialog1.FilterIndex = 5

                Case ImportType.CSVSemiColonEquateDelimiter
                    openFileDialog1.FilterIndex = 6
                Case ImportType.CSVTabDelimiter
                    openFileDialog1.FilterIndex = 7
                Case ImportType.Excel2003
                    openFileDialog1.FilterIndex = 2

                Case ImportType.Excel2007
                    openFileDialog1.FilterIndex = 1

                Case Else
                    openFileDialog1.FilterIndex = 2

            End Select

            If openFileDialog1.ShowDialog() = DialogResult.OK Then

                iFile = openFileDialog1.FileName

                Dim cnstr As String = ""
                ' The filter left selected when the dialog closes decides the type, not the file
                ' extension; a .txt file picked under filter 9 becomes
                ' CSVSemiColonEquateDelimiter.
                Select Case openFileDialog1.FilterIndex
                    Case 1
                        iImportType = ImportType.Excel2007

                        ' HDR=Yes makes the first sheet row the column names; IMEX=1 makes Jet
                        ' read mixed-type columns as text.
                        cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & openFileDialog1.FileName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'"

                    Case 2
                        iImportType = ImportType.Excel2003

                        cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & openFileDialog1.FileName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'"

                    Case 3
                        iImportType = ImportType.Access
                        ' Every single quote in the string, including any in the path, is turned
                        ' into a double quote.
                        cnstr = Replace("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & openFileDialog1.FileName & " ", "'", """")

                    Case 4
                        iImportType = ImportType.Dbase
                    Case 5
                        iImportType = ImportType.CSVSemiColonDelimiter

                    Case 6
                        iImportType = ImportType.CSVSemiColonEquateDelimiter
                    Case 7
                        iImportType = ImportType.CSVTabDelimiter
                    Case 8
                        iImportType = ImportType.CSVSemiColonDelimiter

                    Case 9
                        iImportType = ImportType.CSVSemiColonEquateDelimiter
                    Case 10
                        iImportType = ImportType.CSVTabDelimiter
                End Select
                ' Written back so the next dialog opens on the same filter.
                ImportFileType = iImportType
                Select Case iImportType
                    Case ImportType.Excel2007, ImportType.Excel2003, ImportType.Access, ImportType.Dbase
                        cn = New OleDb.OleDbConnection(cnstr)
                        cn.Open()
                End Select
                cbo_Databaze.Items.Clear()
                Select Case iImportType
                    Case ImportType.Excel2007, ImportType.Excel2003, ImportType.Access, ImportType.Dbase
                        ' Each table becomes an item whose DataValue is the raw name used in
                        ' queries and whose text drops "$", so the sheet "Sheet1$" shows as
                        ' "Sheet1".
                        Dim tbls As DataTable = cn.GetSchema("Tables")

                        For Each row As DataRow In tbls.Rows

                            cbo_Databaze.Items.Add(row("TABLE_NAME").ToString, Replace(row("TABLE_NAME").ToString, "$", ""))

                        Next
                    Case ImportType.CSVSemiColonDelimiter, ImportType.CSVTabDelimiter, ImportType.CSVSemiColonEquateDelimiter
                        ' A text file is a single table, so one item carries the file name as both
                        ' value and text.
                        cbo_Databaze.Items.Add(System.IO.Path.GetFileName(openFileDialog1.FileName), System.IO.Path.GetFileName(openFileDialog1.FileName))

                End Select
                If Me.cbo_Databaze.Items.Count > 0 Then
                    ' Selecting the first item of the freshly cleared list normally raises
                    ' ValueChanged, which loads the data.
                    cbo_Databaze.SelectedIndex = 0
                    ' Info stays enabled only while a source is listed; Close disables it again.
                    cbo_Databaze.ButtonsRight("Info").Enabled = True
                End If
            End If
        Catch ex As Exception
            ' For the Events interface type the error is recorded as an event instead of being
            ' shown in a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Dispatches on the button key: Get opens the dialog, Clear releases and resets everything,
    ''' Info shows details of the current source. Errors from SelectDataFile are handled inside it,
    ''' so this message box mostly covers Close and the Info form.
    ''' </summary>
    Private Sub cbo_Databaze_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles cbo_Databaze.EditorButtonClick
        If iFireFormsEvents Then
            ' DoEvents on both sides of the cursor change lets the wait cursor paint before the
            ' work starts.
            Application.DoEvents()
            NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
            Application.DoEvents()
        End If
        Try
            Try
                If e.Button.Key = "Get" Then

                    SelectDataFile()
                End If
                If e.Button.Key = "Clear" Then
                    ' Calls this control's own Close, then clears the fields that Close leaves
                    ' alone; the empty collection tells listeners to drop their column lists.
                    Close()
                    iImportType = ImportType.Excel2003
                    iFile = ""
                    iDatabaseName = ""
                    RaiseEvent PopulateColumns(New Collection)
                End If
                If e.Button.Key = "Info" Then
                    Dim o As New frmDataSourceInfo(iFile, iImportType.ToString)
                    o.ShowDialog()

                End If

            Catch ex As Exception
                MsgBox(Translator.LocalizedStringByKey("<LS:2436#>") & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Finally
        End Try
        If iFireFormsEvents Then
            Application.DoEvents()

            Me.Cursor = Cursors.Default

            NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Raised with the column names after a table loads, and with an empty collection after Clear;
    ''' names are stored as both key and value in a 1-based Collection.
    ''' </summary>
    Public Event PopulateColumns(ByVal Cols As Collection)
    ''' <summary>
    ''' Row count of the last loaded table: data lines after the header for text files, COUNT(*) for
    ''' OleDb tables.
    ''' </summary>
    Private iDataRowsCount As Integer = 0
    ''' <summary>
    ''' Loads the selected table into memory by one of two routes, parsing the text file by hand or
    ''' querying cn, then publishes the count and the column names.
    ''' </summary>
    Private Sub cbo_Databaze_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Databaze.ValueChanged
        If iFireFormsEvents Then
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
            Application.DoEvents()
        End If
        Try
            Dim ColNames As New Collection

            Select Case iImportType

                Case ImportType.CSVSemiColonDelimiter, ImportType.CSVTabDelimiter, ImportType.CSVSemiColonEquateDelimiter
                    Dim DelimitSymbol As String = ""
                    Select Case iImportType
                        Case ImportType.CSVSemiColonDelimiter
                            DelimitSymbol = ";"
                        Case ImportType.CSVSemiColonEquateDelimiter
                            DelimitSymbol = ";"
                        Case ImportType.CSVTabDelimiter
                            DelimitSymbol = vbTab
                    End Select
                    Dim objReader As System.IO.StreamReader
                    ' File.OpenText reads the file as UTF-8.
                    objReader = System.IO.File.OpenText(iFile)

                    Dim ds As New DataSet
                    ds.Tables.Add("Import")
                    ' The first line is the header; an empty file yields Nothing here, the Split
                    ' below throws, and the Catch handles it.
                    Dim iradek As String = objReader.ReadLine

                    ' VB converts the one-character delimiter string to a Char, so each line
                    ' splits on ';' or a tab only.
                    Dim Radek() As String = iradek.Split(DelimitSymbol)
                    Dim i As Integer = 0
                    Dim iNEx As Integer = 1
                    Dim iNEx2 As Integer = 1
                    For i = 0 To Radek.Length - 1
                        Dim itext As String = ""
                        ' Letters, digits and separators such as spaces are kept and any other
                        ' character becomes "_", so the header "Price (EUR)" becomes "Price
                        ' _EUR_".
                        For Each icr As Char In Radek(i).ToString.ToCharArray
                            If Char.IsLetterOrDigit(icr) Or Char.IsNumber(icr) Or Char.IsSeparator(icr) Then
                                itext = itext & icr
                            Else
                                itext = itext & "_"


                            End If
                        Next
                        Radek(i) = itext
                        ' Blank headers get Beznazvu_1, Beznazvu_2 and so on, counted by iNEx.
                        If Trim(Radek(i).ToString & "") = "" Then
                            ColNames.Add("Beznazvu_" & iNEx.ToString, "Beznazvu_" & iNEx.ToString)
                            iNEx = iNEx + 1
                        Else
                            ' Contains checks Collection keys, ignoring case. Repeats get a suffix
                            ' from one counter shared by all duplicates, so the header "A;A;B;B"
                            ' gives A, A1, B, B2.
                            If Not ColNames.Contains(Trim(Radek(i) & "")) Then
                                Dim rr As String = Radek(i).ToString
                                ColNames.Add(rr, rr)
                            Else
                                Dim rr As String = Radek(i).ToString & iNEx2.ToString
                                ColNames.Add(rr, rr)
                                iNEx2 = iNEx2 + 1
                            End If
                        End If
                    Next
                    Dim [iN] As Integer = 1
                    ' VB Collection indexes start at 1.
                    For [iN] = 1 To ColNames.Count
                        ds.Tables("Import").Columns.Add(ColNames([iN]).ToString)
                    Next
                    Do Until objReader.EndOfStream

                        ' Every text type, tab-delimited included, has ";=" turned into ";" on
                        ' data lines only, so "a;=5" is read as "a;5" while the header is left as
                        ' it is.
                        Dim Line As String = Replace(objReader.ReadLine, ";=", ";").ToString

                        Radek = Line.Split(DelimitSymbol)
                        ' Fields fill columns in order; a line with more fields than the header
                        ' makes Rows.Add throw, and a shorter line leaves the remaining columns
                        ' null.
                        ds.Tables("Import").Rows.Add(Radek)
                    Loop
                    iDataRowsCount = ds.Tables("Import").Rows.Count
                    Dim rdExcel As New DataTableReader(ds.Tables(0))
                    ' The table is fully in memory, so the file can be closed right after.
                    rd = New DataTableReader(ds.Tables("Import"))

                    objReader.Close()
                Case Else


                    ' The restriction array is catalog, schema, table, column; setting the third
                    ' entry returns only the selected table's columns.
                    For Each drow As DataRow In cn.GetSchema("Columns", New String() {Nothing, Nothing, cbo_Databaze.SelectedItem.DataValue, Nothing}).Rows
                        ColNames.Add(drow("COLUMN_NAME").ToString, drow("COLUMN_NAME").ToString)
                    Next

                    ' The bracketed name is the raw DataValue, so Excel sheets are queried with
                    ' their "$". Val on the scalar plus "" turns a null result into 0.
                    Dim cmdx As New OleDb.OleDbCommand("SELECT count(*) as cid FROM [" & cbo_Databaze.SelectedItem.DataValue & "]", cn)
                    iDataRowsCount = Val(cmdx.ExecuteScalar & "")
                    cmdx = Nothing
                    cm = New OleDb.OleDbCommand("SELECT * FROM [" & cbo_Databaze.SelectedItem.DataValue & "]", cn)
                    Dim tblx As New DataTable
                    ' The whole table is copied into memory, so no OleDb reader stays open on cn
                    ' while rd is being read.
                    tblx.Load(cm.ExecuteReader())

                    rd = New DataTableReader(tblx)

            End Select
            ' The Count button's text shows the number of rows.
            CType(cbo_Databaze.ButtonsRight("Count"), Infragistics.Win.UltraWinEditors.EditorButton).Text = iDataRowsCount
            iDatabaseName = cbo_Databaze.SelectedItem.DataValue
            RaiseEvent PopulateColumns(ColNames)

        Catch ex As Exception
            ' With iFireFormsEvents off, nothing is reported here; the error goes on to the caller.
            If iFireFormsEvents Then


                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Else
                ' A bare Throw passes the original exception and stack trace on to the caller.
                Throw
            End If
        Finally
            If iFireFormsEvents Then
                Application.DoEvents()

                Me.Cursor = Cursors.Default

                NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
                Application.DoEvents()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens a known source without a dialog. _FireFormsEvents stays in force for all later events
    ''' of this control, not just this call. ImportFileType is not updated. With _FireFormsEvents
    ''' False a file that cannot be opened or read is not reported but thrown to the caller.
    ''' </summary>
    Public Sub SelectDataFile(ByVal _FilePath As String, ByVal _DatabaseName As String, ByVal _ImportType As ImportType, ByVal _FireFormsEvents As Boolean)
        Try
            ' Set first, so failures in this same call already follow the new setting.
            iFireFormsEvents = _FireFormsEvents
            iFile = _FilePath
            Dim cnstr As String = ""
            iImportType = _ImportType
            Select Case iImportType

                Case ImportType.Excel2007
                    cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & iFile & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'"

                Case ImportType.Excel2003
                    cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & iFile & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'"

                Case ImportType.Access

                    ' Only the Excel and Access cases build a connection string; the others leave
                    ' cnstr empty.
                    cnstr = Replace("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & iFile & " ", "'", """")

                Case ImportType.Dbase

                Case ImportType.CSVSemiColonDelimiter

                Case ImportType.CSVTabDelimiter

            End Select
            Select Case iImportType
                Case ImportType.Excel2007, ImportType.Excel2003, ImportType.Access, ImportType.Dbase
                    cn = New OleDb.OleDbConnection(cnstr)
                    cn.Open()
            End Select
            cbo_Databaze.Items.Clear()
            Select Case iImportType
                Case ImportType.Excel2007, ImportType.Excel2003, ImportType.Access, ImportType.Dbase
                    Dim tbls As DataTable = cn.GetSchema("Tables")

                    For Each row As DataRow In tbls.Rows
                        ' Add the tables to the table combo box.
                        cbo_Databaze.Items.Add(row("TABLE_NAME").ToString, Replace(row("TABLE_NAME").ToString, "$", ""))

                    Next
                Case ImportType.CSVSemiColonDelimiter, ImportType.CSVTabDelimiter, ImportType.CSVSemiColonEquateDelimiter
                    cbo_Databaze.Items.Add(System.IO.Path.GetFileName(iFile), System.IO.Path.GetFileName(iFile))

            End Select
            ' Selects the item whose DataValue equals _DatabaseName, the last one if several
            ' match. If none matches, nothing is selected and no data loads.
            If Me.cbo_Databaze.Items.Count > 0 Then
                Dim ci As Integer = 0
                For ci = 0 To cbo_Databaze.Items.Count - 1
                    ' Setting SelectedIndex on the freshly filled list raises ValueChanged, which
                    ' loads the table just as the dialog path does.
                    If cbo_Databaze.Items(ci).DataValue = _DatabaseName Then
                        cbo_Databaze.SelectedIndex = ci
                    End If
                Next
                cbo_Databaze.ButtonsRight("Info").Enabled = True
            End If

        Catch ex As Exception
            If iFireFormsEvents Then


                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Else
                Throw
            End If
        Finally
            If iFireFormsEvents Then


                Application.DoEvents()

                Me.Cursor = Cursors.Default

                NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
                Application.DoEvents()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The Nothing checks let it run when no source is open. It leaves iFile, iDatabaseName,
    ''' iImportType and the row count alone; the Clear button resets those.
    ''' </summary>
    Public Sub Close()
        If Not rd Is Nothing Then
            rd.Close()
        End If
        If Not cn Is Nothing Then
            cn.Close()
        End If

        rd = Nothing
        cm = Nothing
        cn = Nothing

        cbo_Databaze.Items.Clear()
        cbo_Databaze.ButtonsRight("Info").Enabled = False
    End Sub

    ''' <summary>
    ''' Reopen()  Reopening DataTableReader 
    ''' </summary>
    Public Sub Reopen()

        ' Only OleDb sources are queried again; for text sources rd stays as it is, so a reader
        ' already read to the end stays closed. Needs rd and cm from a previous ValueChanged and
        ' cn still open.
        Select Case iImportType
            Case ImportType.Excel2007, ImportType.Excel2003, ImportType.Access, ImportType.Dbase
                If Not rd.IsClosed Then
                    rd.Close()
                End If
                Dim tblx As New DataTable
                tblx.Load(cm.ExecuteReader())
                ' A fresh copy of the table, so any changes in the source since the last load show
                ' up.
                rd = New DataTableReader(tblx)
        End Select

    End Sub

    ''' <summary>
    ''' Reflects the last ValueChanged load; Reopen does not update it.
    ''' </summary>
    ReadOnly Property DataRowsCount() As Integer
        Get
            Return iDataRowsCount
        End Get
    End Property
    ''' <summary>
    ''' Nothing before any table loads and after Close.
    ''' </summary>
    ReadOnly Property Data() As DataTableReader
        Get
            Return rd
        End Get
    End Property
    ''' <summary>
    ''' True only while a reader exists and has not been closed, so callers can check it before
    ''' using Data.
    ''' </summary>
    ReadOnly Property DataReadable() As Boolean
        Get
            If rd Is Nothing Then Return False
            If rd.IsClosed Then Return False
            Return True
        End Get
    End Property
End Class
