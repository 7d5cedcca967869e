' Shows and edits the list of firms and sites that are exceptions for one transport group, using a
' grid bound to a freshly loaded DataSet. Nacist must be called first: it stores the group ID, and
' Add, Delete and the Refresh tool all reuse that stored ID and end by calling Nacist again to
' rebind the grid. Toolbar clicks route to these actions. Grid selection changes drive whether
' Delete is enabled.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars


Public Class sctlSetDopravyVyjimky
    ''' <summary>
    ''' Group whose exceptions are shown; stays -1 until Nacist runs, so Add or Refresh before that
    ''' work against group -1.
    ''' </summary>
    Private iDopravaSkupina As Integer = -1

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database each time; there is no in-memory editing, so every
    ''' change is written straight to SQL and then reloaded.
    ''' </summary>
    Public Sub Nacist(ByVal IDDopravaSkupina As Integer)

        Dim md As DataSet
        Dim strS As String
        Dim da As SqlDataAdapter

        iDopravaSkupina = IDDopravaSkupina

        Try

            ' LEFT JOINs keep an exception row even when its firm or site has no name row, leaving
            ' that name column empty; the aliases FirmaNazev and ProvozovnaNazev are the column
            ' keys grd_InitializeLayout relies on.
            strS = "SELECT      " & _
                        "DOPRAVA_CIS_SkupinyDoprav_Vyjimky.ID,            " & _
                        "Firma.Nazev as FirmaNazev,              " & _
                        "Provozovna.Nazev as ProvozovnaNazev   " & _
                     "FROM       " & _
                        "DOPRAVA_CIS_SkupinyDoprav_Vyjimky " & _
                        "LEFT JOIN v_KONTAKTY_Nazev Firma ON Firma.ID = DOPRAVA_CIS_SkupinyDoprav_Vyjimky.IDCentrala " & _
                        "LEFT JOIN v_KONTAKTY_Nazev Provozovna ON Provozovna.ID = DOPRAVA_CIS_SkupinyDoprav_Vyjimky.IDProvozovna " & _
                     "WHERE      " & _
                     "IDSkupinaDoprav=" & CStr(iDopravaSkupina)

            da = New SqlDataAdapter(strS, NETCore.Database.Connection)
            md = New DataSet

            da.Fill(md, "Tbl")

            ' Binding a new DataSet replaces the previous rows and raises the grid's layout
            ' initialization again.
            Me.grd.SetDataBinding(md, "Tbl")
            NETCore.Database.Close(da)

            ' The selection can change with the rebind, so the Delete button state is recomputed
            ' here.
            Set_Tlacitka()

        Catch ex As Exception
            ' Errors are not rethrown; under Events a private event is added, otherwise a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Tool keys must match the keys defined on the toolbar manager; an unmatched key does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Add"
                Me.Add()

            Case "Delete"
                Me.Delete()

            Case "Refresh"
                Me.Nacist(iDopravaSkupina)
        End Select

    End Sub

    Private Sub Set_Tlacitka()

        ' Delete is enabled only while at least one grid row is selected.
        If Me.grd.Selected.Rows.Count > 0 Then
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick partners in a dialog and adds one exception per pick that is not already
    ''' present, then reloads.
    ''' </summary>
    Private Sub Add()

        Dim m As New NETCore.Partneri.FrmSeznamPartneru
        Dim i As Integer

        Dim IDCustomer As Integer
        Dim IDSite As Integer
        Dim cmd As SqlCommand

        m.Nacist()

        If m.ShowDialog = Windows.Forms.DialogResult.OK Then

            IDCustomer = -1
            IDSite = -1

            ' A site is stored with its headquarters as the firm. For example, picking site 50
            ' whose headquarters is 12 gives firm 12 and site 50, while picking firm 12 itself
            ' gives firm 12 and site -1.
            For i = 0 To m.SelectedIDs.Length - 1
                If NETCore.Partneri.Partner.JeProvozovna(m.SelectedIDs(i)) = True Then
                    IDCustomer = NETCore.Partneri.Partner.IDSidla(m.SelectedIDs(i))
                    IDSite = m.SelectedIDs(i)
                Else
                    IDCustomer = m.SelectedIDs(i)
                    IDSite = -1
                End If

                ' Skipping existing firm/site pairs for this group keeps the same pick from being
                ' added twice when it is selected again.
                If Not RecordExist(Me.iDopravaSkupina, IDCustomer, IDSite) Then

                    ' The new record is written as an UPDATE of the row whose ID NewID returns for
                    ' this table, so the firm, site and group land on that row.
                    cmd = New SqlCommand("UPDATE DOPRAVA_CIS_SkupinyDoprav_Vyjimky SET IDCentrala=" & _
                                         CStr(IDCustomer) & "," & _
                                         " IDProvozovna=" & CStr(IDSite) & "," & _
                                         " IDSkupinaDoprav=" & CStr(iDopravaSkupina) & _
                                         " WHERE ID=" & CStr(NETCore.Database.NewID("DOPRAVA_CIS_SkupinyDoprav_Vyjimky")), NETCore.Database.Connection)

                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If

            Next

            Me.Nacist(iDopravaSkupina)

        End If

    End Sub

    ''' <summary>
    ''' True as soon as any row matches the group, firm and site; site -1 is compared literally, so
    ''' it matches only rows stored with -1.
    ''' </summary>
    Private Function RecordExist(ByVal IDDoprava As Integer, ByVal IDCentrala As Integer, ByVal IDProvozovna As Integer) As Boolean

        Dim sqlCom As SqlCommand
        Dim sqlRr As SqlDataReader

        sqlCom = New SqlCommand("SELECT ID From DOPRAVA_CIS_SkupinyDoprav_Vyjimky " & _
                                "WHERE IDSkupinaDoprav =" & CStr(IDDoprava) & " " & _
                                "AND IDCentrala=" & CStr(IDCentrala) & " " & _
                                "AND IDProvozovna=" & CStr(IDProvozovna), NETCore.Database.Connection)

        sqlRr = sqlCom.ExecuteReader

        If sqlRr.Read Then
            RecordExist = True
        Else
            RecordExist = False
        End If

        ' Reader and command are handed back together once the single Read has answered the
        ' question.
        NETCore.Database.Close(sqlRr, sqlCom)
    End Function

    Private Sub Delete()

        Dim sqlCom As SqlClient.SqlCommand
        Dim i As Integer

        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Odstranit vybrané záznamy ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Rows are removed one by one by their hidden ID column. The grid is reloaded only
            ' after the loop, so the selection stays stable while it runs.
            For i = 0 To Me.grd.Selected.Rows.Count - 1
                sqlCom = New SqlClient.SqlCommand("DELETE DOPRAVA_CIS_SkupinyDoprav_Vyjimky WHERE ID=" & _
                                                  Me.grd.Selected.Rows(i).Cells("ID").Value, NETCore.Database.Connection)
                sqlCom.ExecuteNonQuery()
                NETCore.Database.Close(sqlCom)
            Next
            Me.Nacist(iDopravaSkupina)
        End If

    End Sub

    ''' <summary>
    ''' Keeps the Delete button in step with the current selection.
    ''' </summary>
    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        Me.Set_Tlacitka()
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        'velikost radku
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Grid.Height = 0

        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Bands(0).ColHeaderLines = 1
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle


        ' ID is needed for deletion but hidden from the user; the visible columns are the two
        ' names.
        e.Layout.Bands(0).Columns("ID").Hidden = True

        e.Layout.Bands(0).Columns("FirmaNazev").Header.Caption = "Název firmy"
        e.Layout.Bands(0).Columns("ProvozovnaNazev").Header.Caption = "Název provozovny"

    End Sub

End Class
