' Stand-in for Infragistics.Win.UltraWinForm (outside code): UltraFormManager (form caption styling,
' kept without effect: the form keeps its own Windows caption) and its dock areas.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinForm

    Public Enum DockedPosition
        Top = 0
        Bottom
        Left
        Right
    End Enum

    Public Enum UltraFormStyle
        [Default] = 0
        Office2007
        Office2010
        Office2010Black
        Office2013
    End Enum

    Public Class FormStyleSettings
        Public Property Style As UltraFormStyle
        Public Property CaptionAreaAppearance As Appearance
        Public Property FormDisplayStyle As Object
        Public Property Appearance As Appearance
    End Class

    Public Class UltraFormManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Form As Form
        Public ReadOnly Property FormStyleSettings As New FormStyleSettings()
        Public Property UseAppStyling As Boolean = True
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Form IsNot Nothing AndAlso FormStyleSettings.CaptionAreaAppearance IsNot Nothing AndAlso
               FormStyleSettings.CaptionAreaAppearance.Image IsNot Nothing Then
                Dim img As Image = FormStyleSettings.CaptionAreaAppearance.GetImage(Nothing)
                If img IsNot Nothing Then Form.Icon = Icon.FromHandle(New Bitmap(img, 16, 16).GetHicon())
            End If
        End Sub
    End Class

    ''' <summary>A dock area of the form manager's frame: an empty strip on one side of the form.</summary>
    Public Class UltraFormDockArea
        Inherits Panel

        Private mPosition As DockedPosition

        Public Property FormManager As UltraFormManager
        Public Property InitialResizeAreaExtent As Integer

        Public Property DockedPosition As DockedPosition
            Get
                Return mPosition
            End Get
            Set(ByVal value As DockedPosition)
                mPosition = value
                Select Case value
                    Case DockedPosition.Top
                        Dock = DockStyle.Top
                    Case DockedPosition.Bottom
                        Dock = DockStyle.Bottom
                    Case DockedPosition.Left
                        Dock = DockStyle.Left
                    Case Else
                        Dock = DockStyle.Right
                End Select
                ' The form keeps its own caption and borders, so the frame strips take no room.
                Size = Size.Empty
            End Set
        End Property
    End Class

End Namespace
