' Used by its callers (Setting sctlSetPBX, Setting.Forms.set_NexSpan): fill a combo with the exchange kinds
' and select the stored one.
Namespace hardware
    Partial Public Class PBX

        ''' <summary>
        ''' Clears the list and adds the four exchange kinds, each with its enum number as DataValue
        ''' and its display text, then selects the stored kind; a stored number that matches none of
        ''' them leaves the first item (None) selected.
        ''' </summary>
        Public Shared Sub AddIntefaceType(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
            cbo.Items.Clear()
            cbo.Items.Add(CInt(PBXInterfaceType.None), "Žádná ústředna")
            cbo.Items.Add(CInt(PBXInterfaceType.NexSpan), "NexSpan")
            cbo.Items.Add(CInt(PBXInterfaceType.ThreeCX), "3CX")
            cbo.Items.Add(CInt(PBXInterfaceType.OmegaXapi), "Omega Xapi")
            SelectValue(cbo, Selected)
        End Sub

        ''' <summary>
        ''' Same pattern for the NexSpan connection kinds, of which only Standard (0) is listed, so
        ''' any stored number ends up on that one item.
        ''' </summary>
        Public Shared Sub AddNexSpanIntefaceType(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
            cbo.Items.Clear()
            cbo.Items.Add(CInt(NexspanInterfaceType.Standard), "CSTA (standard)")
            SelectValue(cbo, Selected)
        End Sub

        Private Shared Sub SelectValue(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
            ' Selecting index 0 first is the fallback when no item matches; the loop then stops at
            ' the first item whose number equals Selected.
            cbo.SelectedIndex = 0
            For i As Integer = 0 To cbo.Items.Count - 1
                ' Appending "" turns a Nothing DataValue into "", and Val("") gives 0, so such an
                ' item would match Selected = 0.
                If Val(cbo.Items(i).DataValue & "") = Selected Then
                    cbo.SelectedIndex = i
                    Exit For
                End If
            Next
        End Sub

    End Class
End Namespace
