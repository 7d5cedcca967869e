' A user control that lists price levels from GLOBAL_CenoveHladiny in a grid and offers toolbar
' actions to add, edit, delete, export and refresh them. Nacist reloads the grid and then calls
' Set_Tlacitka, which enables or disables Edit and Delete to match the grid selection; grid key,
' mouse and double-click events call back into these. Add and Edit open an EditCenovaHladina
' dialog and reload the grid only when it returns OK. Delete refuses the row with ID 0, refuses
' users who are not supervisors, and refuses levels still used by contacts. Errors caught in the
' handlers go through ZobrazitChybu.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports ADODB
Imports System.Data.SqlClient
Imports Macros
Imports Core.Hromadak.ObchodniPodminky
Imports Core.Ceny.Simulace
Imports Core.HlavniModul.Ceny
Imports Core.NETCore

Namespace Ceny.ActiveXControls
Partial Public Class ctlCenoveHladiny

  ''' <summary>
  ''' Reloads every price level ordered by ID. The wait cursor is set on both this control and the
  ''' main form, and DoEvents lets it paint before the query blocks. The reset after the Try still
  ''' runs when loading fails, because the exception is caught and reported.
  ''' </summary>
  Public Sub Nacist()
    Application.DoEvents()
    Cursor = Cursors.WaitCursor
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
    Application.DoEvents()
    Try


      ' A null Referencni counts as 0, so the column always reads 'ANO' or 'NE'. The aliases ID,
      ' Nazev, Rabat and Referencni must match the column names used in Grd_InitializeLayout, Edit
      ' and Delete.
      Dim sSql As String = "SELECT " & _
                           "     ID , " & _
                           "					Nazev, " & _
                           "					Rabat_Procenta as Rabat, " & _
                           "					CASE WHEN isnull(Referencni,0)=1 THEN 'ANO' ELSE 'NE' END as Referencni" & _
                           " FROM			GLOBAL_CenoveHladiny " & _
                           " ORDER BY  ID "

      Dim Comm As New SqlClient.SqlDataAdapter(sSql, NETCore.Database.Connection)
      Dim Data As New DataSet
      Dim Dv As New DataView
      Comm.Fill(Data, "Tbl")
      Dv.Table = Data.Tables(0)
      Grd.DataSource = Dv.Table
      NETCore.Database.Close(Comm)

      ' Rebinding the grid can change the selection, so the button states are re-evaluated here.
      Set_Tlacitka()


    Catch ex As Exception
      ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod().ToString(), ex)
    End Try
    Application.DoEvents()
    Cursor = Cursors.Default
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Reports an error caught in Metoda. Under the Events interface the error goes to the event list
  ''' instead of a message box.
  ''' </summary>
  Private Sub ZobrazitChybu(ByVal Metoda As String, ByVal ex As Exception)
    ' The user's interface type decides whether the error goes to the event list or to a message
    ' box.
    If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
      NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + Metoda + " " + ex.ToString())
    Else
      MsgBox("Chyba v : " + Metoda + " " + ex.ToString(), MsgBoxStyle.Exclamation)
    End If
  End Sub

  Public Sub New()
    ' Tato metoda je vyžadována návrhářem Windows Form.
    InitializeComponent()
    ' Sets the Edit and Delete buttons to match the grid selection before Nacist has loaded any
    ' data.
    Set_Tlacitka()
    ' Zde přidejte libovolný inicializační kód.
  End Sub

  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    ' Only one row can be selected, so Edit and Delete always act on Selected.Rows(0).
    e.Layout.Override.SelectTypeRow = SelectType.Single

    e.Layout.Bands(0).Columns("ID").Hidden = True
    e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2#>")
    e.Layout.Bands(0).Columns("Rabat").Header.Caption = Translator.LocalizedStringByKey("<LS:3#>")
    e.Layout.Bands(0).Columns("Referencni").Header.Caption = "Referenční"
    ' Nazev is placed right after the hidden ID column.
    e.Layout.Bands(0).Columns("Nazev").Header.VisiblePosition = 1

    e.Layout.Bands(0).Columns("Rabat").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
    ' The discount shows two decimals: 5 appears as "5.00" and 12.5 as "12.50".
    e.Layout.Bands(0).Columns("Rabat").Format = "##0.00"

    e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
  End Sub
  ''' <summary>
  ''' Enables Edit and Delete only while at least one row is selected. No other tool is changed.
  ''' </summary>
  Private Sub Set_Tlacitka()

    If Grd.Selected.Rows.Count > 0 Then
      UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
      UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

    Else
      UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
      UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False

    End If

  End Sub
  ''' <summary>
  ''' Keyboard navigation can change the selection, so the buttons are refreshed after each key
  ''' press.
  ''' </summary>
  Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
    Set_Tlacitka()
  End Sub
  ''' <summary>
  ''' A click can change the selection, so the buttons are refreshed after each mouse release.
  ''' </summary>
  Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
    Set_Tlacitka()
  End Sub

  Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    Try
      ' Tool keys are matched as literal strings. A key not listed here does nothing.
      Select Case e.Tool.Key
        Case "Edit"
          Edit()
        Case "Export"
          NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
        Case "Add"
          Add()
        Case "Delete"
          Delete()
        Case "Aktualizovat"
          Nacist()
      End Select
    Catch ex As Exception
      ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod().ToString(), ex)
    End Try
  End Sub

  Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    Dim Grid As UltraGrid
    Grid = DirectCast(sender, UltraGrid)

    Dim _UIElement As Infragistics.Win.UIElement
    Dim RowUI As Infragistics.Win.UltraWinGrid.RowUIElement

    ' The element last under the mouse decides whether the double-click hit a row. A double-click
    ' on a header or an empty area finds no RowUIElement ancestor and exits without editing. Edit
    ' still acts on the selected row, not on the element found here.
    _UIElement = Grid.DisplayLayout.UIElement.LastElementEntered

    If TypeOf _UIElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
      RowUI = CType(_UIElement, Infragistics.Win.UltraWinGrid.RowUIElement)
    Else
      RowUI = CType(_UIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
      If RowUI Is Nothing Then
        Exit Sub
      End If
    End If
    Try


      Edit()

    Catch ex As Exception
      ZobrazitChybu(System.Reflection.MethodBase.GetCurrentMethod().ToString(), ex)
    End Try
  End Sub


  Private Sub Add()
    Dim Frm As EditCenovaHladina
    ' The ID is obtained from NewID before the dialog opens. The flag is True here and False in
    ' Edit.
    Frm = New EditCenovaHladina(NETCore.Database.NewID("GLOBAL_CenoveHladiny"), True)
    If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If
  End Sub

  Private Sub Edit()
    If Grd.Selected.Rows.Count = 0 Then Exit Sub
    Dim Frm As EditCenovaHladina
    ' Opens the dialog for the ID in the first selected row.
    Frm = New EditCenovaHladina(CInt(Grd.Selected.Rows(0).Cells("ID").Value), False)
    If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Nacist()
    End If
  End Sub

  Private Sub Delete()
    If Grd.Selected.Rows.Count = 0 Then Exit Sub
    ' The level with ID 0 can never be deleted; a localized message is shown instead.
    If Grd.Selected.Rows(0).Cells("ID").Value = 0 Then
      MsgBox(Translator.LocalizedStringByKey("<LS:4#>"), MsgBoxStyle.Information)
      Exit Sub
    End If
    ' Only supervisors may delete a level.
    If CurrentConnection.mdCurrent.User.IsSupervisor = False Then
      MsgBox(Translator.LocalizedStringByKey("<LS:5#>"), MsgBoxStyle.Information)
      Exit Sub
    End If
    Dim Rs As New Recordset
    ' Counts the contacts whose CenovaSkupina points at this level. For example, if 3 contacts use
    ' it, the message shows 3 between two localized texts and nothing is deleted.
    Rs.Open("SELECT count(ID) as cid from SYSTEM_Kontakty WHERE CenovaSkupina=" & Grd.Selected.Rows(0).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

    If Rs.EOF = False Then
      ' Appending "" and applying Val turns a null count into 0.
      If Val(Rs.Fields("cid").Value & "") > 0 Then
        MsgBox(Translator.LocalizedStringByKey("<LS:6#>") & Val(Rs.Fields("cid").Value & "") & Translator.LocalizedStringByKey("<LS:7#>"), MsgBoxStyle.Information)

      Else


        ' DeleteRecord receives a confirmation text, and the grid is reloaded afterwards.
        Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_CenoveHladiny", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, "Opravdu odstranit vybraný záznam?")

        Nacist()
      End If
    End If
    ' The recordset is closed in both branches.
    Rs.Close()
    Rs = Nothing
  End Sub

  ''' <summary>
  ''' A find event simply reloads the full list through Nacist.
  ''' </summary>
  Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy)
    Nacist()
  End Sub
End Class
End Namespace
