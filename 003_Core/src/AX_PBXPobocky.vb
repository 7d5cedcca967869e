' Lists the phone lines stored in NETCOM_PhoneLines for one PBX interface type in an Infragistics
' grid, and lets the user add, edit, delete or reload them. Nacist stores the type in iPBXType,
' queries the rows filtered by a PbxType code, and binds the result to the grid. The grid's layout
' handler reads that same field to decide which columns to show. Toolbar clicks and double-clicks
' lead to the actions, and each action reloads through Nacist with the stored type after a change,
' so Nacist must run before any action is used.
Imports Infragistics.Win.UltraWinGrid

Public Class AX_PBXPobocky

#Region "Declarations"

    ''' <summary>
    ''' Holds the last type passed to Nacist. The layout handler and every action read it instead of
    ''' taking the type as a parameter.
    ''' </summary>
    Private iPBXType As hardware.PBX.PBXInterfaceType

#End Region

    Public Sub Nacist(ByVal PBXType As hardware.PBX.PBXInterfaceType)

        Try

            iPBXType = PBXType

            ' The CASE expressions turn stored flags into display text. A null ExtensionType
            ' counts as 1 and shows 'Pobočka', and a null flag counts as 0 and shows 'Ne'. Any
            ' other value shows 'Skupina' or 'Ano', so Is_Active = 2 shows 'Ano'.
            Dim SQL As String = "SELECT      ID, " & _
                                "                   Line_Num, " & _
                                "             Line_Name, " & _
                                "    case when isnull(ExtensionType,1) = 1 then 'Pobočka' ELSE 'Skupina' END As ExtensionType, " & _
                                "            ComputerName, " & _
                                "  case when isnull(Is_Active,0) = 0 then 'Ne' Else 'Ano' END as Is_Active, " & _
                                "   case when isnull(Is_Controled,0) = 0 then 'Ne' Else 'Ano' END as Is_Controled, " & _
                                "   case when isnull(RegisterAgent,0) = 0 then 'Ne' Else 'Ano' END as RegisterAgent " & _
                                "   FROM       NETCOM_PhoneLines "

            ' None leaves before any query runs, so the grid keeps whatever it showed before. A
            ' type not named in these cases adds no WHERE clause, and then lines of every PbxType
            ' are listed.
            Select Case iPBXType
                Case Is = hardware.PBX.PBXInterfaceType.None
                    Exit Sub
                Case Is = hardware.PBX.PBXInterfaceType.OmegaXapi
                    SQL &= " WHERE PbxType=" & CInt(1)
                Case Is = hardware.PBX.PBXInterfaceType.NexSpan
                    SQL &= " WHERE PbxType=" & CInt(2)
                Case Is = hardware.PBX.PBXInterfaceType.ThreeCX
                    SQL &= " WHERE PbxType=" & CInt(3)
            End Select

            ' The DataSet is new on each call, so the grid is rebound to fresh data every time.
            ' Rebinding raises InitializeLayout, which relies on iPBXType having already been set
            ' above.
            Dim adp As New SqlClient.SqlDataAdapter(SQL, NETCore.Database.Connection)
            Dim ds As New DataSet
            adp.Fill(ds, "Tbl")
            grd.SetDataBinding(ds, "Tbl")

            NETCore.Database.Close(adp)

        Catch ex As Exception

            ' Errors are only reported, never rethrown: to the event list under the Events
            ' interface, otherwise in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick

        Edit()

    End Sub

    ''' <summary>
    ''' Whole-row selection supports the single-row checks in Edit and Delete.
    ''' </summary>
    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout

        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Grid.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0

        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White

        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 2

        ' ID stays in the data even though it is hidden, because Edit and Delete read it from the
        ' selected row.
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("Line_Num").Header.Caption = "Číslo pobočky"
        e.Layout.Bands(0).Columns("ExtensionType").Header.Caption = "Typ pobočky"
        e.Layout.Bands(0).Columns("Line_Name").Header.Caption = "Název pobočky"
        e.Layout.Bands(0).Columns("Is_Active").Header.Caption = "Registrováno" & vbNewLine & "pro dohled"
        e.Layout.Bands(0).Columns("Is_Controled").Header.Caption = "Zobrazovat" & vbNewLine & "v Manageru"
        e.Layout.Bands(0).Columns("RegisterAgent").Header.Caption = "Přihlašovat" & vbNewLine & "do skupiny"
        e.Layout.Bands(0).Columns("ComputerName").Header.Caption = "Název počítače "

        e.Layout.Bands(0).Columns("Line_Name").Width = 200

        ' Only NexSpan shows these three columns. For other types the columns are still loaded but
        ' hidden.
        If iPBXType = hardware.PBX.PBXInterfaceType.NexSpan Then
            e.Layout.Bands(0).Columns("ComputerName").Hidden = False
            e.Layout.Bands(0).Columns("RegisterAgent").Hidden = False
            e.Layout.Bands(0).Columns("Is_Active").Hidden = False
        Else
            e.Layout.Bands(0).Columns("ComputerName").Hidden = True
            e.Layout.Bands(0).Columns("RegisterAgent").Hidden = True
            e.Layout.Bands(0).Columns("Is_Active").Hidden = True
        End If

    End Sub


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) _
    Handles UltraToolbarsManager1.ToolClick

        ' The keys must match the toolbar tool keys exactly. Any other key is ignored.
        Select Case e.Tool.Key
            Case Is = "Add"
                Add()
            Case Is = "Edit"
                Edit()
            Case Is = "Delete"
                Delete()
            Case Is = "Refresh"
                Aktualizovat()
        End Select

    End Sub

    Private Sub Add()
        ' A new ID comes from NewID and is passed along with True for a new record. The grid
        ' reloads only on OK, so a cancelled dialog leaves it unchanged.
        Dim M As New AddPobocka(NETCore.Database.NewID("NETCOM_PhoneLines"), True, iPBXType)
        M.ShowDialog()
        If M.DialogResult = Windows.Forms.DialogResult.OK Then
            Nacist(iPBXType)
        End If
    End Sub

    Private Sub Edit()

        ' Edit runs only when exactly one row is selected. With no row or several rows it does
        ' nothing and shows no message.
        If grd.Selected.Rows.Count = 1 Then
            Dim M As New AddPobocka(CInt(grd.Selected.Rows(0).Cells("ID").Value), False, iPBXType)
            M.ShowDialog()

            If M.DialogResult = Windows.Forms.DialogResult.OK Then
                Nacist(iPBXType)
            End If

        End If

    End Sub

    Private Sub Delete()

        If grd.Selected.Rows.Count = 1 Then

            ' Any answer other than Yes cancels the delete.
            If MsgBox("Opravdu si přejete odstranit vybraný záznamy", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim rs As New ADODB.Recordset
            ' The delete runs through the ADO connection in CurrentConnection, not the NETCore
            ' connection that loads the grid. The list is then reloaded so the removed row
            ' disappears.
            rs.Open("DELETE NETCOM_PhoneLines WHERE ID=" & CInt(grd.Selected.Rows(0).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nacist(iPBXType)
        Else : MsgBox("Musíte vybrat pouze jednu položku pro odstranění!", MsgBoxStyle.Information)
            Exit Sub
        End If

    End Sub

    Private Sub Aktualizovat()

        ' Reloads with the type from the last Nacist call.
        Nacist(iPBXType)

    End Sub


End Class
