' Lists every row of PROVOZOVNY_CIS_Strediska in the Grd grid, joined with its manager's name and
' its PROVOZOVNY entry, and lets the user add, edit, delete, export and reload those rows from
' UltraToolbarsManager1. The public Nacist(Integer) stores an id and reloads; the private Nacist
' queries, binds the grid and then calls Set_Tlacitka so the toolbar matches the selection. Add,
' Edit and Delete open the Add_Stredisko dialog or run a DELETE, then reload and raise
' SetChange_Strediska. When ReadOnlyList is True, these three actions only show a message.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.Misc

Namespace Setting.ActiveXControls
Public Class sctlStrediska
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Stays -1 until Nacist(Integer) sets it; Add and Edit pass it to Add_Stredisko as the second
    ''' argument.
    ''' </summary>
    Dim iIDProvozovna As Integer = -1

    ''' <summary>
    ''' When True, Add, Edit and Delete only show an information message; it is read and written
    ''' through ReadOnlyList.
    ''' </summary>
    Dim iReadOnly As Boolean = False

    Sub Nacist(ByVal IDProvozovna As Integer)
        ' Stored before the reload so that later Add and Edit calls pass this id to the dialog.
        Me.iIDProvozovna = IDProvozovna
        Nacist()
    End Sub


    Private Sub Nacist()
        Try
            ' Each name part goes through isnull(…,'') so one missing part cannot make the whole
            ' name NULL. With no joined user, all parts are '' and the result is three spaces,
            ' which LTRIM turns into ''. NULLIF then makes that NULL, and the outer isnull puts
            ' the fixed placeholder in its place. With first name A and surname B, the result is '
            ' A B ' and LTRIM leaves 'A B '. PrintOrder 1 maps to one label; any other value, NULL
            ' included, maps to the other.
            Dim sSQL As String = "" & _
                "SELECT " & _
                "     PROVOZOVNY_CIS_Strediska.ID, " & _
                "           PROVOZOVNY_CIS_Strediska.Number,  " & _
                "            PROVOZOVNY_CIS_Strediska.Nazev , " & _
                "           '(' + PROVOZOVNY.Cislo + ') - ' + PROVOZOVNY.Nazev as Provozovna , " & _
                "           isnull( NULLIF(LTRIM(isnull(Titul_Pred,'') + ' ' + isnull(Jmeno,'') + ' ' + isnull(Prijmeni,'') + ' ' + isnull(Titul_Za,'')),'') ,'<není>') as Vedouci, " & _
                "           CASE WHEN ISNULL(PrintOrder,0)=1 THEN 'Ano' ELSE 'Ne' END as TiskVydejky " & _
                "FROM " & _
                "      PROVOZOVNY_CIS_Strediska   " & _
                "          LEFT JOIN  " & _
                "          UZIVATELE ON PROVOZOVNY_CIS_Strediska.ID_Vedouci = UZIVATELE.ID " & _
                "           LEFT JOIN " & _
                "           PROVOZOVNY ON PROVOZOVNY_CIS_Strediska.ID_Provozovna = PROVOZOVNY.ID  " & _
                ""


            ' The query is wrapped as a derived table and its result is ordered by Number.
            sSQL = "SELECT * from (" & sSQL & ") DTBL Order by  Number"
            Dim oDA As New SqlClient.SqlDataAdapter(sSQL, Core.NETCore.Database.Connection)
            Dim oDs As New DataSet
            ' The table name "Tbl" must match the data member given to SetDataBinding on the next
            ' line.
            oDA.Fill(oDs, "Tbl")
            ' Binding raises Grd_InitializeLayout, which looks up columns by the aliases in the
            ' query above.
            Grd.SetDataBinding(oDs, "Tbl")

            NETCore.Database.Close(oDA)

            ' Rebinding replaces the rows, so the Edit and Delete buttons are set again from the
            ' new selection.
            Set_Tlacitka()

        Catch ex As Exception
            ' In the Events interface the error goes to the event list; otherwise it is shown in a
            ' message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub

#Region "UltraGrid"

    ''' <summary>
    ''' Column 0 is the ID from the query. It stays hidden but is still read by Edit and Delete. A
    ''' caption or width set for a column name that the query does not return raises an error, which
    ''' the Catch shows.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            'Chovani gridu
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.Bands(0).Columns(0).Hidden = True

            e.Layout.Bands(0).Columns("Number").Header.Caption = Translator.LocalizedStringByKey("<LS:1677#>")
            e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1678#>")
            e.Layout.Bands(0).Columns("Provozovna").Header.Caption = Translator.LocalizedStringByKey("<LS:1679#>")
            e.Layout.Bands(0).Columns("Vedouci").Header.Caption = Translator.LocalizedStringByKey("<LS:1680#>")
            e.Layout.Bands(0).Columns("TiskVydejky").Header.Caption = "Tisk výdejky"

            e.Layout.Bands(0).Columns("Number").Width = 80
            e.Layout.Bands(0).Columns("Nazev").Width = 180
            e.Layout.Bands(0).Columns("Provozovna").Width = 180
            e.Layout.Bands(0).Columns("Vedouci").Width = 150
            e.Layout.Bands(0).Columns("TiskVydejky").Width = 50

            e.Layout.Bands(0).Columns("Number").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            e.Layout.Bands(0).Columns("Number").CellAppearance.FontData.Name = "Arial"
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Name = "Arial"

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub


    ''' <summary>
    ''' Edit is enabled only with exactly one selected row. Delete is enabled with one or more. Edit
    ''' and Double-click rely on this, because Edit reads Selected.Rows(0).
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Me.Grd.Selected.Rows.Count

            Case 0 '0 vybrane

                Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False


            Case 1 '1 vybrany

                Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

            Case Else ' vic vybranych

                Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True


        End Select

    End Sub


#End Region

    Sub Add()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1681#>"), MsgBoxStyle.Information)
        Else
            ' A new id is taken before the dialog opens, and True is passed as the third argument,
            ' where Edit passes False. The list is reloaded and SetChange_Strediska raised only
            ' when the dialog returns OK.
            Using oStredisko As New Core.Setting.ActiveXControls.EditForms.Add_Stredisko(Core.NETCore.Database.NewID("PROVOZOVNY_CIS_Strediska"), iIDProvozovna, True)
            If oStredisko.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Nacist()
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Strediska)
            End If
            End Using
        End If
    End Sub

    Private Sub Edit()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1681#>"), MsgBoxStyle.Information)
        Else


            ' Takes the ID of the first selected row; the callers allow Edit only when exactly one
            ' row is selected.
            Using oStredisko As New Core.Setting.ActiveXControls.EditForms.Add_Stredisko(CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value), Me.iIDProvozovna, False)
            If oStredisko.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Nacist()
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Strediska)
            End If
            End Using
        End If
    End Sub

    Private Sub Delete()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1681#>"), MsgBoxStyle.Information)
        Else
            ' Rows are deleted one at a time, with no transaction. If one delete fails, the
            ' earlier deletions stay, the error is shown and the list is still reloaded.
            If MsgBox(Translator.LocalizedStringByKey("<LS:1682#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' One command and one parameter serve every selected row; only the parameter value
            ' changes inside the loop.
            Dim xCmd As New ADODB.Command
            xCmd.ActiveConnection = Core.CurrentConnection.mdCurrent.ADO
            ' The ? is the positional ADO placeholder filled by the single appended parameter.
            xCmd.CommandText = "DELETE PROVOZOVNY_CIS_Strediska WHERE ID=?"
            Dim xParam As ADODB.Parameter = xCmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, 0)
            xCmd.Parameters.Append(xParam)
            Dim xAffected As Object = Nothing
            Try
            ' The loop reads Selected.Rows from the grid while it is still bound to the old data;
            ' the reload comes only after the loop.
            For i As Integer = 0 To Me.Grd.Selected.Rows.Count - 1
                xParam.Value = CInt(Me.Grd.Selected.Rows(i).Cells("ID").Value)
                xCmd.Execute(xAffected)
            Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            Nacist()
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Strediska)
        End If
    End Sub


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Keys are the tool keys of UltraToolbarsManager1; a key that is not listed does
            ' nothing.
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()

                Case "Delete"
                    Delete()
                Case "Export"
                    ' Exports straight from Grd with no reload first.
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
                Case "Aktualizovat"
                    ' Reloads with the id already stored in iIDProvozovna.
                    Nacist()
            End Select
        Catch
        End Try
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim UltraGrid As UltraGrid = CType(sender, UltraGrid)

        ' The element last under the pointer decides whether the double-click counts. A
        ' double-click on a column header or on empty grid space has no RowUIElement in its
        ' ancestor chain, so the method exits without editing.
        Dim el As Infragistics.Win.UIElement = UltraGrid.DisplayLayout.UIElement.LastElementEntered
        Dim row As RowUIElement

        If TypeOf el Is RowUIElement Then
            row = CType(el, RowUIElement)
        Else
            row = CType(el.GetAncestor(GetType(RowUIElement)), RowUIElement)

            If row Is Nothing Then
                Exit Sub
            End If
        End If

        ' Edit opens only for a single selected row, matching the state of the Edit button.
        If Me.Grd.Selected.Rows.Count = 1 Then
            Me.Edit()
        End If
    End Sub


    ''' <summary>
    ''' Selection can change through the grid event, a key or a mouse click; each of the three
    ''' handlers re-evaluates the buttons.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Property ReadOnlyList() As Boolean
        Get
            Return Me.iReadOnly
        End Get
        Set(value As Boolean)
            Me.iReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' A find request only reloads the whole list.
    ''' </summary>
    Private Sub AxFindBar1_Find(e As AXFindBar.FindEventRaiseBy)
        Nacist()
    End Sub

    '*******************************************************************************************
    'SettingChange
    '********************************************************************************************
    Public Event SettingChange()

    ''' <summary>
    ''' Always returns False, whatever the state of the control.
    ''' </summary>
    ReadOnly Property AllowSave() As Boolean
        Get
            ''DO NOT CHANGE !!!  ZRUSI VSECHNY ULOZENI na Pozici
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Starts False and is exposed read-only through SettingChanged.
    ''' </summary>
    Dim iSettingChange As Boolean = False
    ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

End Class


End Namespace
