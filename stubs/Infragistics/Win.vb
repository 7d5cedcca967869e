' Stand-in for the root namespace Infragistics.Win (outside code): appearances, value lists,
' DefaultableBoolean and the alignment, border, button-style, gradient and rendering enums.
' Appearance values that match a WinForms property (colours, font, image, alignment) are
' applied to the controls through AppearanceApplier; the rest are kept and have no effect.

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VAlign
        [Default] = 0
        Top = 1
        Middle = 2
        Bottom = 3
    End Enum

    Public Enum GradientStyle
        [Default] = 0
        None
        Vertical
        Horizontal
        ForwardDiagonal
        BackwardDiagonal
        Elliptical
        Rectangular
        Circular
        VerticalBump
        HorizontalBump
        GlassTop37
        GlassTop50
        GlassTop37Bright
        GlassTop50Bright
        GlassLeft50
        VerticalLeftBar
        WindowsVistaHorizontal
        VerticalWithGlassLeft50
        VerticalWithGlassBottom50
        VerticalReversed
        HorizontalWithGlassTop50
        HorizontalWithGlassRight50
        HorizontalTopLeftFocused
        HorizontalReverseExtended
        HorizontalLeftDark
        HorizontalBottomTop
    End Enum

    Public Enum GradientAlignment
        [Default] = 0
        Element
        Client
        Container
        Form
    End Enum

    Public Enum BackHatchStyle
        [Default] = 0
        None
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        None
        Solid
        Inset
        Raised
        InsetSoft
        RaisedSoft
        Etched
        Dotted
        Dashed
        Rounded1
        Rounded1Etched
        Rounded4
        Rounded4Thick
        WindowsVista
        StandardSolid
        FlatThick
        TwoColor
        [Single]
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        Automatic
        Button
        Button3D
        ButtonSoft
        Flat
        FlatBorderless
        Borderless
        PopupBorderless
        PopupSoftBorderless
        Borland
        OptionButtonGlyphOnly
        OfficeXPButton
        Office2003Button
        Office2003ToolbarButton
        Office2003CalendarButton
        Office2007
        Office2007Button
        Office2007ButtonSystem
        Office2007CommandButton
        Office2007RibbonButton
        Office2007RibbonToggleButton
        Office2007RibbonQuickAccessToolbarButton
        Office2007SquareButton
        Office2010Button
        Office2010ButtonSeriesCommand
        Office2010CalendarItem
        Office2010CommandButton
        Office2010ScrollbarButton
        Tab2007
        VisualStudio2005
        VisualStudio2005Button
        VisualStudio2005ToolBar
        VistaButton
        WindowsCommandButton
        WindowsVista
        WindowsVistaButton
        WindowsVistaElement
        WindowsVistaToolbarButton
        WindowsXPButton
        WindowsXPCommandButton
        WindowsXPToolbarButton
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
        Standard
        Office2000
        OfficeXP
        Office2003
        Office2007
        VisualStudio2005
        WindowsVista
        Windows7
        Glossy
        HighlightFlatBorderless
    End Enum

    Public Enum ButtonDisplayStyle
        Always = 0
        OnMouseEnter
        OnMouseHover
        OnFocus
        OnMouseEnterOrFocus
        Never
    End Enum

    Public Enum HeaderStyle
        [Default] = 0
        Standard
        Windows
        XPThemed
        XPClient
        WindowsXPCommand
        WindowsXPCommandButton
        WindowsVista
        StateButtons
    End Enum

    Public Enum DropDownStyle
        [Default] = 0
        DropDown
        DropDownList
    End Enum

    Public Enum DropDownListAlignment
        [Default] = 0
        Left
        Right
        Center
    End Enum

    Public Enum AutoCompleteMode
        [Default] = 0
        None
        Append
        Suggest
        SuggestAppend
    End Enum

    Public Enum TextRenderingMode
        [Default] = 0
        GDI
        GDIPlus
        ClearTypeGridFit
    End Enum

    Public Enum TextTrimming
        [Default] = 0
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
        EllipsisPath
        EllipsisCharacterWithLineLimit
        EllipsisWordWithLineLimit
    End Enum

    Public Enum TextFlowDirection
        Horizontal = 0
        Down
        Up
    End Enum

    Public Enum Alpha
        [Default] = 0
        Opaque
        Transparent
        UseAlphaLevel
    End Enum

    Public Enum AlphaBlendMode
        [Default] = 0
        Disabled
        Optimized
        Standard
    End Enum

    Public Enum ImageBackgroundStyle
        [Default] = 0
        Centered
        Stretched
        Tiled
    End Enum

    Public Enum ToolTipImage
        [Default] = 0
        None
        Info
        Warning
        [Error]
        Application
    End Enum

    Public Enum ToolTipDisplayStyle
        [Default] = 0
        Standard
        BalloonTip
        Office2007
    End Enum

    <Flags()>
    Public Enum DrawPhase
        None = 0
        BeforeDrawElement = 1
        BeforeDrawBackColor = 2
        BeforeDrawImageBackground = 4
        BeforeDrawBorders = 8
        BeforeDrawForeground = 16
        BeforeDrawImage = 32
        BeforeDrawChildElements = 64
        BeforeDrawFocus = 128
        AfterDrawElement = 256
    End Enum

    ''' <summary>An integer that may be left at its default.</summary>
    <Serializable()>
    Public Structure DefaultableInteger
        Private mValue As Integer
        Private mSet As Boolean

        Public Sub New(ByVal value As Integer)
            mValue = value
            mSet = True
        End Sub

        Public ReadOnly Property Value As Integer
            Get
                Return mValue
            End Get
        End Property

        Public ReadOnly Property IsDefault As Boolean
            Get
                Return Not mSet
            End Get
        End Property

        Public Shared ReadOnly Property [Default] As DefaultableInteger
            Get
                Return New DefaultableInteger()
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(mSet, mValue.ToString(), "Default")
        End Function
    End Structure

    ''' <summary>Margins of a stretched background image.</summary>
    Public Class ImageBackgroundStretchMargins
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub
    End Class

    ''' <summary>Font settings of an appearance; turned into a real Font by ToFont.</summary>
    Public Class FontData
        Public Event Changed As EventHandler

        Private mName As String
        Private mSize As Single
        Private mBold As DefaultableBoolean
        Private mItalic As DefaultableBoolean
        Private mUnderline As DefaultableBoolean
        Private mStrikeout As DefaultableBoolean

        Public Property Name As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
                OnChanged()
            End Set
        End Property

        Public Property SizeInPoints As Single
            Get
                Return mSize
            End Get
            Set(ByVal value As Single)
                mSize = value
                OnChanged()
            End Set
        End Property

        Public Property Bold As DefaultableBoolean
            Get
                Return mBold
            End Get
            Set(ByVal value As DefaultableBoolean)
                mBold = value
                OnChanged()
            End Set
        End Property

        Public Property Italic As DefaultableBoolean
            Get
                Return mItalic
            End Get
            Set(ByVal value As DefaultableBoolean)
                mItalic = value
                OnChanged()
            End Set
        End Property

        Public Property Underline As DefaultableBoolean
            Get
                Return mUnderline
            End Get
            Set(ByVal value As DefaultableBoolean)
                mUnderline = value
                OnChanged()
            End Set
        End Property

        Public Property Strikeout As DefaultableBoolean
            Get
                Return mStrikeout
            End Get
            Set(ByVal value As DefaultableBoolean)
                mStrikeout = value
                OnChanged()
            End Set
        End Property

        Public Property BoldAsString As String
            Get
                Return mBold.ToString()
            End Get
            Set(ByVal value As String)
                Bold = ParseDefaultable(value)
            End Set
        End Property

        Public Property ItalicAsString As String
            Get
                Return mItalic.ToString()
            End Get
            Set(ByVal value As String)
                Italic = ParseDefaultable(value)
            End Set
        End Property

        Public Property UnderlineAsString As String
            Get
                Return mUnderline.ToString()
            End Get
            Set(ByVal value As String)
                Underline = ParseDefaultable(value)
            End Set
        End Property

        Public Property StrikeoutAsString As String
            Get
                Return mStrikeout.ToString()
            End Get
            Set(ByVal value As String)
                Strikeout = ParseDefaultable(value)
            End Set
        End Property

        Public ReadOnly Property ShouldSerialize As Boolean
            Get
                Return Not String.IsNullOrEmpty(mName) OrElse mSize > 0 OrElse mBold <> DefaultableBoolean.Default OrElse
                    mItalic <> DefaultableBoolean.Default OrElse mUnderline <> DefaultableBoolean.Default OrElse
                    mStrikeout <> DefaultableBoolean.Default
            End Get
        End Property

        Public Sub Reset()
            mName = Nothing
            mSize = 0
            mBold = DefaultableBoolean.Default
            mItalic = DefaultableBoolean.Default
            mUnderline = DefaultableBoolean.Default
            mStrikeout = DefaultableBoolean.Default
            OnChanged()
        End Sub

        Friend Sub CopyFrom(ByVal other As FontData)
            mName = other.mName
            mSize = other.mSize
            mBold = other.mBold
            mItalic = other.mItalic
            mUnderline = other.mUnderline
            mStrikeout = other.mStrikeout
            OnChanged()
        End Sub

        ''' <summary>The given font changed by these settings (Nothing if nothing is set).</summary>
        Public Function ToFont(ByVal baseFont As Font) As Font
            If Not ShouldSerialize Then Return Nothing
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            Dim style As FontStyle = baseFont.Style
            style = ApplyStyle(style, FontStyle.Bold, mBold)
            style = ApplyStyle(style, FontStyle.Italic, mItalic)
            style = ApplyStyle(style, FontStyle.Underline, mUnderline)
            style = ApplyStyle(style, FontStyle.Strikeout, mStrikeout)
            Dim family As String = If(String.IsNullOrEmpty(mName), baseFont.FontFamily.Name, mName)
            Dim size As Single = If(mSize > 0, mSize, baseFont.SizeInPoints)
            Try
                Return New Font(family, size, style, GraphicsUnit.Point)
            Catch ex As ArgumentException
                Return New Font(baseFont.FontFamily, size, style, GraphicsUnit.Point)
            End Try
        End Function

        Private Shared Function ApplyStyle(ByVal style As FontStyle, ByVal flag As FontStyle, ByVal v As DefaultableBoolean) As FontStyle
            Select Case v
                Case DefaultableBoolean.True
                    Return style Or flag
                Case DefaultableBoolean.False
                    Return style And Not flag
                Case Else
                    Return style
            End Select
        End Function

        Friend Shared Function ParseDefaultable(ByVal value As String) As DefaultableBoolean
            If String.IsNullOrEmpty(value) Then Return DefaultableBoolean.Default
            Select Case value.Trim().ToLowerInvariant()
                Case "true", "1"
                    Return DefaultableBoolean.True
                Case "false", "0"
                    Return DefaultableBoolean.False
                Case Else
                    Return DefaultableBoolean.Default
            End Select
        End Function

        Private Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Common base of appearances.</summary>
    Public MustInherit Class AppearanceBase
        Implements ICloneable

        Public Event Changed As EventHandler

        Public Property Key As String
        Public Property Tag As Object

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public MustOverride Function Clone() As Object Implements ICloneable.Clone
    End Class

    ''' <summary>Colours, font, image and alignment of an element.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class Appearance
        Inherits AppearanceBase

        Private mBackColor As Color = Color.Empty
        Private mForeColor As Color = Color.Empty
        Private mImage As Object
        Private mTextHAlign As HAlign
        Private mTextVAlign As VAlign
        Private mCursor As Cursor
        Private WithEvents mFontData As New FontData()

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                OnChanged()
            End Set
        End Property

        Public Property Image As Object
            Get
                Return mImage
            End Get
            Set(ByVal value As Object)
                mImage = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlign As HAlign
            Get
                Return mTextHAlign
            End Get
            Set(ByVal value As HAlign)
                mTextHAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextVAlign As VAlign
            Get
                Return mTextVAlign
            End Get
            Set(ByVal value As VAlign)
                mTextVAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlignAsString As String
            Get
                Return mTextHAlign.ToString()
            End Get
            Set(ByVal value As String)
                Dim v As HAlign
                If [Enum].TryParse(value, True, v) Then TextHAlign = v
            End Set
        End Property

        Public Property TextVAlignAsString As String
            Get
                Return mTextVAlign.ToString()
            End Get
            Set(ByVal value As String)
                Dim v As VAlign
                If [Enum].TryParse(value, True, v) Then TextVAlign = v
            End Set
        End Property

        Public Property Cursor As Cursor
            Get
                Return mCursor
            End Get
            Set(ByVal value As Cursor)
                mCursor = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property FontData As FontData
            Get
                Return mFontData
            End Get
        End Property

        Public Property BackColor2 As Color = Color.Empty
        Public Property BackColorDisabled As Color = Color.Empty
        Public Property BackColorDisabled2 As Color = Color.Empty
        Public Property BackColorAlpha As Alpha
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackHatchStyle As BackHatchStyle
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderColor2 As Color = Color.Empty
        Public Property BorderColor3DBase As Color = Color.Empty
        Public Property BorderAlpha As Alpha
        Public Property ForeColorDisabled As Color = Color.Empty
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public Property ImageAlpha As Alpha
        Public Property ImageBackground As Image
        Public Property ImageBackgroundAlpha As Alpha
        Public Property ImageBackgroundStyle As ImageBackgroundStyle
        Public Property ImageBackgroundStretchMargins As ImageBackgroundStretchMargins
        Public Property TextTrimming As TextTrimming
        Public Property ThemedElementAlpha As Alpha
        Public Property AlphaLevel As Short

        Private Sub mFontData_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mFontData.Changed
            OnChanged()
        End Sub

        ''' <summary>True when a value that a WinForms control can show is set.</summary>
        Public ReadOnly Property HasVisibleSettings As Boolean
            Get
                Return Not mBackColor.IsEmpty OrElse Not mForeColor.IsEmpty OrElse mImage IsNot Nothing OrElse
                    mFontData.ShouldSerialize OrElse mTextHAlign <> HAlign.Default OrElse mTextVAlign <> VAlign.Default
            End Get
        End Property

        ''' <summary>The image as a real Image (an Image or an Icon; an index or key needs an image list).</summary>
        Public Function GetImage(ByVal imageList As ImageList) As Image
            If TypeOf mImage Is Image Then Return DirectCast(mImage, Image)
            If TypeOf mImage Is Icon Then Return DirectCast(mImage, Icon).ToBitmap()
            If imageList IsNot Nothing AndAlso mImage IsNot Nothing Then
                If TypeOf mImage Is Integer Then
                    Dim i As Integer = CInt(mImage)
                    If i >= 0 AndAlso i < imageList.Images.Count Then Return imageList.Images(i)
                ElseIf TypeOf mImage Is String Then
                    If imageList.Images.ContainsKey(CStr(mImage)) Then Return imageList.Images(CStr(mImage))
                End If
            End If
            Return Nothing
        End Function

        ''' <summary>Copies the set values of another appearance over this one.</summary>
        Public Sub MergeData(ByVal source As Appearance)
            If source Is Nothing Then Return
            If Not source.mBackColor.IsEmpty Then mBackColor = source.mBackColor
            If Not source.mForeColor.IsEmpty Then mForeColor = source.mForeColor
            If source.mImage IsNot Nothing Then mImage = source.mImage
            If source.mTextHAlign <> HAlign.Default Then mTextHAlign = source.mTextHAlign
            If source.mTextVAlign <> VAlign.Default Then mTextVAlign = source.mTextVAlign
            If source.mFontData.ShouldSerialize Then mFontData.CopyFrom(source.mFontData)
            OnChanged()
        End Sub

        ''' <summary>
        ''' Clears only the six values that MergeData carries (both colours, image, both text
        ''' alignments and font). BackColor2, the border, gradient, alpha and image-background
        ''' properties and Cursor keep their values, whereas the library's Reset returns every
        ''' appearance property to its default. Changed is raised twice here: once through
        ''' mFontData_Changed when FontData.Reset runs, then again on the last line.
        ''' </summary>
        Public Sub Reset()
            mBackColor = Color.Empty
            mForeColor = Color.Empty
            mImage = Nothing
            mTextHAlign = HAlign.Default
            mTextVAlign = VAlign.Default
            mFontData.Reset()
            OnChanged()
        End Sub

        ''' <summary>
        ''' The copy gets the values MergeData takes plus BackColor2, BackGradientStyle, BorderColor
        ''' and the two image alignments. Cursor, Tag and the other kept properties (disabled
        ''' colours, alphas, image background and the rest) stay at their defaults in the copy,
        ''' unlike the library's Clone, which copies the appearance's properties. Key is copied too,
        ''' so a collection holding both answers Item(key) with whichever was added first.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim a As New Appearance(Key)
            a.MergeData(Me)
            a.BackColor2 = BackColor2
            a.BackGradientStyle = BackGradientStyle
            a.BorderColor = BorderColor
            a.ImageHAlign = ImageHAlign
            a.ImageVAlign = ImageVAlign
            Return a
        End Function

        Public Overrides Function ToString() As String
            Return If(Key, String.Empty)
        End Function
    End Class

    ''' <summary>Appearances of a control, by index or key.</summary>
    Public Class AppearancesCollection
        Inherits System.Collections.ObjectModel.Collection(Of AppearanceBase)

        Public Overloads Function Add(ByVal key As String) As Appearance
            Dim a As New Appearance(key)
            MyBase.Add(a)
            Return a
        End Function

        Public Overloads Function Add(ByVal appearance As AppearanceBase) As Integer
            MyBase.Add(appearance)
            Return Count - 1
        End Function

        Public Sub AddRange(ByVal appearances As AppearanceBase())
            For Each a As AppearanceBase In appearances
                MyBase.Add(a)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As Appearance
            Get
                For Each a As AppearanceBase In Me
                    If String.Equals(a.Key, key, StringComparison.OrdinalIgnoreCase) Then Return DirectCast(a, Appearance)
                Next
                Return Nothing
            End Get
        End Property

        Default Public Overloads Property Item(ByVal index As Integer) As Appearance
            Get
                Return DirectCast(MyBase.Item(index), Appearance)
            End Get
            Set(ByVal value As Appearance)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Item(key) IsNot Nothing
        End Function
    End Class

    ''' <summary>Applies the values of an appearance that WinForms can show to a control.</summary>
    Public NotInheritable Class AppearanceApplier
        Private Sub New()
        End Sub

        ''' <summary>Mono draws a button's caption with the text-box line limit, which leaves out a line taller than
        ''' the text rectangle (a small button's whole caption); without it the line is drawn, clipped to the button.</summary>
        Friend Shared Sub DrawWholeCaption(ByVal button As ButtonBase)
            Dim flags = GetType(ButtonBase).GetField("text_format_flags", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If flags IsNot Nothing Then flags.SetValue(button, CType(flags.GetValue(button), TextFormatFlags) And Not TextFormatFlags.TextBoxControl)
        End Sub

        Public Shared Sub Apply(ByVal target As Control, ByVal appearance As Appearance)
            If target Is Nothing OrElse appearance Is Nothing Then Return
            If Not appearance.BackColor.IsEmpty Then
                Try
                    target.BackColor = appearance.BackColor
                Catch ex As ArgumentException
                    ' Transparent colours are refused by some controls; the value is kept.
                End Try
            End If
            If Not appearance.ForeColor.IsEmpty Then target.ForeColor = appearance.ForeColor
            If appearance.FontData.ShouldSerialize Then
                Dim f As Font = appearance.FontData.ToFont(target.Font)
                If f IsNot Nothing Then target.Font = f
            End If
            If appearance.Cursor IsNot Nothing Then target.Cursor = appearance.Cursor
        End Sub

        Public Shared Function ToContentAlignment(ByVal h As HAlign, ByVal v As VAlign, ByVal fallback As ContentAlignment) As ContentAlignment
            If h = HAlign.Default AndAlso v = VAlign.Default Then Return fallback
            Dim col As Integer
            Select Case h
                Case HAlign.Left
                    col = 0
                Case HAlign.Center
                    col = 1
                Case HAlign.Right
                    col = 2
                Case Else
                    col = If(fallback = ContentAlignment.TopCenter OrElse fallback = ContentAlignment.MiddleCenter OrElse fallback = ContentAlignment.BottomCenter, 1,
                             If(fallback = ContentAlignment.TopRight OrElse fallback = ContentAlignment.MiddleRight OrElse fallback = ContentAlignment.BottomRight, 2, 0))
            End Select
            Dim row As Integer
            Select Case v
                Case VAlign.Top
                    row = 0
                Case VAlign.Middle
                    row = 1
                Case VAlign.Bottom
                    row = 2
                Case Else
                    row = If(fallback = ContentAlignment.TopLeft OrElse fallback = ContentAlignment.TopCenter OrElse fallback = ContentAlignment.TopRight, 0,
                             If(fallback = ContentAlignment.BottomLeft OrElse fallback = ContentAlignment.BottomCenter OrElse fallback = ContentAlignment.BottomRight, 2, 1))
            End Select
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function

        Public Shared Function ToHorizontalAlignment(ByVal h As HAlign, ByVal fallback As HorizontalAlignment) As HorizontalAlignment
            Select Case h
                Case HAlign.Left
                    Return HorizontalAlignment.Left
                Case HAlign.Center
                    Return HorizontalAlignment.Center
                Case HAlign.Right
                    Return HorizontalAlignment.Right
                Case Else
                    Return fallback
            End Select
        End Function
    End Class

    ''' <summary>One entry of a value list: a stored value and the text shown for it.</summary>
    Public Class ValueListItem
        Public Property DataValue As Object
        Private mDisplayText As String
        Public Property Tag As Object
        Public Property Key As String
        Public Property Appearance As New Appearance()
        Public Property CheckState As CheckState

        Public Sub New()
        End Sub

        Public Sub New(ByVal dataValue As Object)
            Me.DataValue = dataValue
        End Sub

        Public Sub New(ByVal dataValue As Object, ByVal displayText As String)
            Me.DataValue = dataValue
            mDisplayText = displayText
        End Sub

        Public Property DisplayText As String
            Get
                If mDisplayText Is Nothing Then
                    If DataValue Is Nothing OrElse DataValue Is DBNull.Value Then Return String.Empty
                    Return DataValue.ToString()
                End If
                Return mDisplayText
            End Get
            Set(ByVal value As String)
                mDisplayText = value
            End Set
        End Property

        Public Property ListObject As Object

        Public Property Index As Integer = -1

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>Items of a value list; Changed lets the owning control refresh.</summary>
    Public Class ValueListItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueListItem)

        Public Event Changed As EventHandler

        Public Overloads Function Add(ByVal dataValue As Object) As ValueListItem
            Dim it As New ValueListItem(dataValue)
            MyBase.Add(it)
            Return it
        End Function

        Public Overloads Function Add(ByVal dataValue As Object, ByVal displayText As String) As ValueListItem
            Dim it As New ValueListItem(dataValue, displayText)
            MyBase.Add(it)
            Return it
        End Function

        Public Overloads Function Add(ByVal item As ValueListItem) As ValueListItem
            MyBase.Add(item)
            Return item
        End Function

        Public Sub AddRange(ByVal items As ValueListItem())
            For Each it As ValueListItem In items
                MyBase.Add(it)
            Next
        End Sub

        Public Overloads Sub Remove(ByVal index As Integer)
            RemoveAt(index)
        End Sub

        Public Function IndexOfDataValue(ByVal dataValue As Object) As Integer
            For i As Integer = 0 To Count - 1
                If ValuesEqual(Me(i).DataValue, dataValue) Then Return i
            Next
            Return -1
        End Function

        Friend Shared Function ValuesEqual(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse a Is DBNull.Value Then Return b Is Nothing OrElse b Is DBNull.Value
            If b Is Nothing OrElse b Is DBNull.Value Then Return False
            If a.Equals(b) Then Return True
            If IsNumericValue(a) AndAlso IsNumericValue(b) Then
                Return Convert.ToDecimal(a) = Convert.ToDecimal(b)
            End If
            If TypeOf a Is String OrElse TypeOf b Is String Then
                Return String.Equals(a.ToString(), b.ToString(), StringComparison.Ordinal)
            End If
            Return False
        End Function

        Private Shared Function IsNumericValue(ByVal o As Object) As Boolean
            Select Case Type.GetTypeCode(o.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ValueListItem)
            MyBase.InsertItem(index, item)
            Renumber()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            Renumber()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As ValueListItem)
            MyBase.SetItem(index, item)
            Renumber()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Renumber()
        End Sub

        Private Sub Renumber()
            For i As Integer = 0 To Count - 1
                Me(i).Index = i
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Enum ValueListDisplayStyle
        [Default] = 0
        DisplayText
        Picture
        DisplayTextAndPicture
        DataValue
    End Enum

    Public Enum ValueListSortStyle
        None = 0
        Ascending
        Descending
    End Enum

    ''' <summary>A list of value/text pairs, used by combos, grid columns and combo tools.</summary>
    Public Class ValueList
        Public Property Key As String
        Public Property Tag As Object
        Public Property DisplayStyle As ValueListDisplayStyle
        Public Property SortStyle As ValueListSortStyle
        Public Property MaxDropDownItems As Integer = 8
        Public Property Appearance As New Appearance()
        Public Property ItemSettings As Object
        Public Property ScaleItemImage As DefaultableBoolean
        Private ReadOnly mItems As New ValueListItemsCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As Integer)
            Me.Key = key.ToString()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property ValueListItems As ValueListItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Private mSelectedIndex As Integer = -1

        ''' <summary>Raised when SelectedIndex changes (a combo tool shows the selection).</summary>
        Public Event SelectedIndexChanged As EventHandler

        ''' <summary>The selected item's index (-1: none), used by combo tools that show this list.</summary>
        Public Property SelectedIndex As Integer
            Get
                If mSelectedIndex >= mItems.Count Then mSelectedIndex = -1
                Return mSelectedIndex
            End Get
            Set(ByVal value As Integer)
                If value < -1 OrElse value >= mItems.Count Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value = mSelectedIndex Then Return
                mSelectedIndex = value
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedItem As ValueListItem
            Get
                Dim i As Integer = SelectedIndex
                Return If(i >= 0, mItems(i), Nothing)
            End Get
            Set(ByVal value As ValueListItem)
                SelectedIndex = If(value Is Nothing, -1, mItems.IndexOf(value))
            End Set
        End Property

        ''' <summary>The item whose DataValue equals the given value, or Nothing.</summary>
        Public Function FindByDataValue(ByVal dataValue As Object) As ValueListItem
            Dim i As Integer = mItems.IndexOfDataValue(dataValue)
            Return If(i >= 0, mItems(i), Nothing)
        End Function

        ''' <summary>The text shown for a stored value (the value itself when no item holds it).</summary>
        Public Function GetText(ByVal dataValue As Object) As String
            Dim it As ValueListItem = FindByDataValue(dataValue)
            If it IsNot Nothing Then Return it.DisplayText
            If dataValue Is Nothing OrElse dataValue Is DBNull.Value Then Return String.Empty
            Return dataValue.ToString()
        End Function

        Public Function GetValue(ByVal text As String, ByRef index As Integer) As Object
            For i As Integer = 0 To mItems.Count - 1
                If String.Equals(mItems(i).DisplayText, text, StringComparison.CurrentCultureIgnoreCase) Then
                    index = i
                    Return mItems(i).DataValue
                End If
            Next
            index = -1
            Return Nothing
        End Function
    End Class

End Namespace

Namespace Infragistics.Win

    ''' <summary>Holds the appearance of a control and applies it each time it or its values change.</summary>
    Public Class AppearanceHolder
        Private ReadOnly mOwner As Control
        Private ReadOnly mExtra As Action(Of Appearance)
        Private WithEvents mValue As Appearance

        Public Sub New(ByVal owner As Control, Optional ByVal extra As Action(Of Appearance) = Nothing)
            mOwner = owner
            mExtra = extra
        End Sub

        Public Property Value As Appearance
            Get
                If mValue Is Nothing Then mValue = New Appearance()
                Return mValue
            End Get
            Set(ByVal v As Appearance)
                mValue = v
                Apply()
            End Set
        End Property

        Public ReadOnly Property HasValue As Boolean
            Get
                Return mValue IsNot Nothing
            End Get
        End Property

        Public Sub Apply()
            If mValue Is Nothing Then Return
            If mOwner IsNot Nothing Then AppearanceApplier.Apply(mOwner, mValue)
            If mExtra IsNot Nothing Then mExtra(mValue)
        End Sub

        Private Sub mValue_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mValue.Changed
            Apply()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win

    ''' <summary>Something that can be dropped down under a control (a popup menu, a popup container).</summary>
    Public Interface IPopupItem
        Sub ShowPopupItem(ByVal owner As Control, ByVal screenLocation As Point)
    End Interface

    ''' <summary>A component that hands out popup items by key (toolbars manager, popup container).</summary>
    Public Interface IPopupItemProvider
        Function GetPopupItem(ByVal key As String) As IPopupItem
    End Interface

End Namespace

Namespace Infragistics.Win

    ''' <summary>Tells which property of a component changed (PropertyChanged of the Infragistics components).</summary>
    Public Class PropertyChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal propertyName As String)
            Me.PropertyName = propertyName
        End Sub

        ''' <summary>
        ''' Only a property name is carried here; the library's event arguments describe the change
        ''' through a ChangeInfo object instead.
        ''' </summary>
        Public ReadOnly Property PropertyName As String
    End Class

    Public Delegate Sub PropertyChangedEventHandler(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)

End Namespace
