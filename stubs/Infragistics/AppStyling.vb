' Stand-in for Infragistics.Win.AppStyling and AppStyling.Runtime (outside code): style files (.isl)
' are not loaded here (Load of a missing file is a no-op, as the callers expect); InboxControlStyler
' keeps the per-control settings it is given.
Imports Infragistics.Win

Namespace Infragistics.Win.AppStyling

    Public NotInheritable Class StyleManager
        Private Sub New()
        End Sub

        Private Shared mFileName As String

        ''' <summary>The style file last named by Load (Nothing after Reset or a missing file).</summary>
        Public Shared ReadOnly Property FileName As String
            Get
                Return mFileName
            End Get
        End Property

        Public Shared Event StyleChanged As EventHandler

        ''' <summary>Notes the style file; styles are not applied by this stand-in. A missing file is a no-op.</summary>
        Public Shared Function Load(ByVal fileName As String) As Boolean
            If String.IsNullOrEmpty(fileName) OrElse Not IO.File.Exists(fileName) Then Return False
            mFileName = fileName
            RaiseEvent StyleChanged(Nothing, EventArgs.Empty)
            Return True
        End Function

        Public Shared Sub Reset()
            mFileName = Nothing
            RaiseEvent StyleChanged(Nothing, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.AppStyling.Runtime

    Public Enum ApplyAppStyling
        [Default] = 0
        None
        UseControlDefault
        Text
        No
        Never
        Inherit
        [False]
        DoNotApply
        Disable
        Always
        All
    End Enum

    Public Class InboxControlStyleSettings
        Public Sub New()
        End Sub

        Public Sub New(ByVal applyAppStyling As DefaultableBoolean)
            Me.ApplyAppStyling = applyAppStyling
        End Sub

        Public Sub New(ByVal styleLibraryName As String, ByVal applyAppStyling As DefaultableBoolean)
            Me.StyleLibraryName = styleLibraryName
            Me.ApplyAppStyling = applyAppStyling
        End Sub

        Public Sub New(ByVal styleSetName As String, ByVal styleLibraryName As String, ByVal applyAppStyling As DefaultableBoolean)
            Me.StyleSetName = styleSetName
            Me.StyleLibraryName = styleLibraryName
            Me.ApplyAppStyling = applyAppStyling
        End Sub

        Public Property ApplyAppStyling As DefaultableBoolean
        Public Property StyleLibraryName As String
        Public Property StyleSetName As String
    End Class

    ''' <summary>Keeps style settings per WinForms control (used by style files, which are not loaded here).</summary>
    Public Class InboxControlStyler
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mSettings As New Dictionary(Of Control, InboxControlStyleSettings)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ApplyAppStyling As ApplyAppStyling

        Public Sub SetStyleSettings(ByVal control As Control, ByVal settings As InboxControlStyleSettings)
            If control Is Nothing Then Return
            If settings Is Nothing Then
                mSettings.Remove(control)
            Else
                mSettings(control) = settings
            End If
        End Sub

        Public Function GetStyleSettings(ByVal control As Control) As InboxControlStyleSettings
            Dim s As InboxControlStyleSettings = Nothing
            If control IsNot Nothing AndAlso mSettings.TryGetValue(control, s) Then Return s
            Return New InboxControlStyleSettings(DefaultableBoolean.Default)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Runtime of style files; as no .isl is loaded, it has nothing to apply.</summary>
    Public Class AppStylistRuntime
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property StyleLibraryName As String

        ''' <summary>Takes the style file named by StyleManager (none is applied here).</summary>
        Public Sub LoadFromStyleManager()
            StyleLibraryName = StyleManager.FileName
        End Sub
    End Class

End Namespace
