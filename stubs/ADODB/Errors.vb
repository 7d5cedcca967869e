' Stand-in for ADODB.Errors / ADODB.Error (Microsoft ActiveX Data Objects) and for the way ADO raises
' its errors: a COMException whose HRESULT is ADO's number and whose Message is the server's text,
' so Err.Number and Err.Description read as they did with ADO.

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Namespace ADODB

    Public Class [Error]
        Private iNumber As Integer
        Private iDescription As String
        Private iNativeError As Integer
        Private iSQLState As String

        Friend Sub New(ByVal Number As Integer, ByVal Description As String, ByVal NativeError As Integer, ByVal SQLState As String)
            iNumber = Number
            iDescription = Description
            iNativeError = NativeError
            iSQLState = SQLState
        End Sub

        Public ReadOnly Property Number() As Integer
            Get
                Return iNumber
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property

        Public ReadOnly Property NativeError() As Integer
            Get
                Return iNativeError
            End Get
        End Property

        Public ReadOnly Property SQLState() As String
            Get
                Return iSQLState
            End Get
        End Property

        Public ReadOnly Property Source() As String
            Get
                Return "Microsoft OLE DB Provider for SQL Server"
            End Get
        End Property
    End Class

    Public Class Errors
        Implements IEnumerable

        Private iList As New List(Of [Error])

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As [Error]
            Get
                Return iList(CInt(Index))
            End Get
        End Property

        Public Sub Clear()
            iList.Clear()
        End Sub

        Friend Sub Add(ByVal e As [Error])
            iList.Add(e)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function
    End Class

    ''' <summary>Builds the exceptions ADO would raise.</summary>
    Friend NotInheritable Class AdoError

        Public Const E_FAIL As Integer = &H80004005
        Public Const DB_E_ERRORSINCOMMAND As Integer = &H80040E14
        Public Const DB_E_NOTABLE As Integer = &H80040E37
        Public Const DB_E_INTEGRITYVIOLATION As Integer = &H80040E2F
        Public Const DB_E_CANTCONVERTVALUE As Integer = &H80040E07
        Public Const DB_E_ERRORSOCCURRED As Integer = &H80040E21
        Public Const DB_E_CANTFINDROW As Integer = &H80040E38
        Public Const XACT_E_NOTRANSACTION As Integer = &H8004D00E
        ''' <summary>3021: Either BOF or EOF is True, or the current record has been deleted.</summary>
        Public Const adErrNoCurrentRecord As Integer = &H800A0BCD
        ''' <summary>3265: Item cannot be found in the collection.</summary>
        Public Const adErrItemNotFound As Integer = &H800A0CC1
        ''' <summary>3704: Operation is not allowed when the object is closed.</summary>
        Public Const adErrObjectClosed As Integer = &H800A0E78
        ''' <summary>3705: Operation is not allowed when the object is open.</summary>
        Public Const adErrObjectOpen As Integer = &H800A0E79
        ''' <summary>3219: Operation is not allowed in this context.</summary>
        Public Const adErrIllegalOperation As Integer = &H800A0C93
        ''' <summary>3251: Current Recordset does not support updating.</summary>
        Public Const adErrFeatureNotAvailable As Integer = &H800A0CB3
        ''' <summary>3001: Arguments are of the wrong type, out of range, or in conflict.</summary>
        Public Const adErrInvalidArgument As Integer = &H800A0BB9

        Private Sub New()
        End Sub

        Public Shared Function Create(ByVal Message As String, ByVal HResult As Integer) As COMException
            Return New AdoException(Message, HResult, Nothing)
        End Function

        ''' <summary>Maps a SqlClient (or other) failure to ADO's number, keeping the server's text.</summary>
        Public Shared Function FromException(ByVal ex As Exception, ByVal Errs As Errors, ByVal DefaultHResult As Integer) As COMException
            If TypeOf ex Is COMException Then Return DirectCast(ex, COMException)
            Dim hr As Integer = DefaultHResult
            Dim sx As SqlException = TryCast(ex, SqlException)
            If Errs IsNot Nothing Then Errs.Clear()
            If sx IsNot Nothing Then
                Select Case sx.Number
                    Case 208
                        hr = DB_E_NOTABLE
                    Case 2627, 2601, 547, 515
                        hr = DB_E_INTEGRITYVIOLATION
                    Case 245, 8114, 241, 242
                        hr = DB_E_CANTCONVERTVALUE
                    Case Else
                        If sx.Class >= 20 OrElse sx.Number = 18456 OrElse sx.Number = 4060 OrElse sx.Number <= 0 Then hr = E_FAIL
                End Select
                If Errs IsNot Nothing Then
                    For Each e As SqlError In sx.Errors
                        Errs.Add(New [Error](hr, e.Message, e.Number, CStr(e.State)))
                    Next
                End If
            ElseIf Errs IsNot Nothing Then
                Errs.Add(New [Error](hr, ex.Message, 0, ""))
            End If
            Dim text As String = ex.Message
            If sx IsNot Nothing AndAlso sx.Errors.Count > 0 Then
                ' the server's messages, each once
                Dim parts As New List(Of String)
                For Each e As SqlError In sx.Errors
                    If Not parts.Contains(e.Message) Then parts.Add(e.Message)
                Next
                text = String.Join(vbCrLf, parts.ToArray())
            End If
            Return New AdoException(text, hr, ex)
        End Function

    End Class

    ''' <summary>The exception ADO's failures surface as (a COMException carrying ADO's HRESULT).</summary>
    Public Class AdoException
        Inherits COMException

        Public Sub New(ByVal Message As String, ByVal HResult As Integer, ByVal Inner As Exception)
            MyBase.New(Message, Inner)
            Me.HResult = HResult
        End Sub
    End Class

End Namespace
