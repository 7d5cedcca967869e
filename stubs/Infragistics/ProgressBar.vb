' Stand-in for Infragistics.Win.UltraWinProgressBar (outside code): UltraProgressBar on the
' WinForms ProgressBar, with its text drawn over the bar ("[Formatted]" shows the percentage).
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinProgressBar

    Public Class UltraProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mFillAppearance As AppearanceHolder
        Private mText As String = String.Empty
        Private ReadOnly mLabel As Label

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            ' Only the fill appearance's BackColor is used, as the bar's ForeColor; the library's
            ' control paints the fill with the whole appearance.
            mFillAppearance = New AppearanceHolder(Nothing, Sub(a) If Not a.BackColor.IsEmpty Then ForeColor = a.BackColor)
            mLabel = New Label()
            mLabel.Dock = DockStyle.Fill
            mLabel.TextAlign = ContentAlignment.MiddleCenter
            mLabel.BackColor = Color.Transparent
            Controls.Add(mLabel)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property FillAppearance As Appearance
            Get
                Return mFillAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mFillAppearance.Value = value
            End Set
        End Property

        ''' <summary>The text over the bar; "[Formatted]" and "[Percent]" show the percentage done.</summary>
        Public Overrides Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, String.Empty)
                ShowText()
            End Set
        End Property

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(ByVal value As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, value))
                ShowText()
            End Set
        End Property

        Public ReadOnly Property Percent As Integer
            Get
                If Maximum = Minimum Then Return 0
                Return CInt(Math.Round((MyBase.Value - Minimum) * 100.0 / (Maximum - Minimum)))
            End Get
        End Property

        Public Property PercentFormat As String
        ''' <summary>
        ''' These drawing options are stored only, and nothing in this stub reads them, whereas the
        ''' library's control applies them when it paints.
        ''' </summary>
        Public Property BorderStyle As UIElementBorderStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property SegmentWidth As Integer

        Public Property TextVisible As Boolean
            Get
                Return mLabel.Visible
            End Get
            Set(ByVal value As Boolean)
                mLabel.Visible = value
            End Set
        End Property

        Private Sub ShowText()
            Dim pct As String = If(String.IsNullOrEmpty(PercentFormat), Percent & " %", Percent.ToString(PercentFormat))
            mLabel.Text = mText.Replace("[Formatted]", pct).Replace("[Percent]", pct).Replace("[Value]", MyBase.Value.ToString()).Replace("[Maximum]", Maximum.ToString())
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
