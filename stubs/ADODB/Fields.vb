' Stand-in for ADODB.Fields / ADODB.Field (Microsoft ActiveX Data Objects): the columns of a Recordset;
' a Field reads and writes the value of its column in the Recordset's current row.

Imports System.Globalization

Namespace ADODB

    ''' <summary>
    ''' Unlike ADO's Fields, this collection has no Append, Delete, Refresh or Update methods, so
    ''' its columns are set only by Reset.
    ''' </summary>
    Public Class Fields
        Implements IEnumerable

        Private iRs As Recordset
        Private iList As New List(Of Field)

        Friend Sub New(ByVal Rs As Recordset)
            iRs = Rs
        End Sub

        Friend Sub Reset(ByVal Columns As List(Of ColumnInfo))
            iList.Clear()
            For i As Integer = 0 To Columns.Count - 1
                iList.Add(New Field(iRs, i))
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        ''' <summary>A field by its name (no case) or by its position from 0.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim i As Integer = IndexOf(Index)
                If i < 0 Then
                    Throw AdoError.Create("Item cannot be found in the collection corresponding to the requested name or ordinal.", AdoError.adErrItemNotFound)
                End If
                Return iList(i)
            End Get
        End Property

        Friend Function IndexOf(ByVal Index As Object) As Integer
            If TypeOf Index Is Field Then Index = DirectCast(Index, Field).Name
            If TypeOf Index Is String Then
                Dim name As String = DirectCast(Index, String)
                For i As Integer = 0 To iList.Count - 1
                    If String.Equals(iList(i).Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Return -1
            End If
            If Index Is Nothing OrElse TypeOf Index Is DBNull Then Return -1
            Dim n As Integer
            Try
                n = Convert.ToInt32(Index, CultureInfo.InvariantCulture)
            Catch
                Return -1
            End Try
            If n < 0 OrElse n >= iList.Count Then Return -1
            Return n
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function

    End Class

    ''' <summary>
    ''' One column of a Recordset. Value reads and writes the current row. The field also converts to the
    ''' plain types (IConvertible) through its value, as ADO's default property did, so CStr(rs("X")) and
    ''' rs("X") &amp; "" give the value.
    ''' </summary>
    Public Class Field
        Implements IConvertible

        ''' <summary>
        ''' Unlike ADO's Field, this class has no Attributes, Properties, Status or DataFormat
        ''' members. It keeps only its Recordset and column position, and reads its name, type and
        ''' value through them.
        ''' </summary>
        Private iRs As Recordset
        Private iOrdinal As Integer

        Friend Sub New(ByVal Rs As Recordset, ByVal Ordinal As Integer)
            iRs = Rs
            iOrdinal = Ordinal
        End Sub

        Private ReadOnly Property Info() As ColumnInfo
            Get
                Return iRs.Columns(iOrdinal)
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return Info.Name
            End Get
        End Property

        Public Property Value() As Object
            Get
                Return iRs.GetValue(iOrdinal)
            End Get
            Set(ByVal Value As Object)
                iRs.SetValue(iOrdinal, Value)
            End Set
        End Property

        ''' <summary>The value as read from the server, before any change not yet written.</summary>
        Public ReadOnly Property OriginalValue() As Object
            Get
                Return iRs.GetOriginalValue(iOrdinal)
            End Get
        End Property

        Public ReadOnly Property UnderlyingValue() As Object
            Get
                ' In ADO, UnderlyingValue is the value now stored in the database, which may
                ' include changes made by others. This stub makes the same call as OriginalValue,
                ' so both properties give the same result.
                Return iRs.GetOriginalValue(iOrdinal)
            End Get
        End Property

        Public ReadOnly Property Type() As DataTypeEnum
            Get
                Return Info.AdoType
            End Get
        End Property

        Public ReadOnly Property DefinedSize() As Integer
            Get
                Return Info.DefinedSize
            End Get
        End Property

        ''' <summary>Length of the current value: characters*2 for Unicode text, bytes for binary.</summary>
        Public ReadOnly Property ActualSize() As Integer
            Get
                Dim v As Object = iRs.GetValue(iOrdinal)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return 0
                If TypeOf v Is Byte() Then Return DirectCast(v, Byte()).Length
                If TypeOf v Is String Then
                    Select Case Info.AdoType
                        Case DataTypeEnum.adChar, DataTypeEnum.adVarChar, DataTypeEnum.adLongVarChar
                            Return DirectCast(v, String).Length
                        Case Else
                            Return DirectCast(v, String).Length * 2
                    End Select
                End If
                Return Info.DefinedSize
            End Get
        End Property

        Public ReadOnly Property Precision() As Byte
            Get
                Return Info.Precision
            End Get
        End Property

        Public ReadOnly Property NumericScale() As Byte
            Get
                Return Info.Scale
            End Get
        End Property

        ''' <summary>Adds data to a binary or long text field (the whole value is kept in memory).</summary>
        Public Sub AppendChunk(ByVal Data As Object)
            ' In ADO, the first AppendChunk call on a field overwrites its existing data, and only
            ' later calls add to it. This stub appends on every call, including the first. For
            ' example, a field holding "ab" followed by AppendChunk("cd") gives "abcd" rather than
            ' "cd".
            Dim cur As Object = iRs.GetValue(iOrdinal)
            If TypeOf Data Is Byte() Then
                Dim add As Byte() = DirectCast(Data, Byte())
                Dim old As Byte() = If(TypeOf cur Is Byte(), DirectCast(cur, Byte()), New Byte() {})
                Dim all(old.Length + add.Length - 1) As Byte
                Buffer.BlockCopy(old, 0, all, 0, old.Length)
                Buffer.BlockCopy(add, 0, all, old.Length, add.Length)
                iRs.SetValue(iOrdinal, all)
            ElseIf Data Is Nothing OrElse TypeOf Data Is DBNull Then
                If cur Is Nothing OrElse TypeOf cur Is DBNull Then iRs.SetValue(iOrdinal, DBNull.Value)
            Else
                Dim s As String = If(cur Is Nothing OrElse TypeOf cur Is DBNull, "", Convert.ToString(cur, CultureInfo.CurrentCulture))
                iRs.SetValue(iOrdinal, s & Convert.ToString(Data, CultureInfo.CurrentCulture))
            End If
        End Sub

        ''' <summary>Reads the next Length bytes (or characters) of a long value; Null when none are left.</summary>
        Public Function GetChunk(ByVal Length As Integer) As Object
            Dim v As Object = iRs.GetValue(iOrdinal)
            Dim start As Integer = iRs.ChunkOffset(iOrdinal)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is Byte() Then
                Dim b As Byte() = DirectCast(v, Byte())
                If start >= b.Length Then Return DBNull.Value
                Dim n As Integer = Math.Min(Length, b.Length - start)
                Dim part(n - 1) As Byte
                Buffer.BlockCopy(b, start, part, 0, n)
                iRs.ChunkOffset(iOrdinal) = start + n
                Return part
            End If
            Dim s As String = Convert.ToString(v, CultureInfo.CurrentCulture)
            If start >= s.Length Then Return DBNull.Value
            Dim m As Integer = Math.Min(Length, s.Length - start)
            iRs.ChunkOffset(iOrdinal) = start + m
            Return s.Substring(start, m)
        End Function

        Public Overrides Function ToString() As String
            Dim v As Object = Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

#Region "Operators: through the value (late-bound code compares and counts with the field directly)"

        Public Shared Operator =(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectEqual(a.Value, b, False)
        End Operator

        Public Shared Operator =(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectEqual(a, b.Value, False)
        End Operator

        Public Shared Operator =(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectEqual(a.Value, b.Value, False)
        End Operator

        Public Shared Operator <>(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectNotEqual(a.Value, b, False)
        End Operator

        Public Shared Operator <>(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectNotEqual(a, b.Value, False)
        End Operator

        Public Shared Operator <>(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectNotEqual(a.Value, b.Value, False)
        End Operator

        Public Shared Operator <(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLess(a.Value, b, False)
        End Operator

        Public Shared Operator <(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLess(a, b.Value, False)
        End Operator

        Public Shared Operator <(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLess(a.Value, b.Value, False)
        End Operator

        Public Shared Operator >(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreater(a.Value, b, False)
        End Operator

        Public Shared Operator >(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreater(a, b.Value, False)
        End Operator

        Public Shared Operator >(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreater(a.Value, b.Value, False)
        End Operator

        Public Shared Operator <=(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLessEqual(a.Value, b, False)
        End Operator

        Public Shared Operator <=(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLessEqual(a, b.Value, False)
        End Operator

        Public Shared Operator <=(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectLessEqual(a.Value, b.Value, False)
        End Operator

        Public Shared Operator >=(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreaterEqual(a.Value, b, False)
        End Operator

        Public Shared Operator >=(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreaterEqual(a, b.Value, False)
        End Operator

        Public Shared Operator >=(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreaterEqual(a.Value, b.Value, False)
        End Operator

        Public Shared Operator +(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.AddObject(a.Value, b)
        End Operator

        Public Shared Operator +(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.AddObject(a, b.Value)
        End Operator

        Public Shared Operator +(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.AddObject(a.Value, b.Value)
        End Operator

        Public Shared Operator -(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.SubtractObject(a.Value, b)
        End Operator

        Public Shared Operator -(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.SubtractObject(a, b.Value)
        End Operator

        Public Shared Operator -(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.SubtractObject(a.Value, b.Value)
        End Operator

        Public Shared Operator *(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(a.Value, b)
        End Operator

        Public Shared Operator *(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(a, b.Value)
        End Operator

        Public Shared Operator *(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(a.Value, b.Value)
        End Operator

        Public Shared Operator /(ByVal a As Field, ByVal b As Object) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.DivideObject(a.Value, b)
        End Operator

        Public Shared Operator /(ByVal a As Object, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.DivideObject(a, b.Value)
        End Operator

        Public Shared Operator /(ByVal a As Field, ByVal b As Field) As Object
            Return Microsoft.VisualBasic.CompilerServices.Operators.DivideObject(a.Value, b.Value)
        End Operator

#End Region

#Region "IConvertible: through the value"

        Private Function Conv() As IConvertible
            Dim v As Object = Value
            Dim c As IConvertible = TryCast(v, IConvertible)
            If c Is Nothing Then
                If v Is Nothing Then Return DBNull.Value
                Throw New InvalidCastException("Field '" & Name & "' holds a value of type " & v.GetType().Name & ".")
            End If
            Return c
        End Function

        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Dim v As Object = Value
            If v Is Nothing Then Return TypeCode.DBNull
            If TypeOf v Is IConvertible Then Return DirectCast(v, IConvertible).GetTypeCode()
            Return TypeCode.Object
        End Function

        Public Function ToBoolean(ByVal provider As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Conv().ToBoolean(provider)
        End Function

        Public Function ToByte(ByVal provider As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Conv().ToByte(provider)
        End Function

        Public Function ToChar(ByVal provider As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Conv().ToChar(provider)
        End Function

        Public Function ToDateTime(ByVal provider As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Conv().ToDateTime(provider)
        End Function

        Public Function ToDecimal(ByVal provider As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Conv().ToDecimal(provider)
        End Function

        Public Function ToDouble(ByVal provider As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Conv().ToDouble(provider)
        End Function

        Public Function ToInt16(ByVal provider As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Conv().ToInt16(provider)
        End Function

        Public Function ToInt32(ByVal provider As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Conv().ToInt32(provider)
        End Function

        Public Function ToInt64(ByVal provider As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Conv().ToInt64(provider)
        End Function

        Public Function ToSByte(ByVal provider As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Conv().ToSByte(provider)
        End Function

        Public Function ToSingle(ByVal provider As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Conv().ToSingle(provider)
        End Function

        Public Overloads Function ToString(ByVal provider As IFormatProvider) As String Implements IConvertible.ToString
            Return Conv().ToString(provider)
        End Function

        Public Function ToType(ByVal conversionType As Type, ByVal provider As IFormatProvider) As Object Implements IConvertible.ToType
            Return Conv().ToType(conversionType, provider)
        End Function

        Public Function ToUInt16(ByVal provider As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Conv().ToUInt16(provider)
        End Function

        Public Function ToUInt32(ByVal provider As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Conv().ToUInt32(provider)
        End Function

        Public Function ToUInt64(ByVal provider As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Conv().ToUInt64(provider)
        End Function

#End Region

    End Class

    ''' <summary>What a Recordset knows of one of its columns.</summary>
    Friend Class ColumnInfo
        Public Name As String
        Public DataType As System.Type
        Public AdoType As DataTypeEnum
        Public DefinedSize As Integer
        Public Precision As Byte
        Public Scale As Byte
    End Class

End Namespace
