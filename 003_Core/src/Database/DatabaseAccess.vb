' Used by its callers: code in Core's root and most namespaces writes Database.Connection,
' Database.Close, Database.NewID, Database.cSQLnum... Outside Core.NETCore the name Database
' means this namespace (it holds RecordControl), so its members are the data-access helpers of
' Core.NETCore.Database, handed on unchanged.
Imports System.Data.SqlClient

Namespace Database
    ''' <summary>
    ''' Every member here is a one-line pass-through with the same name, parameters and result as
    ''' its target in Core.NETCore.Database, so overloads are chosen here first and then once more
    ''' at the target.
    ''' </summary>
    Public Module DatabaseAccess

        Public ReadOnly Property Connection() As SqlConnection
            Get
                ' Global anchors the name at the root namespace, so the call binds to
                ' Core.NETCore.Database and never back to this module's own Connection, which
                ' would recurse.
                Return Global.Core.NETCore.Database.Connection
            End Get
        End Property

        ''' <summary>
        ''' Attempt is handed over untouched, and what it changes is decided by the target property.
        ''' </summary>
        Public ReadOnly Property Connection(ByVal Attempt As Integer) As SqlConnection
            Get
                Return Global.Core.NETCore.Database.Connection(Attempt)
            End Get
        End Property

        Public ReadOnly Property ConnectionFiles() As SqlConnection
            Get
                Return Global.Core.NETCore.Database.ConnectionFiles
            End Get
        End Property

        ''' <summary>
        ''' The table name is forwarded as given, and the number comes from the target rather than
        ''' from this module.
        ''' </summary>
        Public Function NewID(ByVal Table As String) As Integer
            Return Global.Core.NETCore.Database.NewID(Table)
        End Function

        Public Function NewIDFiles(ByVal Table As String) As Integer
            Return Global.Core.NETCore.Database.NewIDFiles(Table)
        End Function

        ''' <summary>
        ''' The three Close overloads mirror the target's, and the choice is made on the argument
        ''' types, so a reader and command pair picks this one.
        ''' </summary>
        Public Sub Close(ByVal rd As SqlDataReader, ByVal cm As SqlCommand)
            Global.Core.NETCore.Database.Close(rd, cm)
        End Sub

        Public Sub Close(ByVal cm As SqlCommand)
            Global.Core.NETCore.Database.Close(cm)
        End Sub

        Public Sub Close(ByVal da As SqlDataAdapter)
            Global.Core.NETCore.Database.Close(da)
        End Sub

        ''' <summary>
        ''' Without RoundDigits, the target's one-argument cSQLnum runs, not the two-argument
        ''' overload.
        ''' </summary>
        Public Function cSQLnum(ByVal num As Double) As String
            Return Global.Core.NETCore.Database.cSQLnum(num)
        End Function

        Public Function cSQLnum(ByVal num As Double, ByVal RoundDigits As Integer) As String
            Return Global.Core.NETCore.Database.cSQLnum(num, RoundDigits)
        End Function

        Public Function cSQLDat(ByVal d As Object) As String
            Return Global.Core.NETCore.Database.cSQLDat(d)
        End Function

        Public Function cStringDate(ByVal d As Object, ByVal NullText As String) As String
            Return Global.Core.NETCore.Database.cStringDate(d, NullText)
        End Function

        Public Function cStringDate(ByVal d As Object, ByVal Format As String, ByVal NullText As String) As String
            Return Global.Core.NETCore.Database.cStringDate(d, Format, NullText)
        End Function

        Public Function cSysnum(ByVal num As String) As Double
            Return Global.Core.NETCore.Database.cSysnum(num)
        End Function

        ''' <summary>
        ''' Each CorrectSQLString overload calls the target overload with the same number of
        ''' arguments, so MaxLen and ExtractUnsupportedChars, when left out, are whatever the
        ''' target's shorter overloads use.
        ''' </summary>
        Public Function CorrectSQLString(ByVal s As String) As String
            Return Global.Core.NETCore.Database.CorrectSQLString(s)
        End Function

        Public Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer) As String
            Return Global.Core.NETCore.Database.CorrectSQLString(s, MaxLen)
        End Function

        Public Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer, ByVal ExtractUnsupportedChars As Boolean) As String
            Return Global.Core.NETCore.Database.CorrectSQLString(s, MaxLen, ExtractUnsupportedChars)
        End Function

        Public Function cConvertFindField(ByVal Field As String) As String
            Return Global.Core.NETCore.Database.cConvertFindField(Field)
        End Function

        ''' <summary>
        ''' isSQLErr and SQLErrToText take the error as text, not as an exception object.
        ''' </summary>
        Public Function isSQLErr(ByVal err As String) As Boolean
            Return Global.Core.NETCore.Database.isSQLErr(err)
        End Function

        Public Function SQLErrToText(ByVal err As String) As String
            Return Global.Core.NETCore.Database.SQLErrToText(err)
        End Function

    End Module
End Namespace
