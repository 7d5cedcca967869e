' Carries the outcome of asynchronous operations to completion handlers, one class per operation
' name. Each class keeps the object array delivered when the operation finishes, while its
' AsyncCompletedEventArgs base keeps the error, the cancelled flag and the caller's state token. A
' handler reads Result. Result first lets the base class throw for a failed or cancelled call, and
' only then casts element 0 of the array to that operation's response type. Constructors are
' Friend, so instances are built inside this assembly and only read elsewhere. The classes share
' no state, though several return the same response type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace TecDocProxy
    
    ''' <summary>
    ''' Completion arguments for getArticleIds2Single. DebuggerStepThrough makes the debugger step
    ''' over these members. DesignerCategory("code") makes design tools open the type in the code
    ''' editor rather than on a design surface. Every class below carries the same attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the finished call. Only element 0 is read, by Result, and any
        ''' further elements are ignored. The array is stored by reference, not copied, so a later
        ''' change to the caller's array shows through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, and subclassing too, because a derived
        ''' class must call a constructor it can reach. The exception, cancelled flag and userState
        ''' go to the base, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor call to be the first statement. It records the
            ' outcome that RaiseExceptionIfNecessary inspects on every read of Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result for a failed or cancelled call throws instead of returning Nothing. A
        ''' handler that wants to branch on failure should test Error or Cancelled before touching
        ''' it.
        ''' </summary>
        Public ReadOnly Property Result() As ArticleIds2Response
            Get
                ' Checks Error first and throws TargetInvocationException with the original
                ' exception as InnerException, then checks Cancelled and throws
                ' InvalidOperationException. Example: exception set with cancelled True gives
                ' TargetInvocationException; exception Nothing with cancelled True gives
                ' InvalidOperationException; both clear lets the cast run.
                Me.RaiseExceptionIfNecessary
                ' Reached only on success, so the array is never indexed for a failed call. CType
                ' on an Object reference narrows without converting: Nothing stays Nothing, an
                ' element of another type raises InvalidCastException, and an empty array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),ArticleIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleIds2StringList. Result has the same type as in the class
    ''' above, so code consuming ArticleIds2Response can serve both, while the argument type still
    ''' tells which operation finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleIds2StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState passes through untouched. When several calls are in flight, it is what lets a
        ''' handler match this completion to the call that supplied it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the guard and the cast. A successful call returns the same element
        ''' every time, and a failed one throws on every read.
        ''' </summary>
        Public ReadOnly Property Result() As ArticleIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleIds3, the first of three classes whose Result is
    ''' ArticleIds3Response. The Single and StringList classes after it have the identical shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleIds3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' If both an exception and cancelled = True arrive here, Result reports the exception,
        ''' because the base checks Error before Cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleIds3Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Option Strict Off would permit an implicit narrowing from Object. The explicit
                ' CType keeps the conversion visible and behaves the same way.
                Return CType(Me.results(0),ArticleIds3Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleIds3Single, returning ArticleIds3Response like its
    ''' neighbours.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleIds3SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private and never exposed whole, so consumers reach the payload only through Result and
        ''' its guards.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleIds3Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleIds3Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleIds3StringList, the third class typed
    ''' ArticleIds3Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleIds3StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The property type and the CType target must name the same type. A mismatch either fails
        ''' to build or fails at run time with InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As ArticleIds3Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleIds3Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleLinkedAllLinkingTarget2. Result is typed
    ''' ArticleLinkedAllLinkingTargetResponse, without the 2 of the class name, so a search for a
    ''' matching 2 response type will not find this payload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleLinkedAllLinkingTarget2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleLinkedAllLinkingTargetResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A response that came back as Nothing on a successful call is returned as Nothing
                ' here. Callers must check it before dereferencing.
                Return CType(Me.results(0),ArticleLinkedAllLinkingTargetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleLinkedAllLinkingTargetManufacturer. Result is
    ''' ArticleLinkedAllLinkingTargetManufacturerResponse, a type no other class here returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleLinkedAllLinkingTargetManufacturerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleLinkedAllLinkingTargetManufacturerResponse
            Get
                ' A handler that catches the TargetInvocationException thrown here finds the
                ' call's own failure in InnerException. That is the same object the base exposes
                ' as Error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleLinkedAllLinkingTargetManufacturerResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleLinkedAllLinkingTargetsByIds2. The Single class after it
    ''' returns the same ArticleLinkedAllLinkingTargetsByIds2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleLinkedAllLinkingTargetsByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Nothing validates results here. A Nothing or empty array is accepted and only causes an
        ''' exception later, when Result is read after a successful call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleLinkedAllLinkingTargetsByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleLinkedAllLinkingTargetsByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticleLinkedAllLinkingTargetsByIds2Single, sharing the response
    ''' type of the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticleLinkedAllLinkingTargetsByIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticleLinkedAllLinkingTargetsByIds2Response
            Get
                ' Cancellation raises InvalidOperationException here even if the results array
                ' holds a response. Any element the array holds is unreachable through this
                ' property once cancelled is True.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticleLinkedAllLinkingTargetsByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticlePartList2; Result is ArticlePartList2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticlePartList2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once in the constructor and never reassigned. After construction only the array's
        ''' contents can change, not which array is held.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticlePartList2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticlePartList2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getArticlesByIds2, the first of three classes returning
    ''' ArticlesByIds2Response. The two getAssignedArticlesByIds2 classes below reuse that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArticlesByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results holding one ArticlesByIds2Response, with exception Nothing and
                ' cancelled False, returns that object. With two elements, only the first is
                ' returned.
                Return CType(Me.results(0),ArticlesByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAssignedArticlesByIds2. The operation name differs from
    ''' getArticlesByIds2, but Result has the same type, ArticlesByIds2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAssignedArticlesByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Because the payload type is shared, a method taking ArticlesByIds2Response can process
        ''' completions from either operation once Result has been read.
        ''' </summary>
        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticlesByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAssignedArticlesByIds2Single, the third class typed
    ''' ArticlesByIds2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAssignedArticlesByIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' AsyncCompletedEventArgs exposes the cancelled flag read-only. Result's behaviour is
        ''' therefore fixed at construction, apart from the array contents.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ArticlesByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ArticlesByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxisConfigurations; Result is AxisConfigurationsResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxisConfigurationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxisConfigurationsResponse
            Get
                ' Handlers that run on every completion, failed or not, should read Error first.
                ' This call turns a stored error into an exception thrown at the reader.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxisConfigurationsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleBrakeSizes; Result is AxleBrakeSizesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleBrakeSizesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Nothing here checks that exception and cancelled agree. Any combination is accepted, and
        ''' Result resolves it exception first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleBrakeSizesResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleBrakeSizesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleByIds. Result is AxleByIdsResponse, which
    ''' getAxleByIdsStringList further down also returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleByIdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleByIdsResponse
            Get
                ' When this throws, the getter exits before the cast, so no InvalidCastException
                ' can hide the call's real failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleByIdsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleByIds2. Result is AxleByIds2Response, distinct from the
    ''' AxleByIdsResponse of getAxleByIds. The Single and StringList classes that follow share it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleByIds2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed Object() like every results field here, so one array shape carries any operation's
        ''' return value. The type check happens only in Result's CType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleByIds2Single, the second class typed AxleByIds2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleByIds2SingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleByIds2Response
            Get
                ' Reading Result inside a handler without a try block lets a failed call's
                ' exception propagate out of the handler itself.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleByIds2StringList, the third class typed AxleByIds2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleByIds2StringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState comes back as UserState. It may be any object, including Nothing, and Result
        ''' never looks at it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleByIds2Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleByIds2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleByIdsStringList. Result is AxleByIdsResponse, as for
    ''' getAxleByIds, not the AxleByIds2Response of the StringList class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleByIdsStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Both getAxleByIds and this class hand back AxleByIdsResponse, so one consumer of that
        ''' type serves either completion.
        ''' </summary>
        Public ReadOnly Property Result() As AxleByIdsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleByIdsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleIdByKeyNumber; Result is AxleIdByKeyNumberResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleIdByKeyNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Once built, Result depends only on the exception, cancelled flag and element 0 of
        ''' results passed here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleIdByKeyNumberResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleIdByKeyNumberResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleIdByTypeManCriteria2; Result is
    ''' AxleIdByTypeManCriteria2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleIdByTypeManCriteria2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleIdByTypeManCriteria2Response
            Get
                ' Error is checked before Cancelled. A call that both failed and was cancelled
                ' surfaces as TargetInvocationException, never as InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleIdByTypeManCriteria2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleIdByTypeManCriteria3. Result is
    ''' AxleIdByTypeManCriteria3Response, a separate type from the Criteria2 response above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleIdByTypeManCriteria3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 matters to this class, and the array's length is never checked.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleIdByTypeManCriteria3Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleIdByTypeManCriteria3Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleKeyNumbers; Result is AxleKeyNumbersResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleKeyNumbersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The property has no setter, so the payload can only be supplied through the Friend
        ''' constructor's results array.
        ''' </summary>
        Public ReadOnly Property Result() As AxleKeyNumbersResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleKeyNumbersResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleModels; Result is AxleModelsResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleModelsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleModelsResponse
            Get
                ' The stored error is wrapped in TargetInvocationException, so catch blocks aimed
                ' at the original exception type will not match. Unwrap InnerException to reach
                ' it.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleModelsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleStyles; Result is AxleStylesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleStylesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The class is not NotInheritable, so a type in this assembly could derive from it and
        ''' call this constructor. Outside the assembly, the Friend access blocks that.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleStylesResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxleStylesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxleTypes; Result is AxleTypesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxleTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxleTypesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a successful call whose results array is {Nothing} returns Nothing. One
                ' whose array is empty throws IndexOutOfRangeException here.
                Return CType(Me.results(0),AxleTypesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getAxlesManufacturers2; Result is AxlesManufacturers2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAxlesManufacturers2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AxlesManufacturers2Response
            Get
                ' Same guard order as every Result getter in this namespace: error, then
                ' cancellation, then the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AxlesManufacturers2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getBrandsForAssortment; Result is BrandsForAssortmentResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getBrandsForAssortmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The array reference is kept as given. Callers that reuse one array across completions
        ''' would see later writes through earlier argument objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BrandsForAssortmentResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BrandsForAssortmentResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getChildNodesAllLinkingTarget2; Result is
    ''' ChildNodesAllLinkingTarget2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getChildNodesAllLinkingTarget2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ChildNodesAllLinkingTarget2Response
            Get
                ' Cancelled calls throw InvalidOperationException here. Test Cancelled first when
                ' cancellation is an expected outcome rather than an error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ChildNodesAllLinkingTarget2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getChildNodesAllLinkingTargetShortCut2. Result is
    ''' ChildNodesAllLinkingTargetShortCut2Response, distinct from the type of the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getChildNodesAllLinkingTargetShortCut2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ChildNodesAllLinkingTargetShortCut2Response
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast is a reference conversion, so the returned object is the very instance
                ' stored in results.
                Return CType(Me.results(0),ChildNodesAllLinkingTargetShortCut2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getChildNodesPattern; Result is ChildNodesPatternResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getChildNodesPatternCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Passing exception Nothing and cancelled False marks the call successful. That is the
        ''' only case in which Result reaches the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ChildNodesPatternResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ChildNodesPatternResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getConstructionTypes; Result is ConstructionTypesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getConstructionTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConstructionTypesResponse
            Get
                ' This throws on each read of a failed call. Logging the failure once from Error
                ' is simpler than catching it around every Result access.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConstructionTypesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCoordinatesByArticleDocument; Result is
    ''' CoordinatesByArticleDocumentResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCoordinatesByArticleDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds whatever the completing code passed, possibly Nothing. That only matters on
        ''' success, when Result indexes it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CoordinatesByArticleDocumentResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CoordinatesByArticleDocumentResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCountries; Result is CountriesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCountriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CountriesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached. Each read casts element 0 again, which keeps Result in step
                ' with the array.
                Return CType(Me.results(0),CountriesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCountryGroups. Result is CountryGroupsResponse, a separate type
    ''' from the CountriesResponse above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCountryGroupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Construction succeeds for any inputs, and all checking of the outcome is deferred to
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CountryGroupsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CountryGroupsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCriteria2; Result is Criteria2Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCriteria2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Criteria2Response
            Get
                ' A handler that needs only UserState or Error can skip Result entirely, avoiding
                ' both the exception path and the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Criteria2Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCriteriaAttributesByCriteriaArticles. It is the first of the
    ''' three final classes whose Result is CriteriaAttributesByCriteriaArticlesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCriteriaAttributesByCriteriaArticlesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CriteriaAttributesByCriteriaArticlesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: exception Nothing, cancelled False and results {r} returns r.
                ' Cancelled True with the same array throws InvalidOperationException, and r stays
                ' unread.
                Return CType(Me.results(0),CriteriaAttributesByCriteriaArticlesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCriteriaAttributesByCriteriaArticlesSingle, with the same
    ''' response type as the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCriteriaAttributesByCriteriaArticlesSingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as every class here, so the completing code can build any of them
        ''' from the same four values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CriteriaAttributesByCriteriaArticlesResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CriteriaAttributesByCriteriaArticlesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCriteriaAttributesByCriteriaArticlesStringList, the last of
    ''' three classes sharing CriteriaAttributesByCriteriaArticlesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCriteriaAttributesByCriteriaArticlesStringListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CriteriaAttributesByCriteriaArticlesResponse
            Get
                ' Reading Result for a cancelled or failed call throws. The same guard applies in
                ' all three classes that share this response type.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CriteriaAttributesByCriteriaArticlesResponse)
            End Get
        End Property
    End Class
    
End Namespace
