' Stand-in for the root Infragistics.Win types that the grid namespaces need (UIElement, the draw
' filter interface and its parameters, Infragistics.Win.Layout) and that Win.vb does not hold.
Namespace Infragistics.Win

    ''' <summary>
    ''' A piece of a control's surface: a rectangle with a parent element and a context object
    ''' (for a grid row element, the row). The grid builds these from a hit test of the pointer.
    ''' </summary>
    Public Class UIElement
        Private ReadOnly mParent As UIElement
        Private ReadOnly mContext As Object
        Private ReadOnly mRect As Rectangle
        Private ReadOnly mControl As Control

        Public Sub New(ByVal parent As UIElement, ByVal context As Object, ByVal rect As Rectangle, ByVal control As Control)
            mParent = parent
            mContext = context
            mRect = rect
            mControl = control
        End Sub

        Public ReadOnly Property Parent As UIElement
            Get
                Return mParent
            End Get
        End Property

        Public ReadOnly Property Rect As Rectangle
            Get
                Return mRect
            End Get
        End Property

        Public ReadOnly Property Control As Control
            Get
                Return mControl
            End Get
        End Property

        ''' <summary>The nearest element (this one or a parent) of the given type, or Nothing.</summary>
        Public Function GetAncestor(ByVal type As Type) As UIElement
            Dim e As UIElement = Me
            While e IsNot Nothing
                If type IsNot Nothing AndAlso type.IsInstanceOfType(e) Then Return e
                e = e.Parent
            End While
            Return Nothing
        End Function

        ''' <summary>The context object of this element or a parent that fits the type; with no
        ''' type (or a type that cannot be resolved), the nearest context of any kind.</summary>
        Public Function GetContext(ByVal type As Type) As Object
            Dim e As UIElement = Me
            While e IsNot Nothing
                If e.mContext IsNot Nothing AndAlso (type Is Nothing OrElse type.IsInstanceOfType(e.mContext)) Then Return e.mContext
                e = e.Parent
            End While
            Return Nothing
        End Function

        Public Function GetContext() As Object
            Return GetContext(Nothing)
        End Function
    End Class

    ''' <summary>What a draw filter is handed for one element.</summary>
    Public Structure UIElementDrawParams
        Public Property Element As UIElement
        Public Property Graphics As Graphics
        Public Property AppearanceData As Appearance

        Private Shared ReadOnly mOffice2010RadioButton As New GlyphInfo("Office2010RadioButton")

        ''' <summary>The Office 2010 look of radio-button glyphs.</summary>
        Public Shared ReadOnly Property Office2010RadioButtonGlyphInfo As GlyphInfo
            Get
                Return mOffice2010RadioButton
            End Get
        End Property
    End Structure

    ''' <summary>Names a look for check and radio glyphs.</summary>
    Public Class GlyphInfo
        Private ReadOnly mName As String
        Public Sub New(ByVal name As String)
            mName = name
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return mName
        End Function
    End Class

    ''' <summary>A hook that may take over drawing of elements in given phases.</summary>
    Public Interface IUIElementDrawFilter
        Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean
        Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase
    End Interface

End Namespace

Namespace Infragistics.Win.Layout
    Public Enum GridBagLayoutAllowSpanSizing
        [Default] = 0
        None = 1
        AllowSpanXChange = 2
        AllowSpanYChange = 3
        AllowAll = 4
        Both = 5
    End Enum
End Namespace

Namespace Infragistics.Win
    ''' <summary>The angle and flow of text (column headers turned by some degrees).</summary>
    Public Class TextOrientationInfo
        Private ReadOnly mDegrees As Integer
        Private ReadOnly mFlow As TextFlowDirection

        Public Sub New(ByVal degrees As Integer, ByVal flowDirection As TextFlowDirection)
            mDegrees = degrees
            mFlow = flowDirection
        End Sub

        Public ReadOnly Property Degrees As Integer
            Get
                Return mDegrees
            End Get
        End Property

        Public ReadOnly Property FlowDirection As TextFlowDirection
            Get
                Return mFlow
            End Get
        End Property
    End Class
End Namespace
