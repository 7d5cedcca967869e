' Stand-in for Infragistics.Win.UltraWinToolTip (outside code): UltraToolTipManager shows the title and
' text of each control's UltraToolTipInfo with a WinForms ToolTip.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolTip

    Public Class UltraToolTipInfo
        Public Sub New()
        End Sub

        Public Sub New(ByVal toolTipText As String, ByVal toolTipImage As ToolTipImage, ByVal toolTipTitle As String, ByVal enabled As DefaultableBoolean)
            Me.ToolTipText = toolTipText
            Me.ToolTipImage = toolTipImage
            Me.ToolTipTitle = toolTipTitle
            Me.Enabled = enabled
        End Sub

        Public Property ToolTipText As String
        Public Property ToolTipTitle As String
        Public Property ToolTipImage As ToolTipImage
        Public Property Enabled As DefaultableBoolean
        Public Property Appearance As Appearance
    End Class

    Public Class UltraToolTipManager
        Inherits Component

        Private ReadOnly mTip As New ToolTip()
        Private ReadOnly mInfos As New Dictionary(Of Control, UltraToolTipInfo)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ContainingControl As ContainerControl
        Public Property DisplayStyle As ToolTipDisplayStyle

        Public Property InitialDelay As Integer
            Get
                Return mTip.InitialDelay
            End Get
            Set(ByVal value As Integer)
                mTip.InitialDelay = value
            End Set
        End Property

        Public Property AutoPopDelay As Integer
            Get
                Return mTip.AutoPopDelay
            End Get
            Set(ByVal value As Integer)
                mTip.AutoPopDelay = value
            End Set
        End Property

        Public Sub SetUltraToolTip(ByVal control As Control, ByVal info As UltraToolTipInfo)
            If control Is Nothing Then Return
            If info Is Nothing OrElse info.Enabled = DefaultableBoolean.False Then
                mInfos.Remove(control)
                mTip.SetToolTip(control, Nothing)
                Return
            End If
            mInfos(control) = info
            Dim text As String = info.ToolTipText
            If Not String.IsNullOrEmpty(info.ToolTipTitle) AndAlso info.ToolTipTitle <> info.ToolTipText Then
                text = info.ToolTipTitle & Environment.NewLine & info.ToolTipText
            End If
            mTip.SetToolTip(control, text)
        End Sub

        ''' <summary>
        ''' The tip text reaches the WinForms ToolTip only inside SetUltraToolTip. A control without
        ''' one gets a new info that is never stored, so editing the returned object later changes
        ''' nothing on screen in this stub, unlike the library, where editing GetUltraToolTip's
        ''' result updates that control's tip.
        ''' </summary>
        Public Function GetUltraToolTip(ByVal control As Control) As UltraToolTipInfo
            Dim info As UltraToolTipInfo = Nothing
            If control IsNot Nothing AndAlso mInfos.TryGetValue(control, info) Then Return info
            Return New UltraToolTipInfo()
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
