' Lets the user pick a TecDoc brand from a grid filled from TecDoc_Brands, showing only rows whose
' TecDoc_ID is neither null nor zero, sorted by name. A caller loads the grid with one of the
' Nacist overloads, which can preselect a TecDoc_ID or filter by a name pattern, then shows the
' form and reads TecDocBrand or SelectedID. The OK button, a double-click and FormClosing all
' require exactly one selected row whenever the grid has rows. OK copies that row into
' iTecDocBrand, while Cancel resets it. Toolbar commands add, edit or delete brands, or import
' missing brands from the TecDoc web service, and then reload the grid.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Core.NETCore.TecDoc.UI

Public Class frmGetTecDocBrand

  ''' <summary>
  ''' Result read through TecDocBrand: -1 after Nacist(Integer) or Cancel, -2 after OK on an empty
  ''' grid, otherwise the chosen row's TecDoc_ID and Name.
  ''' </summary>
  Private iTecDocBrand As NETCore.TecDoc.UI.TecDocBrand
  Private iSelected As Integer = -1
#Region "Buttons"
  Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' An empty grid still closes with OK, using ID -2 so the caller can tell it apart from the -1
    ' that Cancel sets.
    If Grd.Rows.Count = 0 Then
      iTecDocBrand.ID = -2
      iTecDocBrand.Name = ""
    Else
      ' With no row or several rows selected, the message is shown and the form stays open.
      If Grd.Selected.Rows.Count = 1 Then
        iTecDocBrand.ID = CType(Grd.Selected.Rows(0).Cells("TecDoc_ID").Value, Integer)
        iTecDocBrand.Name = CType(Grd.Selected.Rows(0).Cells("Name").Value, String)
      Else
        MsgBox(Translator.LocalizedStringByKey("<LS:2950#>"), MsgBoxStyle.Information)
        Exit Sub
      End If
    End If

    ' Close raises FormClosing, which checks the selection again while DialogResult is OK.
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub
  Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    iTecDocBrand.ID = -1
    iTecDocBrand.Name = ""
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
#End Region
#Region "Construstor"
  Sub New()
    InitializeComponent()
  End Sub
#End Region
  ''' <summary>
  ''' Meaningful only after the dialog has closed through OK or Cancel.
  ''' </summary>
  Public ReadOnly Property TecDocBrand() As TecDocBrand
    Get
      Return iTecDocBrand
    End Get
  End Property
#Region "Load Data"
  Public Sub Nacist(ByVal SelectedID As Integer)
    ' DoEvents before and after the cursor change lets the wait cursor appear on this form and the
    ' main form before the blocking query starts.
    Application.DoEvents()
    Me.Cursor = Cursors.WaitCursor
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
    Application.DoEvents()
    Try
      'kvulí nevyprázdnění
      Me.iTecDocBrand.ID = -1
      Me.iTecDocBrand.Name = ""
      Me.iSelected = SelectedID

      Dim strSQL As String = "SELECT     ID,TecDoc_ID,Name " &
                             "FROM TecDoc_Brands " &
                             "WHERE ISNULL(TecDoc_ID,0) <> 0 " &
                             "ORDER BY Name "

      Dim da As SqlClient.SqlDataAdapter
      Dim ds As New System.Data.DataSet
      ' The new DataSet holds only the "Tbl" table, so Tables(0) below is that table.
      da = New SqlClient.SqlDataAdapter(strSQL, NETCore.Database.Connection)
      da.Fill(ds, "Tbl")
      Grd.DataSource = ds.Tables(0)
      NETCore.Database.Close(da)

      'Vybrat první
      If Grd.Rows.Count > 0 Then
        Grd.Rows(0).Selected = True
        Grd.Rows(0).Activate()
      End If

      Dim ii As Integer = 0
      ' Only a positive ID is searched for. A match replaces the first-row selection and is
      ' scrolled to the top. Otherwise the first row stays selected, as it does after Nacist(-1)
      ' from Delete.
      If SelectedID > 0 Then
        For ii = 0 To Grd.Rows.Count - 1
          If Grd.Rows(ii).Cells("TecDoc_ID").Value = SelectedID Then
            Grd.Selected.Rows.Clear()
            Grd.ActiveRow = Grd.Rows(ii)
            Grd.ActiveRow.Selected = True

            Grd.ActiveRowScrollRegion.ScrollRowIntoView(Grd.Rows(ii))
            Grd.ActiveRowScrollRegion.FirstRow = Grd.Rows(ii)

            Exit For
          End If
        Next
      End If
    Catch ex As Exception
      ' The Events interface logs the error as an event instead of showing a message box.
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
    ' Runs after the Try block whether or not loading failed, so the cursors are always restored.
    Application.DoEvents()
    Me.Cursor = Cursors.Default
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
    Application.DoEvents()
  End Sub
  Public Sub Nacist(FindBrandName As String, ByVal Metod As Core.Enums.MetodaHledani)
    Application.DoEvents()
    Me.Cursor = Cursors.WaitCursor
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
    Application.DoEvents()
    Try
      ' Builds the LIKE pattern. For "BOS", Kdekoli gives "%BOS%", ZacatekPole gives "BOS%",
      ' KonecPole gives "%BOS", and PresnaHodnota or any other value leaves "BOS".
      Select Case Metod
        Case Enums.MetodaHledani.Kdekoli
          FindBrandName = "%" & FindBrandName & "%"
        Case Enums.MetodaHledani.ZacatekPole
          FindBrandName = FindBrandName & "%"
        Case Enums.MetodaHledani.KonecPole
          FindBrandName = "%" & FindBrandName
        Case Enums.MetodaHledani.PresnaHodnota
          FindBrandName = FindBrandName
      End Select
      ' Unlike the other overload, this one does not reset iTecDocBrand and does not preselect a
      ' row.
      Dim strSQL As String = "SELECT     ID, TecDoc_ID,Name FROM TecDoc_Brands WHERE Name Like @Name AND ISNULL(TecDoc_ID,0)<>0 Order by Name "

      Dim da As SqlClient.SqlDataAdapter
      Dim ds As New System.Data.DataSet
      da = New SqlClient.SqlDataAdapter(strSQL, NETCore.Database.Connection)
      ' Appending "" turns Nothing into an empty string, so the parameter always has a value.
      da.SelectCommand.Parameters.AddWithValue("@Name", FindBrandName & "")
      da.Fill(ds, "Tbl")
      Grd.DataSource = ds.Tables(0)

      NETCore.Database.Close(da)
      'Vybrat první
      If Grd.Rows.Count > 0 Then
        Grd.Rows(0).Selected = True
        Grd.Rows(0).Activate()
      End If

    Catch ex As Exception
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
    Application.DoEvents()
    Me.Cursor = Cursors.Default
    NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
    Application.DoEvents()
  End Sub
  ''' <summary>
  ''' Read straight from the grid, independent of iTecDocBrand. It returns -1 unless exactly one row
  ''' is selected.
  ''' </summary>
  Public ReadOnly Property SelectedID As Integer
    Get
      If Grd.Selected.Rows.Count = 1 Then
        Return CType(Grd.Selected.Rows(0).Cells("TecDoc_ID").Value, Integer)
      Else
        Return -1
      End If
    End Get

  End Property
  Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    Dim grid As UltraGrid = sender
    ' The element last under the mouse is walked up to its RowUIElement, so double-clicks on
    ' headers or empty grid space do nothing.
    Dim uie As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
    Dim row As RowUIElement
    If TypeOf uie Is RowUIElement Then
      row = uie
    Else
      row = uie.GetAncestor(GetType(RowUIElement))
      If row Is Nothing Then Exit Sub
    End If
    ' Uses the same validation and closing path as the OK button.
    Me.OK_Button_Click(sender, e)

  End Sub
  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    ' The database key stays hidden but is still read by Edit and Delete.
    e.Layout.Bands(0).Columns("ID").Hidden = True

    e.Layout.Bands(0).Columns("TecDoc_ID").Header.Caption = Translator.LocalizedStringByKey("<LS:2951#>")
    e.Layout.Bands(0).Columns("Name").Header.Caption = Translator.LocalizedStringByKey("<LS:2952#>")

    e.Layout.Bands(0).Columns("TecDoc_ID").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
    e.Layout.Bands(0).Columns("TecDoc_ID").Width = 100
    e.Layout.Bands(0).Columns("Name").Width = 350
  End Sub
#End Region

  ''' <summary>
  ''' Keeps keyboard focus on the grid each time the form is shown or activated.
  ''' </summary>
  Private Sub frmGetTecDocBrand_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Grd.Focus()
  End Sub
  Private Sub frmGetTecDocBrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Grd.Focus()
  End Sub


  ''' <summary>
  ''' Any close that carries OK with rows present but none selected is cancelled, and DialogResult
  ''' goes back to None so the form stays open.
  ''' </summary>
  Private Sub frmGetTecDocBrand_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
      If Grd.Selected.Rows.Count = 0 AndAlso Grd.Rows.Count > 0 Then
        MsgBox(Translator.LocalizedStringByKey("<LS:2950#>"), MsgBoxStyle.Information)
        e.Cancel = True
        Me.DialogResult = Windows.Forms.DialogResult.None
      End If
    End If
  End Sub

#Region "ToolBar"
  ''' <summary>
  ''' Tools are dispatched by key. TecDocUpdate runs only after the user confirms with Yes.
  ''' </summary>
  Private Sub UltraToolbarsManager1_ToolClick_1(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
    Select Case e.Tool.Key
      Case "Add"
        Add()
      Case "Edit"
        Edit()
      Case "Delete"
        Delete()
      Case "TecDocUpdate"
        If MsgBox(Translator.LocalizedStringByKey("<LS:2953#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        TecDocUpdate()
    End Select
  End Sub
  Private Sub Add()
    ' -1 with True opens the dialog for a new brand. After OK the grid reloads and preselects the
    ' returned TecDoc ID.
    Dim frm As New AddTecDocBrand(-1, True)
    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Me.Nacist(frm.TecDocID)
    End If
  End Sub
  Private Sub Edit()
    If Grd.Selected.Rows.Count = 0 Then Exit Sub
    ' The hidden database ID, not TecDoc_ID, identifies the row being edited.
    Dim frm As New AddTecDocBrand(CType(Grd.Selected.Rows(0).Cells("ID").Value, Integer), False)
    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      Me.Nacist(frm.TecDocID)
    End If
  End Sub
  Private Sub Delete()
    If Grd.Selected.Rows.Count > 0 Then
      If MsgBox(Translator.LocalizedStringByKey("<LS:2954#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
        ' One DELETE runs per selected row, keyed by its numeric ID.
        For i As Integer = 0 To Grd.Selected.Rows.Count - 1
          Dim cmd As New SqlCommand("DELETE TecDoc_Brands WHERE ID=" & Val(Grd.Selected.Rows(i).Cells("ID").Value & ""), NETCore.Database.Connection)
          cmd.ExecuteNonQuery()
        Next
      End If
    End If
    ' Reloads even when nothing was deleted, and the first row becomes selected.
    Me.Nacist(-1)
  End Sub
  Private Sub TecDocUpdate()
    Try
      ' Shows a one-step progress while the service is contacted.
      NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2955#>"))
      'Přidám dynamickou adresu, z důvodu že je nastavení entitní !!! ---> (Nekontrolovat vazba není)
      If Core.Setting.SettingForTecDoc.ActiveTecDocAccessViaEshop Then
        NETCore.TecDoc.UI.AddDynamicAdress()
      End If

      Dim cmd As New TecDocProxy.TecdocToCatService
      Dim request As New TecDocProxy.BrandsForAssortmentRequest
      Dim response As New TecDocProxy.BrandsForAssortmentResponse
      Dim iCount As Integer = 0

      ' The provider setting is sent as an Integer.
      request.provider = CInt(Core.Setting.SettingForTecDoc.Provider)
      response = cmd.getBrandsForAssortment(request)
      Dim l As Integer = 0
      For Each iBrand As TecDocProxy.BrandsForAssortmentRecord In response.data.array
        l += 1
        ' Progress counts 1-based over the records returned.
        NETCore.UserInterface.MainForm.GetNew.RaiseProgress(response.data.array.Length, l, Translator.LocalizedStringByKey("<LS:2956#>"))

        ' A brand is added only if neither its number nor its trimmed name already exists. A new
        ' number with an existing name is skipped, and iCount counts only the added brands.
        If NETCore.TecDoc.UI.TestBrandExist(iBrand.brandNo) = False And NETCore.TecDoc.UI.TestBrandExist(Trim$(iBrand.brandName & "")) = False Then
          NETCore.TecDoc.UI.AddBrand(CType(iBrand.brandNo, Integer), Trim$(iBrand.brandName & ""))
          iCount = iCount + 1
        End If
      Next
      MsgBox(Translator.LocalizedStringByKey("<LS:2957#>") & " " & iCount & " " & Translator.LocalizedStringByKey("<LS:2958#>"))
    Catch
      MsgBox(Translator.LocalizedStringByKey("<LS:2959#>") & " " & Err.Description.ToString)
    End Try
    ' Called with no arguments once the import finishes or fails.
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
  End Sub
#End Region
End Class
