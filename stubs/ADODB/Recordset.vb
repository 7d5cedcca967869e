' Stand-in for ADODB.Recordset / ADODB.RecordsetClass (Microsoft ActiveX Data Objects): the rows of a
' query are read into memory through System.Data.SqlClient and the cursor really moves over them;
' AddNew / field changes / Update / Delete are written back to the server as parameterised SQL on the
' table named in the query's FROM (key: its ID column).

Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Text

Namespace ADODB

    Public Class Recordset

        Private Class RowData
            Public Values As Object()
            Public Orig As Object()
            Public Changed As Boolean()
            Public IsNew As Boolean
        End Class

        Private iConn As Connection
        Private iSource As String = ""
        Private iCommand As Command
        Private iMakeCommand As Func(Of SqlCommand)
        Private iCursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly
        Private iLockType As LockTypeEnum = LockTypeEnum.adLockReadOnly
        Private iCursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Private iOpen As Boolean
        Private iColumns As New List(Of ColumnInfo)
        Private iRows As New List(Of RowData)
        Private iPos As Integer
        Private iDeletedHere As Boolean
        Private iEditMode As EditModeEnum = EditModeEnum.adEditNone
        Private iBeforeAdd As Integer
        Private iFields As Fields
        Private iChunks As New Dictionary(Of Integer, Integer)
        Private iTable As String
        Private iTableColumns As List(Of String)
        Private iMaxRecords As Integer

        Public Sub New()
            iFields = New Fields(Me)
        End Sub

#Region "Open / Close"

        ''' <summary>
        ''' Opens the rows of Source (SQL text, a table name or a Command) on ActiveConnection (a Connection or
        ''' a connection string; when left out, the one set before or the Command's).
        ''' </summary>
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
            If iOpen Then
                Throw AdoError.Create("Operation is not allowed when the object is open.", AdoError.adErrObjectOpen)
            End If
            If CursorType <> CursorTypeEnum.adOpenUnspecified Then iCursorType = CursorType
            If LockType <> LockTypeEnum.adLockUnspecified Then iLockType = LockType
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            If Source Is Nothing OrElse TypeOf Source Is DBNull Then
                If iCommand IsNot Nothing Then
                    Source = iCommand
                Else
                    Source = iSource
                End If
            End If

            Dim cmdObj As Command = TryCast(Source, Command)
            If cmdObj IsNot Nothing Then
                If cmdObj.ActiveConnectionObject Is Nothing Then cmdObj.ActiveConnection = iConn
                If iConn Is Nothing Then iConn = cmdObj.ActiveConnectionObject
                iCommand = cmdObj
                iSource = cmdObj.CommandText
                Dim c As Command = cmdObj
                iMakeCommand = Function() c.BuildSqlCommand()
            Else
                Dim text As String = Convert.ToString(Source, CultureInfo.InvariantCulture)
                If String.IsNullOrEmpty(text) Then
                    Throw AdoError.Create("Command text was not set for the command object.", AdoError.E_FAIL)
                End If
                iCommand = Nothing
                iSource = text
                Dim sql As String = text
                Dim opt As Integer = Options And &HFFFF
                If opt = CommandTypeEnum.adCmdTable OrElse opt = CommandTypeEnum.adCmdTableDirect OrElse (opt <> CommandTypeEnum.adCmdText AndAlso IsBareName(text)) Then
                    sql = "SELECT * FROM " & text
                End If
                If iConn Is Nothing Then
                    Throw AdoError.Create("The connection cannot be used to perform this operation. It is either closed or invalid in this context.", AdoError.adErrIllegalOperation)
                End If
                Dim cn As Connection = iConn
                iMakeCommand = Function() cn.NewCommand(sql)
            End If
            If iConn Is Nothing Then
                Throw AdoError.Create("The connection cannot be used to perform this operation. It is either closed or invalid in this context.", AdoError.adErrIllegalOperation)
            End If
            iConn.CheckOpen()
            Execute()
        End Sub

        Private Shared Function IsBareName(ByVal text As String) As Boolean
            Dim t As String = text.Trim()
            If t.Length = 0 Then Return False
            For Each ch As Char In t
                If Char.IsWhiteSpace(ch) OrElse ch = "("c OrElse ch = "'"c OrElse ch = ";"c Then Return False
            Next
            Return True
        End Function

        Private Sub Execute()
            Dim cmd As SqlCommand = iMakeCommand()
            ReadRows(cmd)
        End Sub

        ''' <summary>Used by Connection.Execute and Command.Execute: runs cmd, keeps its rows (if any).</summary>
        Friend Function LoadFrom(ByVal cmd As SqlCommand, ByVal conn As Connection, ByVal source As String, ByVal cursor As CursorTypeEnum, ByVal lock As LockTypeEnum, ByVal command As Command) As Integer
            iConn = conn
            iSource = source
            iCommand = command
            iCursorType = cursor
            iLockType = lock
            Dim first As Boolean = True
            iMakeCommand = Function()
                               If first Then
                                   first = False
                                   Return cmd
                               End If
                               If command IsNot Nothing Then Return command.BuildSqlCommand()
                               Return conn.NewCommand(cmd.CommandText)
                           End Function
            Return ReadRows(iMakeCommand())
        End Function

        Private Function ReadRows(ByVal cmd As SqlCommand) As Integer
            Dim cols As New List(Of ColumnInfo)
            Dim rows As New List(Of RowData)
            Dim gotRows As Boolean = False
            Dim affected As Integer = 0
            SyncLock cmd.Connection
                Try
                    Using rd As SqlDataReader = cmd.ExecuteReader()
                        Do
                            If Not gotRows AndAlso rd.FieldCount > 0 Then
                                gotRows = True
                                cols = ReadColumns(rd)
                                While rd.Read()
                                    If iMaxRecords > 0 AndAlso rows.Count >= iMaxRecords Then Continue While
                                    Dim vals(rd.FieldCount - 1) As Object
                                    rd.GetValues(vals)
                                    rows.Add(NewRow(vals, False))
                                End While
                            Else
                                While rd.Read()
                                End While
                            End If
                        Loop While rd.NextResult()
                        rd.Close()
                        affected = rd.RecordsAffected
                    End Using
                Catch ex As Exception
                    Throw AdoError.FromException(ex, If(iConn IsNot Nothing, iConn.LastErrors, Nothing), AdoError.DB_E_ERRORSINCOMMAND)
                End Try
            End SyncLock
            iColumns = cols
            iRows = rows
            iFields.Reset(cols)
            iOpen = gotRows
            iEditMode = EditModeEnum.adEditNone
            iDeletedHere = False
            iChunks.Clear()
            iPos = 0
            Return Math.Max(affected, 0)
        End Function

        Private Shared Function ReadColumns(ByVal rd As SqlDataReader) As List(Of ColumnInfo)
            Dim cols As New List(Of ColumnInfo)
            Dim schema As DataTable = Nothing
            Try
                schema = rd.GetSchemaTable()
            Catch
            End Try
            For i As Integer = 0 To rd.FieldCount - 1
                Dim c As New ColumnInfo
                c.Name = rd.GetName(i)
                c.DataType = rd.GetFieldType(i)
                Dim typeName As String = ""
                Try
                    typeName = rd.GetDataTypeName(i)
                Catch
                End Try
                c.AdoType = AdoTypeOf(typeName, c.DataType)
                c.DefinedSize = 0
                If schema IsNot Nothing AndAlso i < schema.Rows.Count Then
                    Dim r As DataRow = schema.Rows(i)
                    c.DefinedSize = SchemaInt(r, "ColumnSize")
                    c.Precision = CByte(Math.Min(255, Math.Max(0, SchemaInt(r, "NumericPrecision"))))
                    c.Scale = CByte(Math.Min(255, Math.Max(0, SchemaInt(r, "NumericScale"))))
                End If
                If c.DefinedSize <= 0 Then c.DefinedSize = DefaultSize(c.AdoType)
                cols.Add(c)
            Next
            Return cols
        End Function

        Private Shared Function SchemaInt(ByVal r As DataRow, ByVal col As String) As Integer
            Try
                If r.Table.Columns.Contains(col) AndAlso Not IsDBNull(r(col)) Then Return Convert.ToInt32(r(col), CultureInfo.InvariantCulture)
            Catch
            End Try
            Return 0
        End Function

        Friend Shared Function AdoTypeOf(ByVal SqlTypeName As String, ByVal t As System.Type) As DataTypeEnum
            Select Case If(SqlTypeName, "").ToLowerInvariant()
                Case "int" : Return DataTypeEnum.adInteger
                Case "smallint" : Return DataTypeEnum.adSmallInt
                Case "tinyint" : Return DataTypeEnum.adUnsignedTinyInt
                Case "bigint" : Return DataTypeEnum.adBigInt
                Case "bit" : Return DataTypeEnum.adBoolean
                Case "money", "smallmoney" : Return DataTypeEnum.adCurrency
                Case "decimal", "numeric" : Return DataTypeEnum.adNumeric
                Case "float" : Return DataTypeEnum.adDouble
                Case "real" : Return DataTypeEnum.adSingle
                Case "datetime", "smalldatetime", "datetime2", "date", "time" : Return DataTypeEnum.adDBTimeStamp
                Case "char" : Return DataTypeEnum.adChar
                Case "varchar" : Return DataTypeEnum.adVarChar
                Case "text" : Return DataTypeEnum.adLongVarChar
                Case "nchar" : Return DataTypeEnum.adWChar
                Case "nvarchar", "xml", "sysname" : Return DataTypeEnum.adVarWChar
                Case "ntext" : Return DataTypeEnum.adLongVarWChar
                Case "binary", "timestamp", "rowversion" : Return DataTypeEnum.adBinary
                Case "varbinary" : Return DataTypeEnum.adVarBinary
                Case "image" : Return DataTypeEnum.adLongVarBinary
                Case "uniqueidentifier" : Return DataTypeEnum.adGUID
                Case "sql_variant" : Return DataTypeEnum.adVariant
            End Select
            If t Is Nothing Then Return DataTypeEnum.adVariant
            Select Case System.Type.GetTypeCode(t)
                Case TypeCode.Int32 : Return DataTypeEnum.adInteger
                Case TypeCode.Int16 : Return DataTypeEnum.adSmallInt
                Case TypeCode.Byte : Return DataTypeEnum.adUnsignedTinyInt
                Case TypeCode.Int64 : Return DataTypeEnum.adBigInt
                Case TypeCode.Boolean : Return DataTypeEnum.adBoolean
                Case TypeCode.Decimal : Return DataTypeEnum.adNumeric
                Case TypeCode.Double : Return DataTypeEnum.adDouble
                Case TypeCode.Single : Return DataTypeEnum.adSingle
                Case TypeCode.DateTime : Return DataTypeEnum.adDBTimeStamp
                Case TypeCode.String : Return DataTypeEnum.adVarWChar
            End Select
            If t Is GetType(Byte()) Then Return DataTypeEnum.adVarBinary
            If t Is GetType(Guid) Then Return DataTypeEnum.adGUID
            Return DataTypeEnum.adVariant
        End Function

        Private Shared Function DefaultSize(ByVal t As DataTypeEnum) As Integer
            Select Case t
                Case DataTypeEnum.adInteger, DataTypeEnum.adSingle : Return 4
                Case DataTypeEnum.adSmallInt : Return 2
                Case DataTypeEnum.adUnsignedTinyInt, DataTypeEnum.adTinyInt : Return 1
                Case DataTypeEnum.adBigInt, DataTypeEnum.adDouble, DataTypeEnum.adCurrency, DataTypeEnum.adDBTimeStamp, DataTypeEnum.adDate : Return 8
                Case DataTypeEnum.adBoolean : Return 2
                Case DataTypeEnum.adNumeric, DataTypeEnum.adDecimal : Return 19
                Case DataTypeEnum.adGUID : Return 16
                Case DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar, DataTypeEnum.adLongVarBinary : Return Integer.MaxValue
            End Select
            Return 0
        End Function

        Private Function NewRow(ByVal vals As Object(), ByVal isNew As Boolean) As RowData
            Dim r As New RowData
            r.Values = vals
            r.Orig = DirectCast(vals.Clone(), Object())
            r.Changed = New Boolean(vals.Length - 1) {}
            r.IsNew = isNew
            Return r
        End Function

        ''' <summary>Closes the recordset. A change not yet written with Update is dropped.</summary>
        Public Sub Close()
            ' A pending edit is thrown away without a word in this stub, while ADO raises an error
            ' when Close is called during an edit in immediate update mode.
            If Not iOpen Then
                Throw AdoError.Create("Operation is not allowed when the object is closed.", AdoError.adErrObjectClosed)
            End If
            iOpen = False
            iRows = New List(Of RowData)
            iColumns = New List(Of ColumnInfo)
            iFields.Reset(iColumns)
            iEditMode = EditModeEnum.adEditNone
            iPos = 0
            iTable = Nothing
            iTableColumns = Nothing
        End Sub

        ''' <summary>Reads the rows again from the server (writes pending on the current row go first).</summary>
        Public Sub Requery(Optional ByVal Options As Integer = -1)
            ' Options is ignored in this stub, so ADO's asynchronous or other requery options have
            ' no effect. The query is always run again synchronously.
            CheckOpen()
            FlushEdit()
            Execute()
        End Sub

        Public ReadOnly Property State() As Integer
            Get
                Return If(iOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

#End Region

#Region "Properties"

        ''' <summary>The Connection (set: a Connection, a connection string, or Nothing to disconnect).</summary>
        Public Property ActiveConnection() As Object
            Get
                Return iConn
            End Get
            Set(ByVal Value As Object)
                If Value Is Nothing OrElse TypeOf Value Is DBNull Then
                    iConn = Nothing
                ElseIf TypeOf Value Is Connection Then
                    iConn = DirectCast(Value, Connection)
                ElseIf TypeOf Value Is String Then
                    Dim c As New Connection
                    c.Open(DirectCast(Value, String))
                    iConn = c
                Else
                    Throw AdoError.Create("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.", AdoError.adErrInvalidArgument)
                End If
            End Set
        End Property

        Public Property Source() As Object
            Get
                Return iSource
            End Get
            Set(ByVal Value As Object)
                If TypeOf Value Is Command Then
                    iCommand = DirectCast(Value, Command)
                    iSource = iCommand.CommandText
                Else
                    iCommand = Nothing
                    iSource = Convert.ToString(Value, CultureInfo.InvariantCulture)
                End If
            End Set
        End Property

        Public Property CursorType() As CursorTypeEnum
            Get
                Return iCursorType
            End Get
            Set(ByVal Value As CursorTypeEnum)
                iCursorType = Value
            End Set
        End Property

        Public Property LockType() As LockTypeEnum
            Get
                Return iLockType
            End Get
            Set(ByVal Value As LockTypeEnum)
                iLockType = Value
            End Set
        End Property

        Public Property CursorLocation() As CursorLocationEnum
            Get
                Return iCursorLocation
            End Get
            Set(ByVal Value As CursorLocationEnum)
                iCursorLocation = Value
            End Set
        End Property

        Public Property MaxRecords() As Integer
            Get
                Return iMaxRecords
            End Get
            Set(ByVal Value As Integer)
                iMaxRecords = Value
            End Set
        End Property

        Public ReadOnly Property EditMode() As EditModeEnum
            Get
                Return iEditMode
            End Get
        End Property

        Public ReadOnly Property Fields() As Fields
            Get
                Return iFields
            End Get
        End Property

        ''' <summary>rs("X") / rs!X: the field (its value when assigned).</summary>
        Default Public Property Item(ByVal Index As Object) As Object
            Get
                Return iFields(Index)
            End Get
            Set(ByVal Value As Object)
                iFields(Index).Value = Value
            End Set
        End Property

        Public ReadOnly Property EOF() As Boolean
            Get
                CheckOpen()
                Return iRows.Count = 0 OrElse iPos >= iRows.Count
            End Get
        End Property

        Public ReadOnly Property BOF() As Boolean
            Get
                CheckOpen()
                Return iRows.Count = 0 OrElse iPos < 0
            End Get
        End Property

        ''' <summary>
        ''' Whatever the cursor type, this returns the number of rows held in memory. ADO returns -1
        ''' for a forward-only cursor, which is the default here.
        ''' </summary>
        Public ReadOnly Property RecordCount() As Integer
            Get
                CheckOpen()
                Return iRows.Count
            End Get
        End Property

        ''' <summary>Position of the current row from 1; adPosBOF / adPosEOF off the rows.</summary>
        Public Property AbsolutePosition() As Integer
            Get
                CheckOpen()
                If iRows.Count = 0 Then Return PositionEnum.adPosUnknown
                If iPos < 0 Then Return PositionEnum.adPosBOF
                If iPos >= iRows.Count Then Return PositionEnum.adPosEOF
                Return iPos + 1
            End Get
            Set(ByVal Value As Integer)
                CheckOpen()
                If Value < 1 OrElse Value > iRows.Count Then
                    Throw AdoError.Create("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.", AdoError.adErrInvalidArgument)
                End If
                FlushEdit()
                GoTo_(Value - 1)
            End Set
        End Property

#End Region

#Region "Moving"

        Public Sub MoveFirst()
            CheckOpen()
            FlushEdit()
            If iRows.Count = 0 Then
                Throw AdoError.Create("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", AdoError.adErrNoCurrentRecord)
            End If
            GoTo_(0)
        End Sub

        Public Sub MoveLast()
            CheckOpen()
            FlushEdit()
            If iRows.Count = 0 Then
                Throw AdoError.Create("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", AdoError.adErrNoCurrentRecord)
            End If
            GoTo_(iRows.Count - 1)
        End Sub

        Public Sub MoveNext()
            CheckOpen()
            FlushEdit()
            If iPos >= iRows.Count AndAlso Not iDeletedHere Then
                Throw AdoError.Create("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", AdoError.adErrNoCurrentRecord)
            End If
            If iDeletedHere Then
                ' the row after the deleted one already sits at iPos
                GoTo_(iPos)
            Else
                GoTo_(iPos + 1)
            End If
        End Sub

        ''' <summary>
        ''' Moving back is allowed whatever the cursor type, unlike ADO, which raises an error for
        ''' MovePrevious on a forward-only cursor.
        ''' </summary>
        Public Sub MovePrevious()
            CheckOpen()
            FlushEdit()
            If (iPos < 0 OrElse iRows.Count = 0) AndAlso Not iDeletedHere Then
                Throw AdoError.Create("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", AdoError.adErrNoCurrentRecord)
            End If
            GoTo_(iPos - 1)
        End Sub

        ''' <summary>Moves NumRecords rows from the current one (Start: 0 current, 1 first, 2 last).</summary>
        Public Sub Move(ByVal NumRecords As Integer, Optional ByVal Start As Object = Nothing)
            CheckOpen()
            FlushEdit()
            Dim from As Integer = iPos
            If Start IsNot Nothing AndAlso Not TypeOf Start Is DBNull Then
                ' Start is read only as 0, 1 or 2, and any other number counts as the current row.
                ' ADO also takes a bookmark value here and moves relative to that record.
                Select Case Convert.ToInt32(Start, CultureInfo.InvariantCulture)
                    Case 1 : from = 0
                    Case 2 : from = iRows.Count - 1
                End Select
            End If
            If iDeletedHere AndAlso NumRecords > 0 Then from -= 1
            GoTo_(from + NumRecords)
        End Sub

        Private Sub GoTo_(ByVal index As Integer)
            iDeletedHere = False
            iChunks.Clear()
            If index < -1 Then index = -1
            If index > iRows.Count Then index = iRows.Count
            iPos = index
        End Sub

#End Region

#Region "Values"

        Friend ReadOnly Property Columns() As List(Of ColumnInfo)
            Get
                Return iColumns
            End Get
        End Property

        Friend Property ChunkOffset(ByVal Ordinal As Integer) As Integer
            Get
                Dim v As Integer
                If iChunks.TryGetValue(Ordinal, v) Then Return v
                Return 0
            End Get
            Set(ByVal Value As Integer)
                iChunks(Ordinal) = Value
            End Set
        End Property

        Private Function CurrentRow() As RowData
            CheckOpen()
            If iDeletedHere OrElse iPos < 0 OrElse iPos >= iRows.Count Then
                Throw AdoError.Create("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", AdoError.adErrNoCurrentRecord)
            End If
            Return iRows(iPos)
        End Function

        Friend Function GetValue(ByVal Ordinal As Integer) As Object
            Dim v As Object = CurrentRow().Values(Ordinal)
            If v Is Nothing Then Return DBNull.Value
            Return v
        End Function

        Friend Function GetOriginalValue(ByVal Ordinal As Integer) As Object
            Dim v As Object = CurrentRow().Orig(Ordinal)
            If v Is Nothing Then Return DBNull.Value
            Return v
        End Function

        Friend Sub SetValue(ByVal Ordinal As Integer, ByVal Value As Object)
            Dim r As RowData = CurrentRow()
            CheckUpdatable()
            r.Values(Ordinal) = ConvertFor(iColumns(Ordinal), Value)
            r.Changed(Ordinal) = True
            If iEditMode = EditModeEnum.adEditNone Then iEditMode = EditModeEnum.adEditInProgress
        End Sub

        ''' <summary>Converts a value given by the code to the column's type, as the provider did.</summary>
        Private Shared Function ConvertFor(ByVal c As ColumnInfo, ByVal Value As Object) As Object
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return DBNull.Value
            If TypeOf Value Is Field Then Value = DirectCast(Value, Field).Value
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return DBNull.Value
            ' an enum reached ADO as its number
            If TypeOf Value Is [Enum] Then Value = Convert.ChangeType(Value, [Enum].GetUnderlyingType(Value.GetType()), CultureInfo.InvariantCulture)
            ' an empty .NET Date (Date.MinValue) reached ADO as COM's zero date, 30.12.1899
            If TypeOf Value Is Date AndAlso DirectCast(Value, Date) = Date.MinValue Then Value = Date.FromOADate(0)
            Dim t As System.Type = c.DataType
            If t Is Nothing OrElse t Is GetType(Object) OrElse t.IsInstanceOfType(Value) Then Return Value
            Try
                If t Is GetType(Byte()) Then
                    If TypeOf Value Is String Then Return Encoding.Unicode.GetBytes(DirectCast(Value, String))
                    Return Value
                End If
                If t Is GetType(Guid) Then Return New Guid(Convert.ToString(Value, CultureInfo.InvariantCulture))
                If t Is GetType(Boolean) Then
                    If TypeOf Value Is String Then
                        Dim s As String = DirectCast(Value, String).Trim()
                        Dim n As Double
                        If Double.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return n <> 0
                        Return Boolean.Parse(s)
                    End If
                    Return Convert.ToDouble(Value, CultureInfo.CurrentCulture) <> 0
                End If
                If t Is GetType(String) Then
                    If TypeOf Value Is Boolean Then Return If(DirectCast(Value, Boolean), "True", "False")
                    Return Convert.ToString(Value, CultureInfo.CurrentCulture)
                End If
                If TypeOf Value Is String AndAlso t IsNot GetType(Date) Then
                    Dim s As String = DirectCast(Value, String).Trim()
                    Dim d As Decimal = Decimal.Parse(s, NumberStyles.Any, CultureInfo.CurrentCulture)
                    Return Convert.ChangeType(d, t, CultureInfo.CurrentCulture)
                End If
                If TypeOf Value Is Boolean AndAlso t IsNot GetType(Date) Then
                    Return Convert.ChangeType(If(DirectCast(Value, Boolean), -1, 0), t, CultureInfo.CurrentCulture)
                End If
                If TypeOf Value Is Date AndAlso t Is GetType(Double) Then Return DirectCast(Value, Date).ToOADate()
                If t Is GetType(Date) AndAlso (TypeOf Value Is Double OrElse TypeOf Value Is Single OrElse TypeOf Value Is Decimal) Then
                    Return Date.FromOADate(Convert.ToDouble(Value, CultureInfo.InvariantCulture))
                End If
                Return Convert.ChangeType(Value, t, CultureInfo.CurrentCulture)
            Catch ex As Exception
                Throw New AdoException("Multiple-step operation generated errors. Check each status value. (" & c.Name & ": " & ex.Message & ")", AdoError.DB_E_ERRORSOCCURRED, ex)
            End Try
        End Function

#End Region

#Region "Writing"

        ''' <summary>Starts a new row at the end (FieldList/Values: names and values to set at once).</summary>
        Public Sub AddNew(Optional ByVal FieldList As Object = Nothing, Optional ByVal Values As Object = Nothing)
            CheckOpen()
            CheckUpdatable()
            FlushEdit()
            Dim vals(iColumns.Count - 1) As Object
            For i As Integer = 0 To vals.Length - 1
                vals(i) = DBNull.Value
            Next
            Dim r As RowData = NewRow(vals, True)
            iBeforeAdd = iPos
            iRows.Add(r)
            GoTo_(iRows.Count - 1)
            iEditMode = EditModeEnum.adEditAdd
            If FieldList IsNot Nothing Then
                SetMany(FieldList, Values)
                Update()
            End If
        End Sub

        Private Sub SetMany(ByVal FieldList As Object, ByVal Values As Object)
            If TypeOf FieldList Is Array AndAlso Not TypeOf FieldList Is String Then
                Dim names As Array = DirectCast(FieldList, Array)
                Dim vals As Array = DirectCast(Values, Array)
                For i As Integer = 0 To names.Length - 1
                    iFields(names.GetValue(i)).Value = vals.GetValue(i)
                Next
            Else
                iFields(FieldList).Value = Values
            End If
        End Sub

        ''' <summary>Writes the added or changed current row to the server.</summary>
        Public Sub Update(Optional ByVal Fields As Object = Nothing, Optional ByVal Values As Object = Nothing)
            CheckOpen()
            If Fields IsNot Nothing Then
                CheckUpdatable()
                SetMany(Fields, Values)
            End If
            If iEditMode = EditModeEnum.adEditNone Then Return
            Dim r As RowData = CurrentRow()
            If r.IsNew Then
                InsertRow(r)
            Else
                UpdateRow(r)
            End If
            r.IsNew = False
            r.Orig = DirectCast(r.Values.Clone(), Object())
            r.Changed = New Boolean(r.Values.Length - 1) {}
            iEditMode = EditModeEnum.adEditNone
        End Sub

        ''' <summary>Drops the changes of the current row (an added row goes away).</summary>
        Public Sub CancelUpdate()
            CheckOpen()
            If iEditMode = EditModeEnum.adEditNone Then Return
            Dim r As RowData = iRows(iPos)
            If r.IsNew Then
                iRows.RemoveAt(iPos)
                GoTo_(Math.Min(iBeforeAdd, iRows.Count))
            Else
                r.Values = DirectCast(r.Orig.Clone(), Object())
                r.Changed = New Boolean(r.Values.Length - 1) {}
            End If
            iEditMode = EditModeEnum.adEditNone
        End Sub

        ''' <summary>
        ''' Stops what is pending on the recordset. Nothing here runs asynchronously, so what is pending is
        ''' a change of the current row not yet written: it is dropped, as CancelUpdate does.
        ''' </summary>
        Public Sub Cancel()
            ' In ADO, Cancel ends only a pending asynchronous Open or Execute and leaves edits
            ' alone. This stub instead drops the unsaved change of the current row.
            If iOpen Then CancelUpdate()
        End Sub

        ''' <summary>Deletes the current row on the server; the cursor stays on it until the next move.</summary>
        Public Sub Delete(Optional ByVal AffectRecords As Integer = 1)
            ' AffectRecords is ignored, so only the current row is deleted. In ADO, adAffectGroup
            ' deletes every record that passes the current Filter.
            Dim r As RowData = CurrentRow()
            CheckUpdatable()
            If Not r.IsNew Then
                Dim cmd As SqlCommand = WriteConn().NewCommand("")
                Dim where As String = KeyWhere(r, cmd)
                cmd.CommandText = "DELETE FROM " & TableName() & " WHERE " & where
                RunWrite(cmd, True)
            End If
            iRows.RemoveAt(iPos)
            iEditMode = EditModeEnum.adEditNone
            iDeletedHere = True
        End Sub

        ''' <summary>Writes a change pending on the current row before the cursor leaves it (as ADO does).</summary>
        Private Sub FlushEdit()
            If iEditMode <> EditModeEnum.adEditNone Then Update()
        End Sub

        Private Sub CheckOpen()
            If Not iOpen Then
                Throw AdoError.Create("Operation is not allowed when the object is closed.", AdoError.adErrObjectClosed)
            End If
        End Sub

        ''' <summary>The connection writes go to (an error when the recordset has none).</summary>
        Private Function WriteConn() As Connection
            If iConn Is Nothing Then
                Throw AdoError.Create("Operation is not allowed on an object referencing a closed or invalid connection.", AdoError.adErrIllegalOperation)
            End If
            Return iConn
        End Function

        Private Sub CheckUpdatable()
            If iLockType = LockTypeEnum.adLockReadOnly OrElse iLockType = LockTypeEnum.adLockUnspecified Then
                Throw AdoError.Create("Current Recordset does not support updating. This may be a limitation of the provider, or of the selected locktype.", AdoError.adErrFeatureNotAvailable)
            End If
        End Sub

        Private Sub InsertRow(ByVal r As RowData)
            Dim tcols As List(Of String) = TableColumns()
            Dim cmd As SqlCommand = WriteConn().NewCommand("")
            Dim names As New List(Of String)
            Dim pars As New List(Of String)
            Dim idCol As Integer = ColumnIndex("ID")
            For i As Integer = 0 To iColumns.Count - 1
                If Not r.Changed(i) Then Continue For
                If Not ContainsName(tcols, iColumns(i).Name) Then Continue For
                If names.Exists(Function(n) String.Equals(n, iColumns(i).Name, StringComparison.OrdinalIgnoreCase)) Then Continue For
                names.Add(iColumns(i).Name)
                pars.Add(AddParam(cmd, r.Values(i), iColumns(i)))
            Next
            Dim sql As New StringBuilder
            sql.Append("INSERT INTO ").Append(TableName())
            If names.Count = 0 Then
                sql.Append(" DEFAULT VALUES")
            Else
                sql.Append(" (").Append(String.Join(", ", names.ConvertAll(Function(n) Quote(n)).ToArray())).Append(") VALUES (").Append(String.Join(", ", pars.ToArray())).Append(")")
            End If
            Dim idGiven As Boolean = idCol >= 0 AndAlso r.Changed(idCol) AndAlso Not IsDBNull(r.Values(idCol))
            Dim hasId As Boolean = ContainsName(tcols, "ID")
            If hasId AndAlso Not idGiven Then sql.Append("; SELECT SCOPE_IDENTITY()")
            cmd.CommandText = sql.ToString()
            Dim newId As Object = Nothing
            SyncLock cmd.Connection
                Try
                    Using rd As SqlDataReader = cmd.ExecuteReader()
                        Do
                            If rd.FieldCount > 0 Then
                                While rd.Read()
                                    If newId Is Nothing Then newId = rd.GetValue(0)
                                End While
                            End If
                        Loop While rd.NextResult()
                    End Using
                Catch ex As Exception
                    Throw AdoError.FromException(ex, iConn.LastErrors, AdoError.DB_E_ERRORSINCOMMAND)
                End Try
            End SyncLock
            If Not hasId Then Return
            Dim key As Object = If(idGiven, r.Values(idCol), newId)
            If key Is Nothing OrElse IsDBNull(key) Then Return
            ' read the stored row back: the new ID and the values the server filled in
            Dim rc As SqlCommand = WriteConn().NewCommand("SELECT * FROM " & TableName() & " WHERE " & Quote("ID") & " = @ID")
            rc.Parameters.AddWithValue("@ID", key)
            SyncLock rc.Connection
                Try
                    Using rd As SqlDataReader = rc.ExecuteReader()
                        If rd.Read() Then
                            For j As Integer = 0 To rd.FieldCount - 1
                                Dim k As Integer = ColumnIndex(rd.GetName(j))
                                If k >= 0 Then r.Values(k) = ConvertFor(iColumns(k), rd.GetValue(j))
                            Next
                        ElseIf idCol >= 0 Then
                            r.Values(idCol) = ConvertFor(iColumns(idCol), key)
                        End If
                    End Using
                Catch ex As Exception
                    Throw AdoError.FromException(ex, iConn.LastErrors, AdoError.DB_E_ERRORSINCOMMAND)
                End Try
            End SyncLock
        End Sub

        Private Sub UpdateRow(ByVal r As RowData)
            Dim tcols As List(Of String) = TableColumns()
            Dim cmd As SqlCommand = WriteConn().NewCommand("")
            Dim sets As New List(Of String)
            For i As Integer = 0 To iColumns.Count - 1
                If Not r.Changed(i) Then Continue For
                If Not ContainsName(tcols, iColumns(i).Name) Then Continue For
                sets.Add(Quote(iColumns(i).Name) & " = " & AddParam(cmd, r.Values(i), iColumns(i)))
            Next
            If sets.Count = 0 Then Return
            Dim where As String = KeyWhere(r, cmd)
            cmd.CommandText = "UPDATE " & TableName() & " SET " & String.Join(", ", sets.ToArray()) & " WHERE " & where
            RunWrite(cmd, False)
        End Sub

        Private Sub RunWrite(ByVal cmd As SqlCommand, ByVal deleting As Boolean)
            Dim n As Integer
            SyncLock cmd.Connection
                Try
                    n = cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Throw AdoError.FromException(ex, iConn.LastErrors, AdoError.DB_E_ERRORSINCOMMAND)
                End Try
            End SyncLock
            If n = 0 Then
                Throw AdoError.Create("Row cannot be located for " & If(deleting, "deleting", "updating") & ". Some values may have been changed since it was last read.", AdoError.DB_E_CANTFINDROW)
            End If
        End Sub

        ''' <summary>WHERE for the current row: its ID, or else every original value that can be compared.</summary>
        Private Function KeyWhere(ByVal r As RowData, ByVal cmd As SqlCommand) As String
            Dim tcols As List(Of String) = TableColumns()
            Dim idCol As Integer = ColumnIndex("ID")
            If idCol >= 0 AndAlso ContainsName(tcols, "ID") AndAlso Not IsDBNull(r.Orig(idCol)) AndAlso r.Orig(idCol) IsNot Nothing Then
                Return Quote("ID") & " = " & AddParam(cmd, r.Orig(idCol), iColumns(idCol))
            End If
            Dim parts As New List(Of String)
            For i As Integer = 0 To iColumns.Count - 1
                Dim c As ColumnInfo = iColumns(i)
                If Not ContainsName(tcols, c.Name) Then Continue For
                Select Case c.AdoType
                    Case DataTypeEnum.adLongVarBinary, DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar, DataTypeEnum.adDouble, DataTypeEnum.adSingle
                        Continue For
                End Select
                If r.Orig(i) Is Nothing OrElse IsDBNull(r.Orig(i)) Then
                    parts.Add(Quote(c.Name) & " IS NULL")
                Else
                    parts.Add(Quote(c.Name) & " = " & AddParam(cmd, r.Orig(i), c))
                End If
            Next
            If parts.Count = 0 Then
                Throw AdoError.Create("Insufficient key column information for updating or refreshing.", AdoError.E_FAIL)
            End If
            Return String.Join(" AND ", parts.ToArray())
        End Function

        Private Shared Function AddParam(ByVal cmd As SqlCommand, ByVal value As Object, ByVal c As ColumnInfo) As String
            Dim name As String = "@p" & cmd.Parameters.Count
            Dim p As SqlParameter = cmd.Parameters.AddWithValue(name, If(value Is Nothing, DBNull.Value, value))
            If (value Is Nothing OrElse IsDBNull(value)) Then
                Select Case c.AdoType
                    Case DataTypeEnum.adInteger : p.SqlDbType = SqlDbType.Int
                    Case DataTypeEnum.adVarBinary, DataTypeEnum.adLongVarBinary, DataTypeEnum.adBinary : p.SqlDbType = SqlDbType.VarBinary
                    Case DataTypeEnum.adDBTimeStamp, DataTypeEnum.adDate : p.SqlDbType = SqlDbType.DateTime
                    Case DataTypeEnum.adNumeric, DataTypeEnum.adCurrency, DataTypeEnum.adDecimal : p.SqlDbType = SqlDbType.Decimal
                    Case DataTypeEnum.adBoolean : p.SqlDbType = SqlDbType.Bit
                    Case Else : p.SqlDbType = SqlDbType.NVarChar
                End Select
            ElseIf TypeOf value Is Date Then
                p.SqlDbType = SqlDbType.DateTime
            End If
            Return name
        End Function

        Private Function ColumnIndex(ByVal name As String) As Integer
            For i As Integer = 0 To iColumns.Count - 1
                If String.Equals(iColumns(i).Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Private Shared Function ContainsName(ByVal list As List(Of String), ByVal name As String) As Boolean
            For Each n As String In list
                If String.Equals(n, name, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Private Shared Function Quote(ByVal name As String) As String
            Return "[" & name.Replace("]", "]]") & "]"
        End Function

        ''' <summary>The table the rows are written to: the first one after the query's own FROM.</summary>
        Private Function TableName() As String
            If iTable Is Nothing Then
                iTable = SqlText.SourceTable(iSource)
                If String.IsNullOrEmpty(iTable) Then
                    iTable = Nothing
                    Throw AdoError.Create("Insufficient base table information for updating or refreshing.", AdoError.E_FAIL)
                End If
            End If
            Return iTable
        End Function

        ''' <summary>Column names of the source table (read once).</summary>
        Private Function TableColumns() As List(Of String)
            If iTableColumns Is Nothing Then
                If iConn Is Nothing Then
                    Throw AdoError.Create("Operation is not allowed when the object is closed.", AdoError.adErrObjectClosed)
                End If
                Dim list As New List(Of String)
                Dim cmd As SqlCommand = WriteConn().NewCommand("SELECT * FROM " & TableName() & " WHERE 1 = 0")
                SyncLock cmd.Connection
                    Try
                        Using rd As SqlDataReader = cmd.ExecuteReader()
                            For i As Integer = 0 To rd.FieldCount - 1
                                list.Add(rd.GetName(i))
                            Next
                        End Using
                    Catch ex As Exception
                        Throw AdoError.FromException(ex, iConn.LastErrors, AdoError.DB_E_ERRORSINCOMMAND)
                    End Try
                End SyncLock
                iTableColumns = list
            End If
            Return iTableColumns
        End Function

#End Region

    End Class

    ''' <summary>The creatable class behind ADODB.Recordset (New ADODB.RecordsetClass).</summary>
    Public Class RecordsetClass
        Inherits Recordset
    End Class

End Namespace
