' Stand-in for Infragistics.Win.Misc (outside code): UltraLabel, UltraButton, UltraGroupBox,
' UltraPanel, UltraDropDownButton, UltraSplitter and UltraPopupControlContainer, each on the
' nearest WinForms control, applying the appearance values that WinForms can show.
Imports Infragistics.Win

Namespace Infragistics.Win.Misc

    Public Enum GroupBoxViewStyle
        [Default] = 0
        Standard
        XP
        Office2003
        Office2007
        Office2013
        VisualStudio2005
    End Enum

    Public Enum GroupBoxBorderStyle
        [Default] = 0
        None
        Rectangle
        RectangularInset
        RectangularRaised
        RectangularSolid
        RectangularButtonPressed
        RectangularDouble
        RectangularDoubleSolid
        HeaderSolid
        HeaderDouble
    End Enum

    Public Enum SplitButtonDisplayStyle
        [Default] = 0
        DropDownAndText
        DropDownButtonOnly
        Normal
    End Enum

    ''' <summary>A label: text and image of its appearance, optional border.</summary>
    Public Class UltraLabel
        Inherits Label
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private mBorderStyleOuter As UIElementBorderStyle

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me, AddressOf ApplyExtra)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        ''' <summary>Space around the content, given as a Size (horizontal, vertical).</summary>
        Public Shadows Property Padding As Size
            Get
                Return New Size(MyBase.Padding.Left, MyBase.Padding.Top)
            End Get
            Set(ByVal value As Size)
                MyBase.Padding = New Padding(value.Width, value.Height, value.Width, value.Height)
            End Set
        End Property

        ''' <summary>
        ''' HotTrackAppearance, UseHotTracking, UseOsThemes, UseFlatMode, TextRenderingMode,
        ''' ImageSize, InnerBorderPadding and BorderStyleInner are only stored, and nothing in this
        ''' stub reads them. The label therefore never changes on hover, never draws an inner border
        ''' and shows its image at the image's own size, while Infragistics draws the label with
        ''' these settings.
        ''' </summary>
        Public Property HotTrackAppearance As Appearance
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property ImageSize As Size
        Public Property InnerBorderPadding As Size
        Public Property BorderStyleInner As UIElementBorderStyle

        Public Property WrapText As Boolean
            Get
                Return Not AutoEllipsis
            End Get
            Set(ByVal value As Boolean)
                AutoEllipsis = Not value
            End Set
        End Property

        Public Property BorderStyleOuter As UIElementBorderStyle
            Get
                Return mBorderStyleOuter
            End Get
            Set(ByVal value As UIElementBorderStyle)
                mBorderStyleOuter = value
                Select Case value
                    Case UIElementBorderStyle.Default, UIElementBorderStyle.None
                        BorderStyle = System.Windows.Forms.BorderStyle.None
                    Case UIElementBorderStyle.Inset, UIElementBorderStyle.InsetSoft
                        BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                    Case Else
                        BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                End Select
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Private Sub ApplyExtra(ByVal a As Appearance)
            TextAlign = AppearanceApplier.ToContentAlignment(a.TextHAlign, a.TextVAlign, TextAlign)
            Dim img As Image = a.GetImage(ImageList)
            If img IsNot Nothing Then
                Image = img
                ImageAlign = AppearanceApplier.ToContentAlignment(a.ImageHAlign, a.ImageVAlign, ContentAlignment.MiddleLeft)
            ElseIf a.Image Is Nothing Then
                Image = Nothing
            End If
        End Sub
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A push button.</summary>
    Public Class UltraButton
        Inherits Button
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me, AddressOf ApplyExtra)
            AppearanceApplier.DrawWholeCaption(Me)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        ''' <summary>Space around the content, given as a Size (horizontal, vertical).</summary>
        Public Shadows Property Padding As Size
            Get
                Return New Size(MyBase.Padding.Left, MyBase.Padding.Top)
            End Get
            Set(ByVal value As Size)
                MyBase.Padding = New Padding(value.Width, value.Height, value.Width, value.Height)
            End Set
        End Property

        ''' <summary>
        ''' HotTrackAppearance, PressedAppearance, UseHotTracking, UseOsThemes, TextRenderingMode,
        ''' ShowOutline, ShowFocusRect and WrapText are only stored, and nothing here reads them.
        ''' The button keeps the WinForms look when hovered, pressed or focused, whereas
        ''' Infragistics switches to these appearances and honours the focus and outline flags. Of
        ''' this group, ImageSize is the only one used, when ApplyExtra scales the image.
        ''' </summary>
        Public Property HotTrackAppearance As Appearance
        Public Property PressedAppearance As Appearance
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property ShowOutline As Boolean = True
        Public Property ShowFocusRect As Boolean = True
        Public Property ImageSize As Size
        Public Property WrapText As Boolean = True

        Private mButtonStyle As UIElementButtonStyle

        Public Property ButtonStyle As UIElementButtonStyle
            Get
                Return mButtonStyle
            End Get
            Set(ByVal value As UIElementButtonStyle)
                mButtonStyle = value
                Select Case value
                    Case UIElementButtonStyle.Flat, UIElementButtonStyle.FlatBorderless, UIElementButtonStyle.Borderless,
                         UIElementButtonStyle.PopupBorderless, UIElementButtonStyle.PopupSoftBorderless
                        FlatStyle = System.Windows.Forms.FlatStyle.Flat
                        If value <> UIElementButtonStyle.Flat Then FlatAppearance.BorderSize = 0
                    Case Else
                        FlatStyle = System.Windows.Forms.FlatStyle.Standard
                End Select
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                Try
                    BackColor = value
                Catch ex As ArgumentException
                    ' Some platforms refuse a transparent button; the colour has no effect then.
                End Try
            End Set
        End Property

        Private Sub ApplyExtra(ByVal a As Appearance)
            TextAlign = AppearanceApplier.ToContentAlignment(a.TextHAlign, a.TextVAlign, TextAlign)
            Dim img As Image = a.GetImage(ImageList)
            If img IsNot Nothing Then
                If ImageSize.Width > 0 AndAlso ImageSize.Height > 0 AndAlso img.Size <> ImageSize Then
                    img = New Bitmap(img, ImageSize)
                End If
                Image = img
                ImageAlign = AppearanceApplier.ToContentAlignment(a.ImageHAlign, a.ImageVAlign, ContentAlignment.MiddleCenter)
                If Not String.IsNullOrEmpty(Text) Then TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            End If
        End Sub

        ''' <summary>
        ''' A button with a DialogResult gives it to its form before the Click handlers, and the modal form
        ''' closes after them, so a handler that sets the form's DialogResult itself has the last word. Mono
        ''' closes a modal form (FormClosing) the moment its DialogResult is set, i.e. before the handlers:
        ''' here the result is stored without closing, the handlers run, and the form's result then closes it.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim frm As Form = FindForm()
            Dim field = GetType(Form).GetField("dialog_result", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim result As DialogResult = DialogResult
            If result = System.Windows.Forms.DialogResult.None OrElse frm Is Nothing OrElse field Is Nothing Then
                MyBase.OnClick(e)
                Return
            End If
            field.SetValue(frm, result)
            MyBase.DialogResult = System.Windows.Forms.DialogResult.None
            Try
                MyBase.OnClick(e)
            Finally
                MyBase.DialogResult = result
            End Try
            If frm.DialogResult <> System.Windows.Forms.DialogResult.None Then frm.DialogResult = frm.DialogResult
        End Sub

        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>Padding of a group box's content area.</summary>
    Public Class GroupBoxContentPadding
        Private ReadOnly mOwner As Control

        Friend Sub New(ByVal owner As Control)
            mOwner = owner
        End Sub

        Private Sub SetSide(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            mOwner.Padding = New Padding(left, top, right, bottom)
        End Sub

        Public Property Left As Integer
            Get
                Return mOwner.Padding.Left
            End Get
            Set(ByVal value As Integer)
                SetSide(value, Top, Right, Bottom)
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return mOwner.Padding.Top
            End Get
            Set(ByVal value As Integer)
                SetSide(Left, value, Right, Bottom)
            End Set
        End Property

        Public Property Right As Integer
            Get
                Return mOwner.Padding.Right
            End Get
            Set(ByVal value As Integer)
                SetSide(Left, Top, value, Bottom)
            End Set
        End Property

        Public Property Bottom As Integer
            Get
                Return mOwner.Padding.Bottom
            End Get
            Set(ByVal value As Integer)
                SetSide(Left, Top, Right, value)
            End Set
        End Property
    End Class

    ''' <summary>A group box with a caption.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mContentArea As AppearanceHolder
        Private ReadOnly mPadding As GroupBoxContentPadding

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            mContentArea = New AppearanceHolder(Me)
            mPadding = New GroupBoxContentPadding(Me)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property ContentAreaAppearance As Appearance
            Get
                Return mContentArea.Value
            End Get
            Set(ByVal value As Appearance)
                mContentArea.Value = value
            End Set
        End Property

        Public ReadOnly Property ContentPadding As GroupBoxContentPadding
            Get
                Return mPadding
            End Get
        End Property

        ''' <summary>
        ''' HeaderAppearance, ViewStyle, BorderStyle, HeaderBorderStyle, TextRenderingMode,
        ''' UseOsThemes and WrapText are only stored, and nothing here reads them. The stub keeps
        ''' the plain WinForms GroupBox frame and caption for every value, while Infragistics draws
        ''' the header and border according to the view and border styles.
        ''' </summary>
        Public Property HeaderAppearance As Appearance
        Public Property ViewStyle As GroupBoxViewStyle
        Public Shadows Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property TextRenderingMode As TextRenderingMode
        Public Property UseAppStyling As Boolean = True
        Public Property UseOsThemes As DefaultableBoolean
        Public Property WrapText As Boolean = True
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A panel whose child controls live in its ClientArea.</summary>
    Public Class UltraPanel
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mClientArea As Panel
        Private mBorderStyle As UIElementBorderStyle

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mClientArea = New Panel()
            mClientArea.Dock = DockStyle.Fill
            mClientArea.BackColor = Color.Transparent
            MyBase.Controls.Add(mClientArea)
            mAppearance = New AppearanceHolder(Me)
        End Sub

        Public ReadOnly Property ClientArea As Panel
            Get
                Return mClientArea
            End Get
        End Property

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As UIElementBorderStyle)
                mBorderStyle = value
                Select Case value
                    Case UIElementBorderStyle.Default, UIElementBorderStyle.None
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
                    Case UIElementBorderStyle.Inset, UIElementBorderStyle.InsetSoft
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                    Case Else
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                End Select
            End Set
        End Property

        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A button that drops down a popup menu or a popup container.</summary>
    Public Class UltraDropDownButton
        Inherits UltraButton

        Public Property PopupItemProvider As IPopupItemProvider
        Public Property PopupItemKey As String
        Public Property Style As SplitButtonDisplayStyle

        Private mPopupItem As IPopupItem

        Public Property PopupItem As Object
            Get
                If mPopupItem IsNot Nothing Then Return mPopupItem
                If PopupItemProvider IsNot Nothing AndAlso Not String.IsNullOrEmpty(PopupItemKey) Then
                    Return PopupItemProvider.GetPopupItem(PopupItemKey)
                End If
                Return Nothing
            End Get
            Set(ByVal value As Object)
                mPopupItem = TryCast(value, IPopupItem)
            End Set
        End Property

        Public Event DroppingDown As CancelEventHandler

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            DropDown()
        End Sub

        ''' <summary>Shows the popup item under the button.</summary>
        Public Sub DropDown()
            Dim c As New CancelEventArgs()
            RaiseEvent DroppingDown(Me, c)
            If c.Cancel Then Return
            Dim item As IPopupItem = TryCast(PopupItem, IPopupItem)
            If item IsNot Nothing Then item.ShowPopupItem(Me, PointToScreen(New Point(0, Height)))
        End Sub
    End Class

    ''' <summary>Splitter; RestoreExtent is the size the neighbour gets back.</summary>
    Public Class UltraSplitter
        Inherits Splitter
        Implements ISupportInitialize

        ''' <summary>
        ''' RestoreExtent and ButtonStyle are only stored, and the control behaves as a plain
        ''' WinForms Splitter with no collapse or restore. The only use of RestoreExtent here is
        ''' EndInit, which fills in the current SplitPosition when no positive extent was set. In
        ''' Infragistics, RestoreExtent is the size the neighbouring control gets back when the
        ''' splitter is expanded again.
        ''' </summary>
        Public Property RestoreExtent As Integer
        Public Property UseAppStyling As Boolean = True
        Public Property ButtonStyle As UIElementButtonStyle
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            If RestoreExtent <= 0 Then RestoreExtent = SplitPosition
        End Sub
    End Class

    ''' <summary>Shows a control as a dropped-down popup.</summary>
    Public Class UltraPopupControlContainer
        Inherits Component
        Implements IPopupItemProvider, IPopupItem

        Private mDropDown As ToolStripDropDown

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property PopupControl As Control

        Public Event Opening As CancelEventHandler
        Public Event Closed As EventHandler

        Public Function GetPopupItem(ByVal key As String) As IPopupItem Implements IPopupItemProvider.GetPopupItem
            Return Me
        End Function

        Public Sub ShowPopupItem(ByVal owner As Control, ByVal screenLocation As Point) Implements IPopupItem.ShowPopupItem
            Show(owner, screenLocation)
        End Sub

        Public ReadOnly Property IsDisplayed As Boolean
            Get
                Return mDropDown IsNot Nothing AndAlso mDropDown.Visible
            End Get
        End Property

        Public Sub Show(ByVal owner As Control, ByVal screenLocation As Point)
            If PopupControl Is Nothing Then Return
            Dim c As New CancelEventArgs()
            RaiseEvent Opening(Me, c)
            If c.Cancel Then Return
            If mDropDown Is Nothing Then
                mDropDown = New ToolStripDropDown()
                mDropDown.Padding = Padding.Empty
                If PopupControl.Parent IsNot Nothing Then PopupControl.Parent.Controls.Remove(PopupControl)
                PopupControl.Visible = True
                Dim host As New ToolStripControlHost(PopupControl)
                host.Padding = Padding.Empty
                host.Margin = Padding.Empty
                host.AutoSize = False
                host.Size = PopupControl.Size
                mDropDown.Items.Add(host)
                AddHandler mDropDown.Closed, Sub(s, e) RaiseEvent Closed(Me, EventArgs.Empty)
            End If
            mDropDown.Show(screenLocation)
        End Sub

        Public Sub Show(ByVal owner As Control)
            Show(owner, owner.PointToScreen(New Point(0, owner.Height)))
        End Sub

        Public Sub Show()
            Show(Nothing, Cursor.Position)
        End Sub

        Public Sub Close()
            If mDropDown IsNot Nothing Then mDropDown.Close()
        End Sub
    End Class

End Namespace
