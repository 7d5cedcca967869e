' Stand-in for Infragistics.Win.UltraActivityIndicator (outside code): an activity indicator that runs
' a marquee progress bar between Start and Stop.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraActivityIndicator

    Public Enum ActivityIndicatorViewStyle
        [Default] = 0
        Marquee
        Rectangle
        Aero
    End Enum

    Public Class UltraActivityIndicator
        Inherits ProgressBar
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            Style = ProgressBarStyle.Continuous
            MarqueeAnimationSpeed = 0
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        ''' <summary>
        ''' ViewStyle, MarqueeFillAppearance, BorderStyle and UseOsThemes are only stored; the
        ''' control always draws as a WinForms progress bar, unlike Infragistics, which draws
        ''' according to ViewStyle.
        ''' </summary>
        Public Property ViewStyle As ActivityIndicatorViewStyle
        Public Property MarqueeFillAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property AnimationSpeed As Integer = 50

        Public ReadOnly Property IsAnimating As Boolean
            Get
                Return Style = ProgressBarStyle.Marquee
            End Get
        End Property

        Public Sub Start()
            MarqueeAnimationSpeed = Math.Max(10, AnimationSpeed)
            Style = ProgressBarStyle.Marquee
        End Sub

        Public Sub Start(ByVal restart As Boolean)
            If restart Then Value = Minimum
            Start()
        End Sub

        Public Sub [Stop]()
            Style = ProgressBarStyle.Continuous
            MarqueeAnimationSpeed = 0
            Value = Minimum
        End Sub
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

End Namespace
