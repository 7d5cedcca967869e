' Infragistics draw filter that suppresses the focus rectangle on grid row selectors of data rows.
' GetPhasesToFilter chooses the phase in which each element is passed to DrawElement, which then
' decides per element.
Namespace NETCore.UI.DrawFilters
Public Class NoFocusRect
    Implements Infragistics.Win.IUIElementDrawFilter


    Public Function DrawElement(ByVal drawPhase As Infragistics.Win.DrawPhase, ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Boolean Implements Infragistics.Win.IUIElementDrawFilter.DrawElement

        ' Returning True in BeforeDrawFocus makes the control skip its focus drawing; selectors of
        ' rows that are not data rows fall through and return the default False, so their focus is
        ' drawn.
        If drawPhase = Infragistics.Win.DrawPhase.BeforeDrawFocus And TypeOf drawParams.Element Is Infragistics.Win.UltraWinGrid.RowSelectorUIElement Then
            Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
            row = drawParams.Element.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow))
            If row.IsDataRow Then
                Return True
            End If
        Else : Return True
        End If
    End Function

    Public Function GetPhasesToFilter(ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Infragistics.Win.DrawPhase Implements Infragistics.Win.IUIElementDrawFilter.GetPhasesToFilter
        If TypeOf drawParams.Element Is Infragistics.Win.UltraWinGrid.RowSelectorUIElement Then
            Return Infragistics.Win.DrawPhase.BeforeDrawFocus
        Else
            Return Infragistics.Win.DrawPhase.AfterDrawElement
        End If
    End Function
End Class
End Namespace
