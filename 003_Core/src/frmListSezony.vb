' Lists the rows of GLOBAL_CIS_Seasons in a grid, with a computed day.month range column, and
' dispatches the toolbar keys Add, Edit, Delete, Export and Refresh. Nacist binds a fresh DataSet
' and then calls Set_Tlacitka, which enables Edit and Delete whenever at least one row is
' selected; grid layout, mouse, key and selection events also call it. Add and Edit open addSezona
' with an ID and a True or False second argument, and they reload only when the dialog returns OK.
' Delete asks for confirmation, then runs one batch that removes the season and its
' SKLAD_Produkty_MinMax_Season rows, and reloads.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports System.Windows.Forms
Imports Core.Login
Imports Core.NETCore


Public Class frmListSezony

#Region "Teritorie"

    Public Sub Nacist()
        ' The DoEvents calls around the cursor changes let pending messages run, so the wait
        ' cursor shows before the blocking query starts.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try

            Dim strSQL1 As String
            ' Obdobi is built from unpadded day and month numbers, so FromDay 1, FromMonth 4,
            ' ToDay 30 and ToMonth 9 give "1.4 - 30.9".
            strSQL1 = "" _
                    & "SELECT         GLOBAL_CIS_Seasons.ID, " _
                    & "               GLOBAL_CIS_Seasons.Name, " _
                    & "               GLOBAL_CIS_Seasons.Popis , " _
                    & "               convert(nvarchar(2), GLOBAL_CIS_Seasons.FromDay) + '.' + convert(nvarchar(2), GLOBAL_CIS_Seasons.FromMonth) + ' - ' + convert(nvarchar(2), GLOBAL_CIS_Seasons.ToDay) + '.' + convert(nvarchar(2), GLOBAL_CIS_Seasons.ToMonth) as Obdobi " _
                    & "FROM            GLOBAL_CIS_Seasons "

            ' Each reload fills a new DataSet and rebinds the grid to its "tbl" table, so earlier
            ' results are replaced rather than appended to.
            Dim Data As New DataSet
            Dim Adp As New SqlClient.SqlDataAdapter(strSQL1, Database.Connection)
            Adp.Fill(Data, "tbl")
            Me.Grd.SetDataBinding(Data, "tbl")
            Database.Close(Adp)

            ' Button state is re-evaluated against the newly bound grid.
            Me.Set_Tlacitka()

        Catch ex As Exception
            ' The Events interface logs the error as an event, and other interfaces show it in an
            ' exclamation message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        End Try
        ' The cursor reset sits after the Try block, and the Catch does not rethrow, so the cursor
        ' is restored whether or not loading failed.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    Private Sub Add()

        Try
            ' The new ID is taken before the dialog opens; if the user cancels, the grid is not
            ' reloaded.
            Dim newID As Integer = Database.NewID("GLOBAL_CIS_Seasons")
            Dim frm As New addSezona(newID, True)
            If frm.ShowDialog() = DialogResult.OK Then
                Me.Nacist()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        End Try
    End Sub

    Private Sub Edit()
        Try

            ' Only the first selected row is used; with no selection, Rows(0) throws and the Catch
            ' below reports the error.
            Dim frm As New addSezona(CType(Me.Grd.Selected.Rows(0).Cells("ID").Value, Integer), False)
            If frm.ShowDialog = DialogResult.OK Then
                Me.Nacist()
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        End Try
    End Sub

    Private Sub Delete()
        ' Any answer other than Yes leaves the method before any database work.
        If MsgBox("Opravdu odstranit označenou sezónu?" & vbNewLine & "INFO: S odstraněním sezóny budou odstraněny i všechna návazná nastavení .", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim strSQL As String

        ' Both DELETE statements go in one command text and share the single @ID parameter.
        strSQL = "" _
                & "DELETE         GLOBAL_CIS_Seasons " _
                & "WHERE          ID=@ID" _
                & " " _
                & "DELETE         SKLAD_Produkty_MinMax_Season " _
                & "WHERE          ID_Season=@ID" _
                & " "
        ' There is no Try here, so a database error rises to the Catch in
        ' UltraToolbarsManager1_ToolClick.
        Dim Q As New SqlClient.SqlCommand(strSQL, Database.Connection)
        ' Val turns the cell value into a Double, so ID 7 is passed as 7.0.
        Q.Parameters.AddWithValue("@ID", Val(Me.Grd.Selected.Rows(0).Cells("ID").Value))
        Q.ExecuteNonQuery()
        Database.Close(Q)

        Me.Nacist()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking selects whole rows, and only one at a time, so Rows(0) in Edit and Delete is
        ' the single selected row.
        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = SelectType.Single

        ' Column 0 is ID, the first column in the SELECT; it is hidden from view but is still read
        ' by name through Cells("ID").
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns("Name").Header.Caption = "Název"
        e.Layout.Bands(0).Columns("Popis").Header.Caption = "Popis"
        e.Layout.Bands(0).Columns("Obdobi").Header.Caption = "Období"
        e.Layout.Bands(0).Columns("Obdobi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Layout initialisation happens during binding, so the buttons are set up even before any
        ' user input.
        Me.Set_Tlacitka()
    End Sub

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Me.Set_Tlacitka()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Me.Set_Tlacitka()
    End Sub

    Private Sub Set_Tlacitka()
        If Me.Grd.Selected.Rows.Count = 0 Then
            Me.UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
        Else
            Me.UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Each case must match a tool Key defined in UltraToolbarsManager1; any other key
            ' falls through the Select without doing anything.
            Dim nTo As String = e.Tool.Key
            Select Case nTo
                Case "Add"
                    Me.Add()
                Case "Edit"
                    Me.Edit()
                Case "Delete"
                    Me.Delete()
                Case "Export"
                    NETCore.Exporting.DataExporter.ExportGrid(Me.Grd, "", Enums.ExportVyber.Vse)
                Case "Refresh"
                    Me.Nacist()
            End Select
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, 48)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This handler calls Edit directly, without checking the toolbar state, so it relies on the
    ''' Try block inside Edit when no row is selected.
    ''' </summary>
    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        Me.Edit()
    End Sub

    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        Me.Set_Tlacitka()
    End Sub

#End Region

    Public Sub New()

        ' Volání metody InitializeComponent() je vyžadováno pro Windows Form Designer
        InitializeComponent()
        ' Nacist runs after InitializeComponent, because it needs Grd and the toolbar tools to
        ' exist; the form is therefore filled when it is constructed.
        Nacist()
        ' Přidat jakýkoliv inicializační kód za InitializeComponent().

    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
