' Stand-in for ADODB.Command / ADODB.CommandClass, ADODB.Parameters and ADODB.Parameter (Microsoft
' ActiveX Data Objects): the command runs through System.Data.SqlClient; ADO's "?" markers take the
' appended parameters in order.

Imports System.Data.SqlClient
Imports System.Globalization

Namespace ADODB

    ''' <summary>
    ''' Runs only through the SqlConnection behind its Connection and has no Cancel, State,
    ''' NamedParameters or Properties, unlike the ADO Command.
    ''' </summary>
    Public Class Command

        Private iConn As Connection
        Private iText As String = ""
        Private iType As CommandTypeEnum = CommandTypeEnum.adCmdUnknown
        Private iTimeout As Integer = 30
        Private iParameters As New Parameters
        Private iPrepared As Boolean
        Private iName As String = ""

        Public Property ActiveConnection() As Object
            Get
                Return iConn
            End Get
            Set(ByVal Value As Object)
                If Value Is Nothing OrElse TypeOf Value Is DBNull Then
                    iConn = Nothing
                ElseIf TypeOf Value Is Connection Then
                    iConn = DirectCast(Value, Connection)
                    ' Takes the connection's CommandTimeout, unlike ADO, where a Command keeps its
                    ' own timeout of 30 seconds whatever the connection's is.
                    iTimeout = iConn.CommandTimeout
                ElseIf TypeOf Value Is String Then
                    Dim c As New Connection
                    c.Open(DirectCast(Value, String))
                    iConn = c
                Else
                    Throw AdoError.Create("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.", AdoError.adErrInvalidArgument)
                End If
            End Set
        End Property

        Friend ReadOnly Property ActiveConnectionObject() As Connection
            Get
                Return iConn
            End Get
        End Property

        Public Property CommandText() As String
            Get
                Return iText
            End Get
            Set(ByVal Value As String)
                iText = If(Value, "")
            End Set
        End Property

        Public Property CommandType() As CommandTypeEnum
            Get
                Return iType
            End Get
            Set(ByVal Value As CommandTypeEnum)
                iType = Value
            End Set
        End Property

        Public Property CommandTimeout() As Integer
            Get
                Return iTimeout
            End Get
            Set(ByVal Value As Integer)
                iTimeout = Value
            End Set
        End Property

        ''' <summary>
        ''' Only stored: nothing is prepared on the server, unlike ADO, where a prepared command is
        ''' compiled before its first run.
        ''' </summary>
        Public Property Prepared() As Boolean
            Get
                Return iPrepared
            End Get
            Set(ByVal Value As Boolean)
                iPrepared = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return iName
            End Get
            Set(ByVal Value As String)
                iName = If(Value, "")
            End Set
        End Property

        Public ReadOnly Property Parameters() As Parameters
            Get
                Return iParameters
            End Get
        End Property

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Dim p As New Parameter
            p.Name = Name
            p.Type = Type
            p.Direction = Direction
            p.Size = Size
            p.Value = Value
            Return p
        End Function

        ''' <summary>
        ''' Runs the command: an open Recordset when it gives rows (else a closed one), the count of changed
        ''' rows in RecordsAffected. Parameters (an array) gives the input values for this run.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            If Parameters IsNot Nothing AndAlso TypeOf Parameters Is Array Then
                Dim a As Array = DirectCast(Parameters, Array)
                For i As Integer = 0 To Math.Min(a.Length, iParameters.Count) - 1
                    iParameters(i).Value = a.GetValue(i)
                Next
            End If
            Dim cmd As SqlCommand = BuildSqlCommand(Options)
            Dim rs As New Recordset
            Dim n As Integer = rs.LoadFrom(cmd, iConn, iText, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly, Me)
            RecordsAffected = n
            ReadOutputs(cmd)
            Return rs
        End Function

        Private Sub ReadOutputs(ByVal cmd As SqlCommand)
            For Each sp As SqlParameter In cmd.Parameters
                If sp.Direction = ParameterDirection.Input Then Continue For
                Dim p As Parameter = iParameters.Find(sp.ParameterName.TrimStart("@"c))
                If p IsNot Nothing Then p.Value = sp.Value
            Next
        End Sub

        ''' <summary>The SqlCommand for the current text and parameter values.</summary>
        Friend Function BuildSqlCommand(Optional ByVal Options As Integer = -1) As SqlCommand
            If iConn Is Nothing Then
                Throw AdoError.Create("The connection cannot be used to perform this operation. It is either closed or invalid in this context.", AdoError.adErrIllegalOperation)
            End If
            If String.IsNullOrEmpty(iText) Then
                Throw AdoError.Create("Command text was not set for the command object.", AdoError.E_FAIL)
            End If
            Dim cmd As SqlCommand = iConn.NewCommand(iText)
            cmd.CommandTimeout = Math.Max(0, iTimeout)
            Dim kind As Integer = If(Options <> -1 AndAlso (Options And &HFFFF) <> 0, Options And &HFFFF, iType)
            If kind = CommandTypeEnum.adCmdStoredProc Then
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                For i As Integer = 0 To iParameters.Count - 1
                    Dim p As Parameter = iParameters(i)
                    If p.Direction = ParameterDirectionEnum.adParamReturnValue Then
                        cmd.Parameters.Add(p.ToSql("@RETURN_VALUE"))
                    Else
                        cmd.Parameters.Add(p.ToSql("@" & p.Name.TrimStart("@"c)))
                    End If
                Next
                Return cmd
            End If
            If kind = CommandTypeEnum.adCmdTable OrElse kind = CommandTypeEnum.adCmdTableDirect Then
                cmd.CommandText = "SELECT * FROM " & iText
                Return cmd
            End If
            Dim count As Integer
            Dim text As String = SqlText.NumberMarkers(iText, count)
            If count > 0 Then
                If count > iParameters.Count Then
                    Throw AdoError.Create("No value given for one or more required parameters.", AdoError.DB_E_ERRORSINCOMMAND)
                End If
                cmd.CommandText = text
                For i As Integer = 0 To count - 1
                    cmd.Parameters.Add(iParameters(i).ToSql("@P" & (i + 1)))
                Next
            Else
                ' Without ? markers, each appended parameter whose @name occurs in the text is
                ' bound by name, unlike ADO, which binds parameters only by position to ? markers.
                For i As Integer = 0 To iParameters.Count - 1
                    Dim nm As String = iParameters(i).Name
                    If String.IsNullOrEmpty(nm) Then Continue For
                    If Not nm.StartsWith("@") Then nm = "@" & nm
                    If iText.IndexOf(nm, StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.Add(iParameters(i).ToSql(nm))
                Next
            End If
            Return cmd
        End Function

    End Class

    ''' <summary>The creatable class behind ADODB.Command (New ADODB.CommandClass).</summary>
    Public Class CommandClass
        Inherits Command
    End Class

    Public Class Parameters
        Implements IEnumerable

        Private iList As New List(Of Parameter)

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Parameter
            Get
                If TypeOf Index Is String Then
                    Dim p As Parameter = Find(DirectCast(Index, String).TrimStart("@"c))
                    If p Is Nothing Then
                        Throw AdoError.Create("Item cannot be found in the collection corresponding to the requested name or ordinal.", AdoError.adErrItemNotFound)
                    End If
                    Return p
                End If
                Dim i As Integer = Convert.ToInt32(Index, CultureInfo.InvariantCulture)
                If i < 0 OrElse i >= iList.Count Then
                    Throw AdoError.Create("Item cannot be found in the collection corresponding to the requested name or ordinal.", AdoError.adErrItemNotFound)
                End If
                Return iList(i)
            End Get
        End Property

        Friend Function Find(ByVal Name As String) As Parameter
            For Each p As Parameter In iList
                If String.Equals(If(p.Name, "").TrimStart("@"c), Name, StringComparison.OrdinalIgnoreCase) Then Return p
            Next
            Return Nothing
        End Function

        Public Sub Append(ByVal [Object] As Object)
            Dim p As Parameter = TryCast([Object], Parameter)
            If p Is Nothing Then
                Throw AdoError.Create("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.", AdoError.adErrInvalidArgument)
            End If
            iList.Add(p)
        End Sub

        Public Sub Delete(ByVal Index As Object)
            iList.Remove(Item(Index))
        End Sub

        ''' <summary>
        ''' Does nothing, unlike ADO, where Refresh asks the provider for the command's parameters
        ''' and fills the collection.
        ''' </summary>
        Public Sub Refresh()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function

    End Class

    Public Class Parameter

        Public Property Name As String = ""
        Public Property Type As DataTypeEnum = DataTypeEnum.adEmpty
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
        ''' <summary>
        ''' Precision and NumericScale are kept but never passed on by ToSql, unlike ADO, where they
        ''' set a decimal parameter's precision and scale.
        ''' </summary>
        Public Property Precision As Byte
        Public Property NumericScale As Byte

        ''' <summary>The SqlParameter for this value, typed after the ADO type.</summary>
        Friend Function ToSql(ByVal SqlName As String) As SqlParameter
            Dim v As Object = Value
            If v Is Nothing Then v = DBNull.Value
            Dim p As New SqlParameter(SqlName, v)
            Dim t As SqlDbType
            If TryMapType(Type, t) Then
                p.SqlDbType = t
                If Not IsDBNull(v) Then
                    Try
                        p.Value = ConvertValue(v, t)
                    Catch ex As Exception
                        Throw New AdoException("Application uses a value of the wrong type for the current operation. (" & Name & ": " & ex.Message & ")", AdoError.DB_E_CANTCONVERTVALUE, ex)
                    End Try
                End If
            End If
            If Size > 0 AndAlso (t = SqlDbType.NVarChar OrElse t = SqlDbType.VarChar OrElse t = SqlDbType.NChar OrElse t = SqlDbType.Char OrElse t = SqlDbType.VarBinary) Then
                Dim len As Integer = 0
                If TypeOf p.Value Is String Then len = DirectCast(p.Value, String).Length
                If TypeOf p.Value Is Byte() Then len = DirectCast(p.Value, Byte()).Length
                p.Size = Math.Max(Size, len)
            End If
            Select Case Direction
                Case ParameterDirectionEnum.adParamOutput : p.Direction = ParameterDirection.Output
                Case ParameterDirectionEnum.adParamInputOutput : p.Direction = ParameterDirection.InputOutput
                Case ParameterDirectionEnum.adParamReturnValue : p.Direction = ParameterDirection.ReturnValue
                Case Else : p.Direction = ParameterDirection.Input
            End Select
            Return p
        End Function

        Private Shared Function ConvertValue(ByVal v As Object, ByVal t As SqlDbType) As Object
            Select Case t
                Case SqlDbType.Int : Return Convert.ToInt32(v, CultureInfo.CurrentCulture)
                Case SqlDbType.SmallInt : Return Convert.ToInt16(v, CultureInfo.CurrentCulture)
                Case SqlDbType.TinyInt : Return Convert.ToByte(v, CultureInfo.CurrentCulture)
                Case SqlDbType.BigInt : Return Convert.ToInt64(v, CultureInfo.CurrentCulture)
                Case SqlDbType.Bit : Return Convert.ToBoolean(v, CultureInfo.CurrentCulture)
                Case SqlDbType.Float : Return Convert.ToDouble(v, CultureInfo.CurrentCulture)
                Case SqlDbType.Real : Return Convert.ToSingle(v, CultureInfo.CurrentCulture)
                Case SqlDbType.Decimal, SqlDbType.Money : Return Convert.ToDecimal(v, CultureInfo.CurrentCulture)
                Case SqlDbType.DateTime : Return Convert.ToDateTime(v, CultureInfo.CurrentCulture)
                Case SqlDbType.NVarChar, SqlDbType.VarChar, SqlDbType.NChar, SqlDbType.Char, SqlDbType.NText, SqlDbType.Text
                    Return Convert.ToString(v, CultureInfo.CurrentCulture)
            End Select
            Return v
        End Function

        Private Shared Function TryMapType(ByVal a As DataTypeEnum, ByRef t As SqlDbType) As Boolean
            Select Case a
                Case DataTypeEnum.adInteger : t = SqlDbType.Int
                Case DataTypeEnum.adSmallInt : t = SqlDbType.SmallInt
                Case DataTypeEnum.adTinyInt, DataTypeEnum.adUnsignedTinyInt : t = SqlDbType.TinyInt
                Case DataTypeEnum.adBigInt : t = SqlDbType.BigInt
                Case DataTypeEnum.adBoolean : t = SqlDbType.Bit
                Case DataTypeEnum.adDouble : t = SqlDbType.Float
                Case DataTypeEnum.adSingle : t = SqlDbType.Real
                Case DataTypeEnum.adCurrency : t = SqlDbType.Money
                Case DataTypeEnum.adDecimal, DataTypeEnum.adNumeric : t = SqlDbType.Decimal
                Case DataTypeEnum.adDate, DataTypeEnum.adDBDate, DataTypeEnum.adDBTimeStamp : t = SqlDbType.DateTime
                Case DataTypeEnum.adVarWChar, DataTypeEnum.adBSTR : t = SqlDbType.NVarChar
                Case DataTypeEnum.adWChar : t = SqlDbType.NChar
                Case DataTypeEnum.adVarChar : t = SqlDbType.VarChar
                Case DataTypeEnum.adChar : t = SqlDbType.Char
                Case DataTypeEnum.adLongVarWChar : t = SqlDbType.NText
                Case DataTypeEnum.adLongVarChar : t = SqlDbType.Text
                Case DataTypeEnum.adBinary, DataTypeEnum.adVarBinary, DataTypeEnum.adLongVarBinary : t = SqlDbType.VarBinary
                Case DataTypeEnum.adGUID : t = SqlDbType.UniqueIdentifier
                Case Else
                    t = SqlDbType.Variant
                    Return False
            End Select
            Return True
        End Function

    End Class

End Namespace
