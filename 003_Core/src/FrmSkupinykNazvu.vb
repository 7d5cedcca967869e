' Shows, in an Infragistics grid, the top-level products attached to one name record, with a
' toolbar to edit the selected product or reload the list. The constructor stores the name ID,
' builds the window caption and loads the data at once through Nacist. Nacist queries the
' database, binds a fresh DataSet to Grd_Produkty and then calls SetTlacitka. SetTlacitka is also
' called after every key and mouse press on the grid, so the Edit button is enabled only while at
' least one row is selected. Load errors are logged as an event or shown in a message box,
' depending on the user's interface type.
Imports Core.NETCore.Produkty
Imports System.Data.SqlClient
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Public Class FrmSkupinykNazvu
    ''' <summary>
    ''' Name ID passed to the constructor; it sets the caption and the WHERE filter of each load,
    ''' and the -1 default is replaced before Nacist first runs.
    ''' </summary>
    Dim iIDNazev As Integer = -1
    Public Enum AX_DoubleClickAction
        OdDblClickEdit = 1
        OdDblClickDoubleClick = 2
        OdDblClickEditAndDoubleClick = 3
    End Enum

    ''' <summary>
    ''' Defaults to OdDblClickDoubleClick and is read and written through p_DoubleClickAction.
    ''' </summary>
    Private iDoubleClickAction As AX_DoubleClickAction = AX_DoubleClickAction.OdDblClickDoubleClick
    Public iViewNazev2 As Boolean = False

    Public Sub New(ByVal IDNazev As Integer)

        MyBase.New()
        InitializeComponent()
        iIDNazev = IDNazev
        Me.Text = Translator.LocalizedStringByKey("<LS:2683#>") & " " & Nazev.Nazev(iIDNazev, False) & " (" & Nazev.Struktura(iIDNazev, "\") + ")"

        Nacist()

    End Sub


    Public Event event_DoubleClick()

    Public Event event_KeyPress(ByVal KeyID As Integer)

    Public Property p_DoubleClickAction() As AX_DoubleClickAction
        Get
            Return iDoubleClickAction
        End Get
        Set(ByVal Value As AX_DoubleClickAction)
            iDoubleClickAction = Value
        End Set
    End Property

    Public Property ViewNazev2() As Boolean
        Get
            Return iViewNazev2
        End Get
        Set(ByVal Value As Boolean)
            iViewNazev2 = Value
        End Set
    End Property

    ''' <summary>
    ''' True only when the grid uses OutlookGroupBy; setting False switches the grid to Horizontal
    ''' rather than restoring any earlier style.
    ''' </summary>
    Public Property p_GroupBy() As Boolean
        Get
            If Grd_Produkty.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                Grd_Produkty.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            Else
                Grd_Produkty.DisplayLayout.ViewStyleBand = ViewStyleBand.Horizontal
            End If
        End Set
    End Property

    Private Sub Nacist()


        ' DoEvents on both sides of the cursor change lets the wait cursor repaint before the
        ' blocking query starts.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try

            ' ISNULL makes a product with no level count as level 1 and one with no archive flag
            ' count as not archived, so the filter keeps level-1 and unlevelled products of this
            ' name. The right outer joins keep a product even when it has no range entry.
            Dim strSQL As String = _
                " SELECT   " & _
                "  SKLAD_Produkty.ID,  " & _
                "            SKLAD_Produkty.Je_Sluzba, " & _
                "            isnull(SKLAD_Produkty.IS_Archived,0) as IS_Archived , " & _
                "            isnull(SKLAD_Produkty.ID_Level,1) as ID_Level , " & _
                "            SKLAD_Produkty.ID_Parent," & _
                "            SKLAD_Produkty.Kod_Zbozi," & _
                "           SKLAD_Produkty.TecDoc_BrandName as Znacka ," & _
                "            SKLAD_CIS_Nazvy.Nazev AS Nazev, " & _
                "            SKLAD_Produkty.Nazev_2, " & _
                "           SKLAD_CIS_Sortimenty.Nazev AS Sortiment " & _
                " FROM      " & _
                " SKLAD_CIS_Sortimenty RIGHT OUTER JOIN " & _
                "           SKLAD_CIS_Nazvy ON SKLAD_CIS_Sortimenty.ID = SKLAD_CIS_Nazvy.ID_Sortiment RIGHT OUTER JOIN " & _
                "           SKLAD_Produkty with (nolock) ON SKLAD_CIS_Nazvy.ID = SKLAD_Produkty.ID_Nazev LEFT OUTER JOIN " & _
                "           std_Kontakty ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " & _
                "WHERE      isnull(ID_Level,1)=1 AND ID_Nazev=" & iIDNazev

            Dim da As SqlDataAdapter
            ' A new DataSet is created on every call, so a reload through Aktualizovat rebinds the
            ' grid instead of appending rows.
            Dim ds As New DataSet
            da = New SqlDataAdapter(strSQL, Database.Connection)


            ds.Clear()
            da.Fill(ds, "Produkty")


            Grd_Produkty.SetDataBinding(ds, "Produkty")
            Database.Close(da)

            ' Rebinding can change the selection, so the Edit button state is recalculated right
            ' after loading.
            SetTlacitka()

        Catch ex As Exception
            ' Events-interface users get the error logged as an event instead of a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' This reset sits after the Try block, so the normal cursor returns whether the load
        ' succeeded or failed, because the Catch does not rethrow.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Produkty.InitializeLayout

        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = SelectType.Extended
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Override.HeaderClickAction = HeaderClickAction.SortMulti


        ' Columns are hidden by position, and that position follows the SELECT order: 0 to 4 are
        ' ID, Je_Sluzba, IS_Archived, ID_Level and ID_Parent. Reordering the query would hide
        ' different columns.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns(3).Hidden = True
        e.Layout.Bands(0).Columns(4).Hidden = True

        e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedString(2684)
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedString(2685)
        e.Layout.Bands(0).Columns("Nazev_2").Header.Caption = Translator.LocalizedString(2686)
        e.Layout.Bands(0).Columns("Sortiment").Header.Caption = Translator.LocalizedString(2687)
        e.Layout.Bands(0).Columns("Znacka").Header.Caption = Translator.LocalizedString(2728)

        ' Only code and name get a fixed position and width; AutoFitStyle above still rescales all
        ' columns to fill the grid.
        e.Layout.Bands(0).Columns("Kod_Zbozi").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Kod_Zbozi").Width = 100

        e.Layout.Bands(0).Columns("Nazev").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Nazev").Width = 200

    End Sub


    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Produkty.InitializeRow
        Try
            ' IS_Archived is never null here, because the query already turns null into 0, so only
            ' a stored value of 1 marks a row with the archive image and background.
            If e.Row.Cells("IS_Archived").Value = 1 Then
                e.Row.Cells("Kod_Zbozi").Appearance.Image = ImgArchived.Image
                e.Row.Appearance.BackColor = Color.PapayaWhip
            End If

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Edit"
                ' Uses the first selected row's ID. Val followed by CInt turns the cell value into
                ' an integer. Rows(0) relies on SetTlacitka having disabled Edit when nothing is
                ' selected.
                Skupina.GetNew.Open(CInt(Val(Grd_Produkty.Selected.Rows(0).Cells("ID").Value)))
            Case "Aktualizovat"
                ' Reloads the whole list with the same name ID.
                Nacist()
        End Select

    End Sub

    Private Sub SetTlacitka()

        ' Enables Edit only while at least one row is selected, which protects the Rows(0) access
        ' in the toolbar handler.
        If Grd_Produkty.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        End If

    End Sub



    ''' <summary>
    ''' Calls SetTlacitka on both down and up of keys and mouse buttons, so the button follows
    ''' selection changes made by either arrow keys or clicks.
    ''' </summary>
    Private Sub Grd_Produkty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Produkty.KeyDown
        SetTlacitka()
    End Sub

    Private Sub Grd_Produkty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Produkty.KeyUp
        SetTlacitka()
    End Sub

    Private Sub Grd_Produkty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Produkty.MouseDown
        SetTlacitka()
    End Sub

    Private Sub Grd_Produkty_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Produkty.MouseUp
        SetTlacitka()
    End Sub

End Class
