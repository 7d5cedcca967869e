' Stand-in for Infragistics.Win.UltraWinScrollBar (outside code): UltraScrollBar (a WinForms
' scroll bar whose orientation comes from ScrollBarInfo) and ScrollBarLook for grids.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinScrollBar

    Public Enum ScrollBarViewStyle
        [Default] = 0
        Standard
        Office2003
        Office2007
        Office2010
        Office2013
    End Enum

    ''' <summary>Look of grid scroll bars (kept; WinForms scroll bars have no look to apply it to).</summary>
    Public Class ScrollBarLook
        Public Property ViewStyle As ScrollBarViewStyle
        Public Property Appearance As Appearance
        Public Property AppearanceVertical As Appearance
        Public Property AppearanceHorizontal As Appearance
        Public Property TrackAppearanceVertical As Appearance
        Public Property TrackAppearanceHorizontal As Appearance
        Public Property ButtonAppearance As Appearance
        Public Property ThumbAppearance As Appearance
        Public Property ShowMinMaxButtons As DefaultableBoolean
    End Class

    Public Class ScrollBarInfo
        Private ReadOnly mOwner As UltraScrollBar

        Friend Sub New(ByVal owner As UltraScrollBar)
            mOwner = owner
        End Sub

        Public Property Orientation As Orientation
            Get
                Return mOwner.Orientation
            End Get
            Set(ByVal value As Orientation)
                mOwner.Orientation = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mOwner.Enabled
            End Get
            Set(ByVal value As Boolean)
                mOwner.Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored here, and nothing in this stub reads it, while in the library it decides
        ''' whether clicking the scroll bar gives it focus.
        ''' </summary>
        Public Property SetFocusOnClick As Boolean
    End Class

    ''' <summary>A scroll bar: a panel holding a horizontal or vertical WinForms scroll bar.</summary>
    Public Class UltraScrollBar
        Inherits Panel
        Implements ISupportInitialize

        Private mBar As System.Windows.Forms.ScrollBar
        Private mOrientation As Orientation = Orientation.Horizontal
        Private ReadOnly mInfo As ScrollBarInfo
        Private mMinimum As Integer
        Private mMaximum As Integer = 100
        Private mSmallChange As Integer = 1
        Private mLargeChange As Integer = 10
        Private mValue As Integer

        Public Shadows Event Scroll As ScrollEventHandler
        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mInfo = New ScrollBarInfo(Me)
            BuildBar()
        End Sub

        Public ReadOnly Property ScrollBarInfo As ScrollBarInfo
            Get
                Return mInfo
            End Get
        End Property

        Public Property NonAutoSize As Size
        ''' <summary>
        ''' Only stored here, and nothing in this stub reads it, while in the library it decides
        ''' whether application styling applies to the scroll bar.
        ''' </summary>
        Public Property UseAppStyling As Boolean = True

        Public Property Orientation As Orientation
            Get
                Return mOrientation
            End Get
            Set(ByVal value As Orientation)
                If value = mOrientation Then Return
                mOrientation = value
                BuildBar()
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return mMinimum
            End Get
            Set(ByVal value As Integer)
                mMinimum = value
                mBar.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return mMaximum
            End Get
            Set(ByVal value As Integer)
                mMaximum = Math.Max(value, mMinimum)
                mBar.Maximum = mMaximum
            End Set
        End Property

        Public Property SmallChange As Integer
            Get
                Return mSmallChange
            End Get
            Set(ByVal value As Integer)
                mSmallChange = value
                mBar.SmallChange = value
            End Set
        End Property

        Public Property LargeChange As Integer
            Get
                Return mLargeChange
            End Get
            Set(ByVal value As Integer)
                mLargeChange = value
                mBar.LargeChange = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return mBar.Value
            End Get
            Set(ByVal value As Integer)
                mBar.Value = Math.Max(mMinimum, Math.Min(mMaximum, value))
            End Set
        End Property

        Private Sub BuildBar()
            Dim oldValue As Integer = If(mBar Is Nothing, mValue, mBar.Value)
            If mBar IsNot Nothing Then
                Controls.Remove(mBar)
                mBar.Dispose()
            End If
            If mOrientation = Orientation.Vertical Then
                mBar = New VScrollBar()
            Else
                mBar = New HScrollBar()
            End If
            mBar.Dock = DockStyle.Fill
            mBar.Minimum = mMinimum
            mBar.Maximum = mMaximum
            mBar.SmallChange = mSmallChange
            mBar.LargeChange = mLargeChange
            mBar.Value = Math.Max(mMinimum, Math.Min(mMaximum, oldValue))
            AddHandler mBar.Scroll, Sub(s, e) RaiseEvent Scroll(Me, e)
            AddHandler mBar.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
            Controls.Add(mBar)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

End Namespace
