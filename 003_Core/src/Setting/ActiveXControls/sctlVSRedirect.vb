' A user control that lists the rows of PRINT_PrintersSetting_VS with their report and report
' group names in a grid, filtered through a find bar, and lets the user delete selected rows.
' Nacist builds the base query, passes it through the find bar's SQL_GetTextQry, sorts it by group
' name and binds the result to Grd. The find bar's Find event, the Refresh tool and every
' completed delete all call Nacist again. Grid selection, key and mouse events call Set_Tlacitka
' so the Delete tool follows the current selection. SettingChanged reports iSettingChange, which
' starts as False.
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore
Imports System.Data.SqlClient
Imports Core.Login.Enums


Namespace Setting.ActiveXControls
Public Class sctlVSRedirect

#Region "Datové proměnné"


    '----------------------------------------------------------------------------------------------------
    Public Event SettingChange()
    '----------------------------------------------------------------------------------------------------
    Private iSettingChange As Boolean = False
    '----------------------------------------------------------------------------------------------------
#End Region

    ''' <summary>
    ''' The find bar gets semicolon-separated column:caption pairs, and each column name matches an
    ''' alias in the query built by Nacist, so renaming an alias there means changing it here too.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Nastavení FindBaru
        AxFindBar1.Init_FindBar("NazevSkupina:Název skupiny;" & _
                            "NazevReport:Název tiskopisu;" & _
                            "ComputerName:Název počítače;" & _
                            "VSName:Virtuální server", "<ALL>", "", "")


    End Sub

#Region "Položkové metody a vlastnosti"
    '--------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------
    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Always False, because deletions go to the database at once and leave nothing pending
            ' to save.
            Return False
        End Get
    End Property
    '--------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get

    End Property
    '------------------------------------------------------------------------------------------------------
    ' Titulky gridu

    Public Property p_GridLabelText() As String
        Get
            Return Me.Grd.Text
        End Get
        Set(ByVal Value As String)
            Me.Grd.Text = Value
        End Set
    End Property
    ' Pozadí Labelu
    Public Property p_GridLabelBackColor() As Color
        Get
            Return Me.Grd.DisplayLayout.CaptionAppearance.BackColor
        End Get
        Set(ByVal Value As Color)
            Me.Grd.DisplayLayout.CaptionAppearance.BackColor = Value
        End Set
    End Property

    Public Property p_GridLabelForeColor() As Color
        Get
            Return Me.Grd.DisplayLayout.CaptionAppearance.ForeColor
        End Get
        Set(ByVal Value As Color)
            Me.Grd.DisplayLayout.CaptionAppearance.ForeColor = Value
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------

#End Region

#Region "Načíst"
    Public Sub Nacist()
        Try


            Dim Qry As String
            Qry = _
                "SELECT " & _
                "     PRINT_PrintersSetting_VS.ID, " & _
                "            PRINT_PrintersSetting_VS.IDReport, " & _
                "            PRINT_Report.Nazev as NazevReport, " & _
                "            PRINT_Report_Skupiny.Nazev as NazevSkupina, " & _
                "            PRINT_PrintersSetting_VS.ComputerName, " & _
                "            PRINT_PrintersSetting_VS.VSName  " & _
                "FROM  " & _
                "     PRINT_PrintersSetting_VS " & _
                "LEFT JOIN PRINT_Report ON Print_Report.ID= PRINT_PrintersSetting_VS.IDReport " & _
                "LEFT JOIN PRINT_Report_Skupiny ON PRINT_Report_Skupiny.ID= PRINT_Report.ID_Skupina " & _
                " "

            ' Whatever text SQL_GetTextQry returns is wrapped below as the derived table DTBL, so
            ' the ORDER BY is applied to the outer select whatever the returned text ends with.
            Qry = AxFindBar1.SQL_GetTextQry(Qry)
            ' The joins are LEFT JOINs, so a row whose report or group is missing has a null
            ' NazevSkupina, and SQL Server sorts those nulls first in ascending order.
            Qry = "SELECT * from (" & Qry & ") DTBL ORDER BY " & _
                 "  NazevSkupina"
            Dim RS As New DataSet
            Dim DA As New SqlDataAdapter(Qry, Database.Connection)
            RS.Clear()
            ' The table name "Nazvy" must be the same here and in SetDataBinding, or the grid
            ' binds to a table that does not exist.
            DA.Fill(RS, "Nazvy")
            ' Binding raises Grd_InitializeLayout, which looks up the columns ID, IDReport,
            ' NazevSkupina, NazevReport, ComputerName and VSName by name, so they must stay as the
            ' aliases of this query.
            Grd.SetDataBinding(RS, "Nazvy")
            Database.Close(DA)

            ' Rebinding replaces the rows, so the Delete tool is updated for the new selection.
            Set_Tlacitka()

        Catch ex As Exception
            ' In the Events interface the error is logged as an event and no message box is shown.
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                ' The text holds the current method's signature and the full exception, stack
                ' trace included.
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
#End Region

    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        With e.Layout.Override
            ' A click on any cell selects the whole row, and only one row can be selected at a
            ' time.
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        End With
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        ' ID stays in the bound data while hidden, because the Delete tool reads it from the
        ' selected rows.
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("IDReport").Hidden = True


        e.Layout.Bands(0).Columns("NazevSkupina").Header.Caption = "Název tiskové skupiny"

        e.Layout.Bands(0).Columns("NazevReport").Header.Caption = "Název tiskové sestavy"
        e.Layout.Bands(0).Columns("ComputerName").Header.Caption = "Název pracovní stanice"
        e.Layout.Bands(0).Columns("VSName").Header.Caption = "Cílový tiskový server"

        ' Hidden ID and IDReport take no visible place, so the four shown columns fill positions 1
        ' to 4 in this order.
        e.Layout.Bands(0).Columns("NazevSkupina").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("NazevReport").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("ComputerName").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("VSName").Header.VisiblePosition = 4


        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeadersVisible = True

        ' Clicking headers sorts in the grid itself, across several columns, on top of the order
        ' by group name from the query.
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]


        AxFindBar1.LoadVzhled(Grd, "NASTAVENI_TISKOPISU_DFXAAREA2rGD_97498")

    End Sub


    ''' <summary>
    ''' The Delete tool is enabled when at least one row is selected and disabled otherwise: a count
    ''' of 0 disables it, and 1 or more enables it.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

        If Grd.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        End If


        If Grd.Selected.Rows.Count > 1 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If


    End Sub



    ''' <summary>
    ''' Selection can change by keyboard or mouse as well as through AfterSelectChange, so each of
    ''' these handlers updates the tool.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub


    Private Sub Grd_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        ' Jestliže nemůžu najít řádek, na který se kliklo, tak konec funkce.
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid
        Grid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' LastElementEntered is the last element the mouse went into, which is often a cell or
        ' other child of a row and not the row itself.
        Dim Elem As Infragistics.Win.UIElement = Grid.DisplayLayout.UIElement.LastElementEntered

        Dim RowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf Elem Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            RowElement = Elem
        Else
            ' GetAncestor walks up from that element to its row, and a double click on a header or
            ' on empty space has none, so the handler returns.
            RowElement = Elem.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If RowElement Is Nothing Then Exit Sub
        End If
        Try


        Catch
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Delete"
                ' Only a Yes answer deletes anything, and No leaves the data and the grid
                ' unchanged.
                If MsgBox("Odstranit vybrané záznamy ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    'PRINT_PrintersSetting_VS
                    Dim i As Integer = 0
                    ' One DELETE command is run for each selected row, each with its own command
                    ' object.
                    For i = 0 To Grd.Selected.Rows.Count - 1
                        Dim cmdb As New SqlClient.SqlCommand("DELETE FROM " & _
                                                        "PRINT_PrintersSetting_VS " & _
                                                        "WHERE ID=" & Val(Grd.Selected.Rows(i).Cells("ID").Value & ""), Database.Connection)
                        cmdb.ExecuteNonQuery()
                        Database.Close(cmdb)

                    Next
                    ' The reload comes after the loop, because rebinding during the loop would
                    ' replace the rows that Grd.Selected.Rows is still being read from.
                    Nacist()
                End If
            Case "Refresh"
                Nacist()

        End Select

    End Sub

    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        ' A search from the find bar reloads the grid with the find bar's current filter.
        Nacist()

    End Sub

End Class
End Namespace
