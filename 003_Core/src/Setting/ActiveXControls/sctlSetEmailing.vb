' A user control that lists the print report groups with their email subject and body in a grid,
' and opens an editor for the selected group. Nacist asks the find bar for the query text, binds
' the result to the grid and then updates the Edit toolbar button. The find bar, the Aktualizovat
' tool and a dialog closed with OK each call Nacist again. Set_Tlacitka runs after key and mouse
' input so Edit is enabled only while a row is selected, because Edit reads the first selected
' row.
Imports Core.NETCore.ADO
Imports Core.NETCore.Database
Imports Core.NETCore.DateFunctions
Imports Core.NETCore.VZ
Imports Core.CurrentConnection
Imports Core.NETCore.Exporting

Namespace Setting.ActiveXControls
Public Class sctlSetEmailing
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' AxFindBar1 is created inside InitializeComponent, so the find bar can only be set up
        ' after that call.
        AxFindBar1.Init_FindBar("Nazev:Název tiskopisu", "<ALL>", "", "")
    End Sub

    ''' <summary>
    ''' Always False; this control saves nothing itself, and edits are saved through the SetEmailing
    ''' dialog.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property

#Region "GridLabel"
    ''' <summary>
    ''' The grid label properties keep no state of their own and read or write the grid's caption
    ''' text and caption colors directly.
    ''' </summary>
    Public Property p_GridLabelText() As String
        Get
            p_GridLabelText = Me.Grd.Text
        End Get
        Set(ByVal pVal As String)
            Me.Grd.Text = pVal
        End Set
    End Property

    Public Property p_GridLabelBackColor() As System.Drawing.Color
        Get
            p_GridLabelBackColor = Me.Grd.DisplayLayout.CaptionAppearance.BackColor
        End Get
        Set(ByVal pVal As System.Drawing.Color)
            Me.Grd.DisplayLayout.CaptionAppearance.BackColor = pVal
        End Set
    End Property

    Public Property p_GridLabelForeColor() As System.Drawing.Color
        Get
            p_GridLabelForeColor = Me.Grd.DisplayLayout.CaptionAppearance.ForeColor
        End Get
        Set(ByVal pVal As System.Drawing.Color)
            Me.Grd.DisplayLayout.CaptionAppearance.ForeColor = pVal
        End Set
    End Property

#End Region

#Region "Nacist"

    Public Sub Nacist()
        Try
            ' isnull turns a missing subject or body into an empty string, so the grid shows blank
            ' text rather than nulls.
            Dim Qry As String = "SELECT      ID," & _
                                "             Nazev," & _
                                "             isnull(Email_Subject,'') as Email_Subject," & _
                                "            isnull(Email_Body,'') as Email_Body" & _
                                " FROM       PRINT_Report_Skupiny "

            ' The base query goes to the find bar, and the text it returns is what runs. Ordering
            ' is added afterwards by wrapping that text as a derived table, so the ORDER BY stays
            ' outside whatever the find bar produced.
            Qry = AxFindBar1.SQL_GetTextQry(Qry)

            Qry = "SELECT * from (" & Qry & ") DTBL ORDER BY   Nazev"


            Dim oDataAdapter As SqlClient.SqlDataAdapter
            Dim oDataSet As New DataSet()

            ' Each load fills a new DataSet and rebinds the grid, which replaces the previous
            ' rows.
            oDataAdapter = New SqlClient.SqlDataAdapter(Qry, NETCore.Database.Connection)
            oDataSet.Clear()
            oDataAdapter.Fill(oDataSet, "Nazvy")
            Grd.SetDataBinding(oDataSet, "Nazvy")
            NETCore.Database.Close(oDataAdapter)

            ' Rebinding can change the selection, so the Edit button state is recomputed after
            ' each load.
            Set_Tlacitka()
        Catch ex As Exception
            ' In the Events interface the error is logged as an event instead of a modal message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs when data is bound. The column keys here must match the aliases in Nacist's query, so
    ''' renaming a column there means renaming it here as well.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' A click selects the whole row, and only one row can be selected at a time, which matches
        ' Edit's use of row 0.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        ' ID is hidden but still read by Edit to open the dialog.
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = "Název tiskové skupiny"
        e.Layout.Bands(0).Columns("Email_Subject").Header.Caption = "Předmět emailu"
        e.Layout.Bands(0).Columns("Email_Body").Header.Caption = "Text emailu"

        e.Layout.Bands(0).Columns("Nazev").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Email_Subject").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Email_Body").Header.VisiblePosition = 3

        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeadersVisible = True


        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True


        ' Runs after the defaults above, so whatever it applies to Grd comes after them.
        AxFindBar1.LoadVzhled(Grd, "NASTAVENI_TISKOPISU_DFAAArGD_97498")
    End Sub


    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Edit()
        ' Val turns the ID cell into a number. If no row is selected, Rows(0) throws, which the
        ' Set_Tlacitka check and the double-click Try guard against. The list is reloaded only
        ' when the dialog returns OK.
        Using f As New SetEmailing(Val(Grd.Selected.Rows(0).Cells("ID").Value))
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        End Using
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' Finds the row under the pointer. A double-click on a header or an empty area has no
        ' RowUIElement ancestor and is ignored.
        Dim el As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim rowUI As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf el Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowUI = CType(el, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowUI = el.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If rowUI Is Nothing Then Exit Sub
        End If
        ' Any error from Edit is silently swallowed here.
        Try
            Edit()
        Catch
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Edit" : Edit()
            ' Exports every row of the grid as it is shown.
            Case "Export" : NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
            Case "Aktualizovat" : Nacist()

        End Select
    End Sub

    ''' <summary>
    ''' A search in the find bar reloads the grid with the new filter.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub

#End Region


End Class
End Namespace
