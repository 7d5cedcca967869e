' Shows, in a grid, the rows of PROVOZOVNY_CIS_Sklady with ID_Level 2 whose ID_Parent equals
' i_ID_Parent, and lets the user add, edit, delete, reload and export them from a toolbar. The
' caller sets i_ID_Parent and then calls Nacist, which binds a fresh DataSet to the grid and
' refreshes which buttons are enabled. Add and Edit open the Add_Podsklad dialog, and Delete first
' runs three checks. After a confirmed change each of them reloads the grid and raises the
' SetChange_Sklady event so other listeners can refresh.
Imports Core.NETCore.Sklad
Imports Core.NETCore.EventsPrivate.UI

Public Class Synaptic_Podsklady

    ''' <summary>
    ''' Concatenated straight into the WHERE clause of Nacist, so it must be set before the first
    ''' load; left at -1, the query filters on ID_Parent=-1.
    ''' </summary>
    Public i_ID_Parent As Integer = -1 ' ID_Parent pro první načtení 

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Grid Wrappers"

    Public Property p_GridLabelText() As String
        Get
            Return Grd.Text
        End Get
        Set(ByVal Value As String)
            Grd.Text = Value
        End Set
    End Property

    Public Property p_GridLabelBackColor() As Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.BackColor
        End Get
        Set(ByVal Value As Color)
            Grd.DisplayLayout.CaptionAppearance.BackColor = Value
        End Set
    End Property

    Public Property p_GridLabelForeColor() As Color
        Get
            Return Grd.DisplayLayout.CaptionAppearance.ForeColor
        End Get
        Set(ByVal Value As Color)
            Grd.DisplayLayout.CaptionAppearance.ForeColor = Value
        End Set
    End Property

#End Region

#Region "Nacteni"

    Public Sub Nacist()
        Try
            ' The column order matters: ID, Locked and Archivace sit at positions 0–2, which
            ' Grd_InitializeLayout hides by index, and Grd_InitializeRow reads Locked and
            ' Archivace by name. For example, i_ID_Parent = 5 yields "ID_Parent=5 ".
            Dim SQLString As String = _
              "SELECT " & _
              "     ID, " & _
              "     Locked, " & _
              "     Archivace, " & _
              "     Number, " & _
              "     Name, " & _
              "     Popis " & _
              "FROM " & _
              "     PROVOZOVNY_CIS_Sklady " & _
              "WHERE " & _
              "     ID_Level=2 AND " & _
              "ID_Parent=" & i_ID_Parent & " " & _
              "ORDER BY " & _
              "     Number "

            ' A new DataSet is built on every load, and rebinding replaces whatever the grid
            ' showed before.
            Dim Ds_Sklady As DataSet = New DataSet
            Dim Da_Sklady As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQLString, NETCore.Database.Connection)
            Da_Sklady.Fill(Ds_Sklady, "Tbl")

            Grd.SetDataBinding(Ds_Sklady, "Tbl")

            NETCore.Database.Close(Da_Sklady)
        Catch e As Exception
            ' Under the Events interface type the error is logged as a text event instead of
            ' interrupting the user with a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' Runs after the Try block even when loading failed, so Edit and Delete always match the
        ' grid's current selection.
        Set_Tlacitka()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        ' Hiding by index assumes the SELECT order above; reordering the query would hide
        ' different columns.
        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True

        Grd.DisplayLayout.Bands(0).Columns("Number").Header.Caption = Translator.LocalizedStringByKey("<LS:1727#>")
        Grd.DisplayLayout.Bands(0).Columns("Name").Header.Caption = Translator.LocalizedStringByKey("<LS:1728#>")
        Grd.DisplayLayout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:1729#>")

        Grd.DisplayLayout.Bands(0).Columns("Number").Width = 100
        Grd.DisplayLayout.Bands(0).Columns("Name").Width = 100
        Grd.DisplayLayout.Bands(0).ColHeadersVisible = True
    End Sub

#End Region

#Region "Tlacitka"

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' Appending "" turns a DBNull into an empty string, which Val reads as 0, so a null
            ' Locked counts as unlocked. A value of 1 puts the lock image in the Number cell.
            If Val(e.Row.Cells("Locked").Value & "") = 1 Then
                e.Row.Cells("Number").Appearance.Image = ImgLocked.Image
            End If

            ' Archived rows (Archivace = 1) are marked by a PeachPuff background.
            If Val(e.Row.Cells("Archivace").Value & "") = 1 Then e.Row.Appearance.BackColor = Color.PeachPuff

        Catch
            Call NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub Set_Tlacitka()
        ' Edit and Delete both read Selected.Rows(0), so they are enabled only while at least one
        ' row is selected.
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keyboard and mouse actions can change the selection, so the buttons are re-evaluated after
    ''' each.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Call Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Call Set_Tlacitka()
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = sender
        Dim element As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        ' Find out if the mouse is over a row
        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement

        ' Walks up from the element under the mouse to its row element. A double-click on a header
        ' or empty area finds no row and does nothing.
        If Not (TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement) Then
            row = element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))

            If row Is Nothing Then Exit Sub
        Else
            row = element
        End If

        Try

            ' Edit opens the first selected row, not necessarily the row that was hit.
            Call Edit()

        Catch
            Call NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
    End Sub


#End Region

#Region "Tlacitka"

    Sub Add()
        ' A new ID is reserved before the dialog opens; True marks the dialog as creating a
        ' record, whereas Edit passes False with the existing ID.
        Dim f As Add_Podsklad = New Add_Podsklad(NETCore.Database.NewID("PROVOZOVNY_CIS_Sklady"), i_ID_Parent, True)
        If f.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        Nacist()

        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
    End Sub

    Sub Edit()
        Dim f As Add_Podsklad = New Add_Podsklad(CInt(Grd.Selected.Rows(0).Cells("ID").Value), i_ID_Parent, False)
        If f.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        Nacist()

        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
    End Sub

    Sub Delete()
        ' The guards run in order: locked, then has children, then not empty. Each shows its own
        ' message and stops before anything is deleted.
        If NETCore.Sklad.Sklady.JeUzamceny(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then MsgBox(Translator.LocalizedStringByKey("<LS:1730#>"), MsgBoxStyle.Information) : Exit Sub
        If NETCore.Sklad.Sklady.MaPodsklady(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then MsgBox(Translator.LocalizedStringByKey("<LS:1731#>"), MsgBoxStyle.Information) : Exit Sub '  Sklad nelze smazat dokud existuje jakýkoliv podsklad
        If Not NETCore.Sklad.Sklady.JePrazdny(CInt(Grd.Selected.Rows(0).Cells("ID").Value)) Then MsgBox(Translator.LocalizedStringByKey("<LS:1732#>"), MsgBoxStyle.Information) : Exit Sub

        ' Reloading and the change event happen only when DeleteRecord reports success.
        Dim ret As Boolean = Core.Database.RecordControl.DefaultInstance.DeleteRecord("PROVOZOVNY_CIS_Sklady", CInt(Grd.Selected.Rows(0).Cells("ID").Value), True, Translator.LocalizedStringByKey("<LS:1733#>"))
        If ret Then
            Nacist()
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent.SetChange_Sklady)
        End If
    End Sub

#End Region

#Region "Toolmanager"

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' The cases match the toolbar tool keys. "Aktualizovat" just reloads, and Export writes
        ' the whole grid.
        Select Case e.Tool.Key

            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Aktualizovat"
                Nacist()
            Case "Export"
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)

        End Select
    End Sub

#End Region

End Class
