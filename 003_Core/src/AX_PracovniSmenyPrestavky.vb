' Shows and maintains the rows of DOCHAZKA_PracovniSmeny_CIS_Prestavky whose ID_Smena matches the
' ID passed to nacist. nacist stores that ID in iID and binds the grid to a fresh DataSet. The
' Add, Edit, Delete and Refresh toolbar actions all reuse iID and reload through nacist, and
' successful changes then raise DataChange for the host. Grid events build the visible time text
' from the hour and minute columns and keep Edit and Delete enabled only while exactly one row is
' selected.
Imports ADODB
Imports System.Reflection
Imports Core.CurrentConnection
Imports Core.NETCore.EventsPrivate
Imports Core.Login.Enums

Public Class AX_PracovniSmenyPrestavky
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the ID_Smena given to nacist. Every reload and each new row use it, so it stays 0
    ''' until nacist is first called.
    ''' </summary>
    Private iID As Integer

    Public Sub nacist(ByVal ID As Integer)
        Dim sSQL As String
        Try
            iID = ID
            ' Cas is selected as an empty string so the grid has a text column that
            ' grd_InitializeRow fills for each row.
            sSQL = "SELECT      ID,ID_Smena,Nazev,Popis,'' as Cas, Cas_H, Cas_M " & _
                   "FROM       DOCHAZKA_PracovniSmeny_CIS_Prestavky " & _
                   "WHERE ID_Smena=" & iID
            Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)

            Dim myDS As New DataSet
            da.Fill(myDS, "Tbl")
            grd.SetDataBinding(myDS, "Tbl")
            NETCore.Database.Close(da)

        Catch ex As Exception

            ' Errors go to a private event or to a message box, depending on the user's interface
            ' type, and are not rethrown.
            If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


#Region "ToolBar"
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add" : Add()
            Case "Edit" : Edit()
            Case "Delete" : Delete()
            Case "Refresh" : nacist(iID)
        End Select
    End Sub
    Private Sub Add()
        ' A new row gets its ID from NewID before the dialog opens. This call passes True, where
        ' Edit passes False with an existing ID.
        Dim frm As New Add_PracovniSmenaPrestavka(NETCore.Database.NewID("DOCHAZKA_PracovniSmeny_CIS_Prestavky"), iID, True)
        frm.ShowDialog()
        ' The grid is reloaded and DataChange raised only when the dialog returns OK, so
        ' cancelling leaves everything untouched.
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            nacist(iID)
            RaiseEvent DataChange()
        End If
    End Sub
    Private Sub Edit()
        ' Edit does nothing unless exactly one row is selected, whereas Delete shows a message in
        ' that case.
        If grd.Selected.Rows.Count <> 1 Then Exit Sub
        Dim frm As New Add_PracovniSmenaPrestavka(CInt(grd.Selected.Rows(0).Cells("ID").Value), iID, False)
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            nacist(iID)
            RaiseEvent DataChange()
        End If
    End Sub
    Private Sub Delete()
        If grd.Selected.Rows.Count <> 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1151#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Any answer other than Yes aborts before anything is deleted.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1150#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim rc As New Recordset

        ' The delete runs through the ADO connection, not the SqlClient connection used for
        ' loading. It takes the key from the hidden ID column.
        rc.Open("DELETE DOCHAZKA_PracovniSmeny_CIS_Prestavky " & _
                " WHERE ID=" & CInt(grd.Selected.Rows(0).Cells("ID").Value), _
                mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        nacist(iID)

        RaiseEvent DataChange()
    End Sub
#End Region

#Region "Toolbox"
    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        SetTlacitka()
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        ' ID, ID_Smena, Cas_H and Cas_M are hidden below but still read by Edit, Delete and
        ' grd_InitializeRow.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        e.Layout.Grid.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("ID_Smena").Hidden = True
        e.Layout.Bands(0).Columns("Cas_H").Hidden = True
        e.Layout.Bands(0).Columns("Cas_M").Hidden = True
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1152#>")
        e.Layout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:1153#>")
        e.Layout.Bands(0).Columns("Cas").Header.Caption = Translator.LocalizedStringByKey("<LS:1154#>")
    End Sub

    Private Sub grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grd.InitializeRow
        Dim dt As System.DateTime
        ' Example: Cas_H 7 and Cas_M 30 give today's date at 07:30, which Format turns into
        ' "07:30". The hour must be 0–23 and the minute 0–59, or the DateTime constructor throws.
        dt = New System.DateTime(Now.Year, Now.Month, Now.Day, CInt(Val(e.Row.Cells("Cas_H").Value)), CInt(Val(e.Row.Cells("Cas_M").Value)), 0)
        e.Row.Cells("Cas").Value = Format(dt, "HH:mm")
    End Sub

    ''' <summary>
    ''' Called after selection changes and after key and mouse events, so the state of the Edit and
    ''' Delete buttons follows the current selection.
    ''' </summary>
    Private Sub SetTlacitka()
        If grd.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub


    Private Sub grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyDown
        SetTlacitka()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp

        SetTlacitka()
    End Sub

    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseDown
        SetTlacitka()
    End Sub
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        SetTlacitka()
    End Sub
#End Region

    ''' <summary>
    ''' Raised after each confirmed add, edit or delete, but not on Refresh.
    ''' </summary>
    Public Event DataChange()

End Class
