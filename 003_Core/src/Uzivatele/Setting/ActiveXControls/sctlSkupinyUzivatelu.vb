' Lists user groups in a grid and lets the user add, edit, delete, refresh and export them. Groups
' are the rows of UZIVATELE_Ucty with ID_Typ=2. Nacist queries them with counts of active member
' accounts and assigned rights, binds the result to Grd, then updates the toolbar through
' Set_Tlacitka. Toolbar clicks, the find bar, the search caption and grid events all lead into
' Add, Edit, Delete or Nacist. Each change that the dialog or the delete confirms ends by calling
' Nacist again, and Add, Edit and Delete each check a permission number first and stop silently if
' it fails.
Imports ADODB
Imports Core.Enums

Namespace Uzivatele.Setting.ActiveXControls
Public Class sctlSkupinyUzivatelu
    Public Loaded As Boolean = False
    Sub New()
        InitializeComponent()
        ' The second argument is a field alias from Nacist's query, so renaming Nazev or Popis
        ' there breaks searching on these captions.
        IxlezaCaption1.AddSearchColumn("Název skupiny", "Nazev")
        IxlezaCaption1.AddSearchColumn("Popis skupiny", "Popis")
    End Sub
    Public Sub Nacist()

        ' Opens a progress indicator. The parameterless RaiseProgress at the end closes it, and
        ' that call sits after the Try block so it runs even when loading fails.
        NETCore.UserInterface.MainForm.GetNew.RaiseProgress(2, 1, Translator.LocalizedStringByKey("<LS:1955#>"))

        Try
            Dim mSQL As String
            ' Accounts point to their group through ID_Skupina, and Pocet counts each group's
            ' accounts whose user is not archived. PocetPrav counts rows in UZIVATELE_Opravneni
            ' stored under the group's ID. UrovenOpravneni turns that into a percentage of all
            ' rights listed in UZIVATELE_Opravneni_Seznam: with 40 listed rights and 10 assigned,
            ' 100.00 / 40 * 10 = 25. The LEFT JOINs keep groups with no accounts or no rights, and
            ' isnull turns their missing counts into 0.
            mSQL = "SELECT      ID,            Ucty.Cid as Pocet ,            Prava.Cid as PocetPrav,            Login as Nazev ,            Popis ,            'Aktivní uživatelské účty : ' + convert(nvarchar(5),isnull(Ucty.Cid,0)) as PocetUctu ,            (100.00 / isnull((SELECT Count(ID) as Cid FROM UZIVATELE_Opravneni_Seznam),0) * isnull(Prava.Cid,0)) as UrovenOpravneni  FROM       UZIVATELE_Ucty             LEFT JOIN            (SELECT Count(ID) as cid,ID_Skupina FROM (SELECT UZIVATELE_Ucty.* FROM UZIVATELE_Ucty JOIN UZIVATELE ON UZIVATELE.ID=UZIVATELE_Ucty.ID_Uzivatel WHERE isnull(UZIVATELE.Archivace,0)=0) UZIVATELE_Ucty GROUP BY ID_Skupina) as Ucty            ON UZIVATELE_Ucty.ID= Ucty.ID_Skupina            LEFT JOIN            (SELECT Count(ID) as cid,ID_Uzivatel FROM UZIVATELE_Opravneni GROUP BY ID_Uzivatel) as Prava            ON UZIVATELE_Ucty.ID= Prava.ID_Uzivatel WHERE      ID_Typ=2 "

            ' The search caption returns the query text that is actually run, built from this base
            ' query, which already ends in a WHERE clause.
            mSQL = IxlezaCaption1.SQL_GetTextQry(mSQL)

            Dim cmd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(mSQL, Database.Connection)
            Dim DS As DataSet = New DataSet
            cmd.Fill(DS, "Tbl")
            Grd.SetDataBinding(DS, "Tbl")
            Call Database.Close(cmd)

            ' Rebinding can change the selection, so the Edit and Delete buttons are recomputed
            ' after every load.
            Set_Tlacitka()

        Catch ex As Exception
            ' The Events interface logs the error to the event list instead of showing a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
        NETCore.UserInterface.MainForm.GetNew.RaiseProgress()

    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.Bands(0).ColHeaderLines = 2
            ' Columns 0 to 2 are ID, Pocet and PocetPrav by their position in the SELECT list, so
            ' reordering the query changes which columns are hidden.
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(1).Hidden = True
            e.Layout.Bands(0).Columns(2).Hidden = True

            e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1956#>")
            e.Layout.Bands(0).Columns("Popis").Header.Caption = Translator.LocalizedStringByKey("<LS:1957#>")
            e.Layout.Bands(0).Columns("PocetUctu").Header.Caption = Translator.LocalizedStringByKey("<LS:1958#>")
            e.Layout.Bands(0).Columns("UrovenOpravneni").Header.Caption = Translator.LocalizedStringByKey("<LS:1959#>")

            e.Layout.Bands(0).Columns("Nazev").Width = 200
            e.Layout.Bands(0).Columns("Popis").Width = 400
            e.Layout.Bands(0).Columns("PocetUctu").Width = 200
            e.Layout.Bands(0).Columns("UrovenOpravneni").Width = 140

            e.Layout.Bands(0).Columns("Nazev").Format = ""
            e.Layout.Bands(0).Columns("Popis").Format = ""
            e.Layout.Bands(0).Columns("PocetUctu").Format = ""
            ' "#0" shows the percentage with no decimals, so 33.33 appears as 33.
            e.Layout.Bands(0).Columns("UrovenOpravneni").Format = "#0"


            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Bands(0).Columns("Nazev").CellAppearance.FontData.Name = "Arial"

            e.Layout.Bands(0).Columns("UrovenOpravneni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            ' Runs after the defaults above, so any layout it applies comes after them.
            AxFindBar1.LoadVzhled(Grd, "SEZNAM_SKUPIN_UZIVATELU_1512_14082007")

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try


        Catch
        End Try


    End Sub
    ''' <summary>
    ''' Edit and Delete act on the first selected row, so their buttons are enabled only while at
    ''' least one row is selected.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Add"
                Call Add()
            Case "Edit"
                Call Edit()
            Case "Delete"
                Call Delete()
            Case "Aktualizovat"
                Call Nacist()
            Case "Export"
                Call NETCore.Exporting.DataExporter.ExportGrid(Grd, "", ExportVyber.Vse)

        End Select

    End Sub

    Private Sub Add()
        Try
            If Not Opravneni.OveritOpravneni(264) Then Exit Sub
            ' A new group gets a fresh ID from UZIVATELE_Ucty and True, while Edit passes the
            ' selected row's ID and False. The grid is reloaded only when the dialog returns OK.
            Dim mNewItem As New Add_Skupina(Database.NewID("UZIVATELE_Ucty"), True)
            If mNewItem.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call Nacist()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    Private Sub Edit()
        If Not Opravneni.OveritOpravneni(265) Then Exit Sub
        Try
            Dim mNewItem As New Add_Skupina(CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value), False)
            If mNewItem.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call Nacist()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    Private Sub Delete()
        If Not Opravneni.OveritOpravneni(266) Then Exit Sub

        Try
            ' The membership check runs before confirmation, so the user is never asked to confirm
            ' a delete that would be refused.
            If Not ValidateDelete(CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value)) Then
                MsgBox(Translator.LocalizedStringByKey("<LS:1960#>"), MsgBoxStyle.Information)
                Exit Sub
            End If

            If MsgBox(Translator.LocalizedStringByKey("<LS:1961#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

            Dim sCmd As SqlClient.SqlCommand
            ' Only the group row is removed. The count check above ensures no account still points
            ' to it.
            sCmd = New SqlClient.SqlCommand("DELETE UZIVATELE_Ucty where ID=" & CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value), Database.Connection)
            sCmd.ExecuteNonQuery()
            Call Database.Close(sCmd)

            Call Nacist()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    Private Function ValidateDelete(ByVal IDSkupina As Integer) As Boolean
        Dim mRs As ADODB.Recordset = New Recordset
        ' Unlike Nacist, this counts every account in the group, including those of archived
        ' users, so a group shown with 0 active accounts can still be refused.
        mRs.Open("SELECT Count(ID) as Cid FROM UZIVATELE_Ucty WHERE ID_Skupina=" & IDSkupina, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If mRs.EOF = False Then
            ' Appending "" turns a Null field into an empty string, which Val reads as 0. For
            ' example, 3 accounts give False and 0 give True.
            If Val(mRs.Fields("Cid").Value & "") > 0 Then ValidateDelete = False Else ValidateDelete = True
        Else
            ' No row at all is treated as an empty group that may be deleted.
            ValidateDelete = True
        End If
        mRs.Close()
        mRs = Nothing
    End Function


    Private Sub mn_Novy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Add()
    End Sub


    Private Sub mn_Otevrit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Edit()
    End Sub

    ''' <summary>
    ''' Refreshing from the find bar re-runs the whole query through Nacist.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Call Nacist()
    End Sub

    Private Sub IxlezaCaption1_OnSearch() Handles IxlezaCaption1.OnSearch
        Nacist()
    End Sub

    Private Sub Grd_OnEdit() Handles Grd.OnEdit
        Call Edit()
    End Sub

    ''' <summary>
    ''' Keeps the Edit and Delete buttons in step with the grid selection whenever it changes.
    ''' </summary>
    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        Set_Tlacitka()
    End Sub
End Class
End Namespace
