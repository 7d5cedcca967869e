' Shows how each system payment method maps to a fiscal-module payment method in a grid and lets
' the user edit one mapping at a time. The hidden FiskalFormaUhradyID column supplies the readable
' FiskalForma text for each row. The Edit toolbar tool opens a dialog for the selected row's ID,
' and Refresh or a confirmed edit reloads the list through NacistFormyUhrad.
Imports Core.DA
Imports Core.BL
Imports Core.hardware
Imports CoreHard

Namespace Setting.ActiveXControls
Partial Public Class sctlSetFT4000
  Inherits System.Windows.Forms.UserControl

  ' --------------------------------------------------- ÚHRADY ---------------------------------------------------

  Private Sub grdFormaUhrady_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdFormaUhrady.InitializeLayout
    With e.Layout
      .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
      ' Clicking a cell selects the whole row, one row at most, which EditFormaUhrady relies on
      ' when it reads Selected.Rows(0).
      .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
      .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
      .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
      .Bands(0).ColHeaderLines = 2
      .Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
      .ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Vertical
    End With
    ' The ID columns stay in each row for InitializeRow and EditFormaUhrady but are hidden from
    ' the user.
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("ID").Hidden = True
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("FiskalFormaUhradyID").Hidden = True
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("FormaUhrady").Header.Caption = "Forma úhrady (systém)"
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("FiskalForma").Header.Caption = "Forma úhrady (fiskální modul)"
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("FormaUhrady").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
    grdFormaUhrady.DisplayLayout.Bands(0).Columns("FormaUhrady").CellAppearance.FontData.Name = "Arial"

  End Sub


  Private Sub grdFormaUhrady_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdFormaUhrady.InitializeRow

    ' The stored number is turned into the FT4000Control.FormaUhrady member name, so a number with
    ' no matching member shows as the number's own text.
    e.Row.Cells("FiskalForma").Value = CType(CInt(e.Row.Cells("FiskalFormaUhradyID").Value), FT4000Control.FormaUhrady).ToString

  End Sub

  Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    ' Any other tool key falls through and does nothing.
    Select Case e.Tool.Key
      Case "Edit" : EditFormaUhrady()
      Case "Refresh" : NacistFormyUhrad()
    End Select

  End Sub

  Private Sub EditFormaUhrady()

    ' Does nothing without a selected row. Single-row selection makes Rows(0) the chosen mapping. Appending ""
    ' and using Val turn an empty ID into 0.
    If grdFormaUhrady.Selected.Rows.Count = 0 Then Exit Sub
    Using frm As New FT4000EditFormaUhrady(CInt(Val(grdFormaUhrady.Selected.Rows(0).Cells("ID").Value & "")))
    ' The list is reloaded only when the dialog returns OK, so a cancelled edit leaves the grid
    ' unchanged.
    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      NacistFormyUhrad()
    End If
    End Using

  End Sub

End Class

End Namespace
