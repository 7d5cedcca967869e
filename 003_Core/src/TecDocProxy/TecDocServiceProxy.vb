' Holds the completion data for asynchronous web-service calls. Each class keeps the object array
' passed to its Friend constructor and exposes the first element, cast to one response type,
' through Result. The base AsyncCompletedEventArgs stores the error, the cancellation flag and the
' caller's user state. Result calls RaiseExceptionIfNecessary before it indexes the array, so
' reading it after a failed or cancelled call throws instead of returning a value. Code in this
' assembly builds each instance from the raw results, and a completion handler reads Result.
' Several classes differ only in name and share a response type.
Namespace TecDocProxy

    ''' <summary>
    ''' Wraps the completion of a call whose payload is a CriteriaFilterArticlesByValuesResponse.
    ''' The Single and StringList classes further down expose the same type, so one handler body can
    ''' serve all three.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Keeps the raw payload array exactly as it was passed in. Only element 0 is ever read, so
        ''' any further elements are ignored. For example, a two-element array yields its first
        ''' entry.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend scope means only code inside this assembly can create these args. Consumers
        ''' receive them in a completion event but cannot construct them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor call to be the first statement. It records Error,
            ' Cancelled and UserState, which RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            ' The Me qualifier is needed because the parameter has the same name as the field.
            ' Without it, the parameter would be assigned to itself and the field would stay
            ' Nothing.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesResponse
            Get
                ' Checks Error before Cancelled. If Error is set, it throws
                ' TargetInvocationException with Error as InnerException. Otherwise a true
                ' Cancelled throws InvalidOperationException. Either way, no payload is returned
                ' from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary()
                ' For a reference type, CType throws InvalidCastException when element 0 is some
                ' other type. A Nothing element simply yields Nothing.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries the CriteriaFilterArticlesByValuesIntervalResponse payload. The IntervalSingle and
    ''' IntervalStringList classes below expose this same type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesIntervalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference, not a copy. The creator and this object share one array,
            ' so a later change to element 0 by the creator changes what Result returns.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesIntervalResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Result is recomputed on every read. The check and the cast run again each time,
                ' so reading it twice after a failure throws twice.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesIntervalResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same shape as the Interval args above and returns the same response type. Only the
    ''' class name tells the two completions apart.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesIntervalSingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesIntervalResponse
            Get
                ' Reading Result on a cancelled call throws even when the results array is filled,
                ' because this check runs before any indexing.
                Me.RaiseExceptionIfNecessary()
                ' If the array passed in is empty, its upper bound is -1 and results(0) throws
                ' IndexOutOfRangeException. A Nothing array throws NullReferenceException instead.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesIntervalResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completes the IntervalStringList call. Its payload type matches the two Interval classes
    ''' above, so all three can feed one routine that takes
    ''' CriteriaFilterArticlesByValuesIntervalResponse.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesIntervalStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesIntervalResponse
            Get
                ' Only Result is guarded; UserState, Error and Cancelled stay readable without
                ' this check. A handler can therefore inspect Error first and skip Result to avoid
                ' the throw.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesIntervalResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Payload is CriteriaFilterArticlesByValuesNumericResponse, shared with the NumericSingle and
    ''' NumericStringList classes that follow.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesNumericCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Takes the finished results array, the error, the cancel flag and the caller state in one
        ''' call. Nothing is validated here, so a bad array only shows up when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesNumericResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: given New Object() {r}, where r is of this response type, and no error,
                ' Result returns r itself rather than a copy.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesNumericResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Second of the three Numeric completions. It differs from the plain Numeric args only by
    ''' name.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesNumericSingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Result can reach the cast only when exception is Nothing and cancelled is False. Any
            ' other combination makes Result throw.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesNumericResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' If the creator stored something else in slot 0, such as a string, the
                ' InvalidCastException appears when Result is read, not at construction.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesNumericResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Closes the Numeric trio. A handler written for CriteriaFilterArticlesByValuesNumericResponse
    ''' works here unchanged.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesNumericStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Remains the same array instance for the life of the object, because only the constructor
        ''' assigns it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesNumericResponse
            Get
                ' DebuggerStepThrough on the class makes the debugger step over this getter. An
                ' exception raised here therefore first shows in the handler that read Result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesNumericResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant of the ByValues completion. Its Result has the same type as the plain
    ''' ByValues args at the top.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesSingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesResponse
            Get
                ' If both an error and a cancellation were recorded, the error takes precedence
                ' and the thrown TargetInvocationException wraps it.
                Me.RaiseExceptionIfNecessary()
                ' Only index 0 is used. A payload placed at index 1 can never be reached through
                ' this class.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Third class exposing CriteriaFilterArticlesByValuesResponse, after the plain and Single
    ''' ByValues args.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCriteriaFilterArticlesByValuesStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Declared as Object so that one array shape can carry any response. The strong typing
        ''' happens only in Result.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CriteriaFilterArticlesByValuesResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns Nothing, without throwing, when slot 0 holds Nothing. Handlers of this
                ' payload should test for Nothing before using it.
                Return CType(Me.results(0), CriteriaFilterArticlesByValuesResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' No other class here uses CsgDocumentDataByArticleId2Response as its Result type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCsgDocumentDataByArticleId2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CsgDocumentDataByArticleId2Response
            Get
                ' On an error completion, the original exception is available both as
                ' InnerException of the exception thrown here and directly through the Error
                ' property.
                Me.RaiseExceptionIfNecessary()
                ' Worked case: with results = {Nothing}, Error = Nothing and Cancelled = False,
                ' Result is Nothing and no exception is thrown.
                Return CType(Me.results(0), CsgDocumentDataByArticleId2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delivers CsgDocumentsByArticleIdResponse. Despite the similar name, this type differs from
    ''' the Id2 document-data type above, and the two are not interchangeable.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getCsgDocumentsByArticleIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CsgDocumentsByArticleIdResponse
            Get
                ' Any exception thrown here leaves the Result getter directly. Reading code must
                ' either check Error and Cancelled first or catch it.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CsgDocumentsByArticleIdResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result type is ArticlesByIds2Response, although the class name starts with
    ''' getDirectArticles. The Single and StringList classes below return the same type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getDirectArticlesByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field and the base state are set only here and never reassigned, so the values
            ' Result sees stay fixed for the object's life.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), ArticlesByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant of the ArticlesByIds2 completion, with the same Result type as the class
    ''' above.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getDirectArticlesByIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: for results = {a, b}, where both are ArticlesByIds2Response objects,
                ' Result returns a and b is unreachable.
                Return CType(Me.results(0), ArticlesByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StringList variant sharing ArticlesByIds2Response with the two preceding classes.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getDirectArticlesByIds2StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                ' A cancelled call throws InvalidOperationException here, which tells it apart
                ' from a failed call's TargetInvocationException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), ArticlesByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Its Result type, EngineIdsByTecDocEngineNoResponse, is used by no other class in this
    ''' namespace.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getEngineIdsByTecDocEngineNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EngineIdsByTecDocEngineNoResponse
            Get
                ' The guard makes Result all-or-nothing: either the call succeeded and slot 0 is
                ' cast, or an exception is raised.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), EngineIdsByTecDocEngineNoResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Wraps a FuelTypesResponse. No sibling class shares this type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getFuelTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FuelTypesResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' If slot 0 holds a FuelTypesResponse, that object is returned as is. Any other
                ' non-Nothing object raises InvalidCastException.
                Return CType(Me.results(0), FuelTypesResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' First of three classes returning GenericArticlesByManufacturer4Response. The 5 and 6
    ''' response types further down are distinct and cannot be cast into this one.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer4Response
            Get
                ' Runs before the array access, so a failed call that left results as Nothing
                ' throws the wrapped error rather than a NullReferenceException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GenericArticlesByManufacturer4Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant with the same GenericArticlesByManufacturer4Response payload as the class
    ''' above.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer4SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer4Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' The value comes straight from the stored array; the class adds no conversion
                ' beyond the cast.
                Return CType(Me.results(0), GenericArticlesByManufacturer4Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StringList variant, third class typed to GenericArticlesByManufacturer4Response.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer4StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' After this assignment, replacing the creator's whole array variable does not affect
            ' this object. Only changing elements of the shared array does.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer4Response
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GenericArticlesByManufacturer4Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result type GenericArticlesByManufacturer5Response is shared only with the Single class that
    ''' follows.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer5CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer5Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Casting to the 5 type means a 4 or 6 response object stored here would fail with
                ' InvalidCastException.
                Return CType(Me.results(0), GenericArticlesByManufacturer5Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant of the manufacturer-5 completion. No StringList counterpart is declared for
    ''' this type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer5SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer5Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: results = {m}, with m a GenericArticlesByManufacturer5Response and the
                ' call neither failed nor cancelled, returns m.
                Return CType(Me.results(0), GenericArticlesByManufacturer5Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' First of three classes typed to GenericArticlesByManufacturer6Response, alongside the Single
    ''' and StringList variants below.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer6CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer6Response
            Get
                ' A thrown exception leaves the args unchanged, so Error and UserState can still
                ' be read after catching it.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GenericArticlesByManufacturer6Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant sharing GenericArticlesByManufacturer6Response.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer6SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer6Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each read performs a fresh cast; callers that need the value repeatedly can
                ' store it in a local variable once.
                Return CType(Me.results(0), GenericArticlesByManufacturer6Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StringList variant, the last class returning GenericArticlesByManufacturer6Response.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getGenericArticlesByManufacturer6StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GenericArticlesByManufacturer6Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Reaching this line means Error was Nothing and Cancelled was False when the
                ' check ran.
                Return CType(Me.results(0), GenericArticlesByManufacturer6Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Wraps KeyValuesForTraderModeResponse, a type used by no other class here.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getKeyValuesForTraderModeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As KeyValuesForTraderModeResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' A results array of length zero makes this line throw IndexOutOfRangeException
                ' even on a successful call.
                Return CType(Me.results(0), KeyValuesForTraderModeResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Wraps a LanguagesResponse. No sibling class shares this type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getLanguagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As LanguagesResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in slot 0 is passed through as Nothing, so an empty answer cannot be
                ' told apart from a missing one here.
                Return CType(Me.results(0), LanguagesResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The Result type is ChildNodesAllLinkingTarget2Response, whose name has no "Linked" prefix
    ''' and adds a 2. Handlers must use that type, not one derived from the class name.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getLinkedChildNodesAllLinkingTargetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ChildNodesAllLinkingTarget2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Any type mismatch between slot 0 and ChildNodesAllLinkingTarget2Response
                ' surfaces here as InvalidCastException.
                Return CType(Me.results(0), ChildNodesAllLinkingTarget2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns ChildNodesAllLinkingTargetShortCut2Response, separate from the plain ChildNodes type
    ''' in the previous class.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getLinkedChildNodesAllLinkingTargetShortCutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ChildNodesAllLinkingTargetShortCut2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' The two child-node args classes cast to different types, so their handlers
                ' cannot be swapped.
                Return CType(Me.results(0), ChildNodesAllLinkingTargetShortCut2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result type is ShortCuts2Response. As with the child-node classes, the name drops "Linked"
    ''' and adds a 2.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getLinkedShortCutsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ShortCuts2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 0 must hold a ShortCuts2Response or Nothing; anything else throws when this
                ' line runs.
                Return CType(Me.results(0), ShortCuts2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns ManufacturerInfosByIdResponse. The next class uses the separate
    ''' ManufacturerInfosById2Response type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getManufacturerInfosByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ManufacturerInfosByIdResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' A handler written for the Id2 response cannot read this Result without a cast
                ' error, because the types differ.
                Return CType(Me.results(0), ManufacturerInfosByIdResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Id2 counterpart of the previous class, with its own ManufacturerInfosById2Response payload.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getManufacturerInfosById2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ManufacturerInfosById2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' As in every class here, the check above has already run, so this cast only
                ' happens on a successful, uncancelled completion.
                Return CType(Me.results(0), ManufacturerInfosById2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Wraps MarkByIdResponse. No sibling class shares this type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMarkByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MarkByIdResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: results = {Nothing} after a successful call gives Result = Nothing, so
                ' callers must handle a missing mark.
                Return CType(Me.results(0), MarkByIdResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns MotorByIdsResponse, shared only with the MotorByIdsStringList class further down,
    ''' not with the MotorByIds2 trio.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorByIdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorByIdsResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' The MotorByIds and MotorByIds2 response types are distinct, so mixing their args
                ' classes fails here at the cast.
                Return CType(Me.results(0), MotorByIdsResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' First of three classes typed to MotorByIds2Response, together with the Single and StringList
    ''' variants below.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorByIds2Response
            Get
                ' If the call was cancelled, this throws InvalidOperationException before the
                ' array is touched.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), MotorByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Single variant with the same MotorByIds2Response payload.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorByIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorByIds2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns the element from the shared array as is; changes the creator makes to
                ' slot 0 before this read are visible here.
                Return CType(Me.results(0), MotorByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StringList variant, the third class returning MotorByIds2Response.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorByIds2StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorByIds2Response
            Get
                Me.RaiseExceptionIfNecessary()
                ' An empty or Nothing results array fails here with IndexOutOfRangeException or
                ' NullReferenceException respectively.
                Return CType(Me.results(0), MotorByIds2Response)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StringList variant of the first-generation motor call, returning the same MotorByIdsResponse
    ''' as the MotorByIds args above.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorByIdsStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorByIdsResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' A handler for MotorByIdsResponse can serve this class and the plain MotorByIds
                ' args alike.
                Return CType(Me.results(0), MotorByIdsResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns MotorIdsByManuIdCriteriaResponse. The following class uses the distinct Criteria2
    ''' type.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorIdsByManuIdCriteriaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorIdsByManuIdCriteriaResponse
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 0 must be a MotorIdsByManuIdCriteriaResponse; a Criteria2 object stored
                ' here throws InvalidCastException.
                Return CType(Me.results(0), MotorIdsByManuIdCriteriaResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Criteria2 counterpart, with its own MotorIdsByManuIdCriteria2Response payload and no shared
    ''' sibling.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class getMotorIdsByManuIdCriteria2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MotorIdsByManuIdCriteria2Response
            Get
                ' The error check precedes the cast here too, so a failed call reports its
                ' original exception rather than a cast or index error.
                Me.RaiseExceptionIfNecessary()
                ' Example: results = {c}, with c a MotorIdsByManuIdCriteria2Response and no error
                ' or cancellation, returns c.
                Return CType(Me.results(0), MotorIdsByManuIdCriteria2Response)
            End Get
        End Property
    End Class

End Namespace
