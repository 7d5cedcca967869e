' Lists every row of the MAJETEK_CIS_OdpisoveSkupiny table in the grid and lets the user add,
' edit, delete, refresh or pick one of them from a toolbar. Nacist loads the rows and rebinds the
' grid. Rebinding fires grd_InitializeLayout, which sets up the columns, and grd_InitializeRow,
' which fills the percentage text columns. Add and Edit open an AddOdpisoveSkupiny dialog and
' reload the grid only when it returns OK. Delete removes the selected rows and then reloads. OK
' stores the selected row's ID in SelectedID and closes the hosting form, so the host reads
' SelectedID after that form has closed.
Namespace Setting.ActiveXControls
Public Class sctlOdpisoveSkupiny

    Public Event SelectedIDChange(ByVal ID As Integer)
    ''' <summary>
    ''' Always returns False.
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
            Return iSettingChange
        End Get
    End Property
    ''' <summary>
    ''' Stays -1 unless OK is pressed while exactly one row is selected, so -1 means nothing was
    ''' picked.
    ''' </summary>
    Private iSelectedID As Integer = -1
    Public ReadOnly Property SelectedID() As Integer
        Get
            Return iSelectedID
        End Get
    End Property

    ''' <summary>
    ''' The grid stays empty until this is called, because loading is never triggered from the
    ''' constructor.
    ''' </summary>
    Public Sub LoadSetting()
        Nacist()

    End Sub

    ''' <summary>
    ''' Dispatches on the tool's Key string, so the keys defined on the toolbar must match these
    ''' literals exactly; any other key is ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Refresh"
                Nacist()
            Case "OK"
                ' With zero or several rows selected, SelectedID keeps its previous value
                ' (initially -1) but the form still closes.
                If grd.Selected.Rows.Count = 1 Then
                    iSelectedID = CInt(grd.Selected.Rows(0).Cells("ID").Value)
                End If
                Me.ParentForm.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Each call builds a new DataSet with a single table "Tbl" and rebinds the grid to it, which
    ''' replaces the previous data and reruns the layout and row initialisation.
    ''' </summary>
    Private Sub Nacist()
        Try
            Dim sSQL As String
            ' The three empty-string columns are placeholders that grd_InitializeRow fills with
            ' formatted rates. Every alias here is referenced by name in the grid handlers, so
            ' renaming one means updating them too.
            sSQL = "SELECT " & _
                    "         MAJETEK_CIS_OdpisoveSkupiny.ID, " & _
                    "               MAJETEK_CIS_OdpisoveSkupiny.Popis, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.DelkaOdpisu, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.SazbaPrvniRok, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.SazbaDalsiRok, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.SazbaZvysenaVstupniCena, " & _
                    "                '' as SazbaPrvniRokText, " & _
                    "                '' as SazbaDalsiRokText, " & _
                    "                '' as SazbaZvysenaVstupniCenaText , " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.KoefPrvniRok, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.KoefDalsiRok, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.KoefZvysenaVstupniCena, " & _
                    "                MAJETEK_CIS_OdpisoveSkupiny.Poznamka " & _
                    "                FROM  MAJETEK_CIS_OdpisoveSkupiny "

            Dim da As New System.Data.SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim ds As New DataSet
            da.Fill(ds, "Tbl")
            grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(da)
        Catch ex As Exception
            ' Errors are reported, not rethrown: as a private event in Events interface mode,
            ' otherwise as a message box. The grid keeps whatever binding it had before.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Add()
        ' The ID for the new record is obtained before the dialog opens and passed with True. Edit
        ' instead passes an existing row's ID with False.
        Dim OdpisoveSkupiny As New AddOdpisoveSkupiny(NETCore.Database.NewID("MAJETEK_CIS_OdpisoveSkupiny"), True)

        OdpisoveSkupiny.ShowDialog()
        ' Reloads only on OK, so a cancelled dialog leaves the grid untouched.
        If OdpisoveSkupiny.DialogResult = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released
        ' explicitly here.
        OdpisoveSkupiny.Dispose()
    End Sub

    Private Sub Edit()
        ' Does nothing unless exactly one row is selected. A double-click on the grid also lands
        ' here.
        If grd.Selected.Rows.Count = 1 Then
            Dim OdpisoveSkupiny As New AddOdpisoveSkupiny(CInt(grd.Selected.Rows(0).Cells("ID").Value), False)

            OdpisoveSkupiny.ShowDialog()
            If OdpisoveSkupiny.DialogResult = Windows.Forms.DialogResult.OK Then
                Nacist()
            End If
            OdpisoveSkupiny.Dispose()
        End If
    End Sub

    Private Sub Delete()
        ' Any answer other than Yes cancels the whole deletion before any row is touched.
        If MsgBox("Opravdu si přejete odstranit vybrané záznamy?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim i As Integer
        Dim cmd As New ADODB.Recordset
        ' Sends one DELETE per selected row, using that row's hidden ID cell. With no selection
        ' the loop is skipped, but the grid is still reloaded.
        For i = 0 To grd.Selected.Rows.Count - 1
            cmd.Open("DELETE MAJETEK_CIS_OdpisoveSkupiny WHERE ID=" & CInt(grd.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        ' Reloading afterwards removes the deleted rows from the display.
        Nacist()
    End Sub

    Sub New()
        InitializeComponent()

    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Edit()
    End Sub

    ''' <summary>
    ''' Runs on each rebinding. Every column it names must exist in the query in Nacist, or the
    ''' lookup fails.
    ''' </summary>
    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Grid.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Drawing.Color.LightGray
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Drawing.Color.LightGray
        e.Layout.Bands(0).ColHeadersVisible = True

        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        ' ID is hidden from view, but OK, Edit and Delete still read it from the selected rows.
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("Popis").Header.Caption = "Název skupiny "
        e.Layout.Bands(0).Columns("DelkaOdpisu").Header.Caption = "Délka odpisu"
        e.Layout.Bands(0).Columns("SazbaPrvniRokText").Header.Caption = "Sazba v prvním" & vbCrLf & "roce odepisování"
        e.Layout.Bands(0).Columns("SazbaDalsiRokText").Header.Caption = "Sazba v dalších" & vbCrLf & "letech odepisování"
        e.Layout.Bands(0).Columns("SazbaZvysenaVstupniCenaText").Header.Caption = "Sazba pro zvýšenou " & vbCrLf & "vstupní cenu"
        e.Layout.Bands(0).Columns("KoefPrvniRok").Header.Caption = "Koeficient v prvním" & vbCrLf & "roce odepisování"
        e.Layout.Bands(0).Columns("KoefDalsiRok").Header.Caption = "Koeficient v dalších" & vbCrLf & "letech odepisování"
        e.Layout.Bands(0).Columns("KoefZvysenaVstupniCena").Header.Caption = "Koeficient pro zvýšenou " & vbCrLf & "vstupní cenu"
        e.Layout.Bands(0).Columns("Poznamka").Header.Caption = "Poznámka"

        ' Positions start at 1 because the hidden ID column is not shown. The hidden raw rate
        ' columns are not assigned a position.
        e.Layout.Bands(0).Columns("Popis").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("DelkaOdpisu").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("SazbaPrvniRokText").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("SazbaDalsiRokText").Header.VisiblePosition = 4
        e.Layout.Bands(0).Columns("SazbaZvysenaVstupniCenaText").Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns("KoefPrvniRok").Header.VisiblePosition = 6
        e.Layout.Bands(0).Columns("KoefDalsiRok").Header.VisiblePosition = 7
        e.Layout.Bands(0).Columns("KoefZvysenaVstupniCena").Header.VisiblePosition = 8
        e.Layout.Bands(0).Columns("Poznamka").Header.VisiblePosition = 9

        e.Layout.Bands(0).Columns("SazbaPrvniRokText").Width = 120
        e.Layout.Bands(0).Columns("SazbaDalsiRokText").Width = 120
        e.Layout.Bands(0).Columns("SazbaZvysenaVstupniCenaText").Width = 120
        e.Layout.Bands(0).Columns("KoefPrvniRok").Width = 120
        e.Layout.Bands(0).Columns("KoefDalsiRok").Width = 120
        e.Layout.Bands(0).Columns("KoefZvysenaVstupniCena").Width = 120

        ' The numeric rate columns stay in the data because grd_InitializeRow reads them, but only
        ' their formatted text copies are shown.
        e.Layout.Bands(0).Columns("SazbaPrvniRok").Hidden = True
        e.Layout.Bands(0).Columns("SazbaDalsiRok").Hidden = True
        e.Layout.Bands(0).Columns("SazbaZvysenaVstupniCena").Hidden = True

        ' Coefficients display with two decimals, so 1.5 shows as "1.50".
        e.Layout.Bands(0).Columns("KoefPrvniRok").Format = "#0.00"
        e.Layout.Bands(0).Columns("KoefDalsiRok").Format = "#0.00"
        e.Layout.Bands(0).Columns("KoefZvysenaVstupniCena").Format = "#0.00"

        e.Layout.Bands(0).Columns("SazbaPrvniRokText").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("SazbaDalsiRokText").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("SazbaZvysenaVstupniCenaText").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("KoefPrvniRok").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("KoefDalsiRok").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("KoefZvysenaVstupniCena").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("Popis").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("DelkaOdpisu").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
    End Sub

    Private Sub grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grd.InitializeRow
        ' Runs for each row as it is bound and writes the text from the hidden numeric value. For
        ' example, a rate of 20 becomes "20.00 %", and 33.333 becomes "33.33 %".
        e.Row.Cells("SazbaPrvniRokText").Value = Format(e.Row.Cells("SazbaPrvniRok").Value, "#0.00") & " %"
        e.Row.Cells("SazbaDalsiRokText").Value = Format(e.Row.Cells("SazbaDalsiRok").Value, "#0.00") & " %"
        e.Row.Cells("SazbaZvysenaVstupniCenaText").Value = Format(e.Row.Cells("SazbaZvysenaVstupniCena").Value, "#0.00") & " %"
    End Sub
End Class
End Namespace
