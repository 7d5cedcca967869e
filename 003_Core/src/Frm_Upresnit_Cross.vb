' A dialog for picking one OEM cross-reference row from a grid. Either Nacist overload must run
' before the form is shown: it fills the grid with OEM numbers, their manufacturer and any linked
' product, then preselects the first row. OK and Storno only set DialogResult and close. For OK,
' the Closing handler checks that a row is selected and stores that row's ID in Tag for the caller
' to read.
Imports Infragistics.Win.UltraWinGrid
Imports System.Reflection

Public Class Frm_Upresnit_Cross


    Public Sub Nacist(ByVal Cislo As String)

        ' The RIGHT OUTER JOINs keep every CROSS_Oem row whose number matches, even with no
        ' connection or product, so ID_Produkt, Kod_Zbozi and Nazev_Polozky may be null. LIKE with
        ' a trailing '%' is a prefix match, so "AB1" finds "AB123".
        Dim sSQL As String = "SELECT      dbo.CROSS_Oem.ID, " & _
            "            dbo.CROSS_Connection.ID_Produkt, " & _
            "            dbo.CROSS_Oem.OEM_Cislo, " & _
            "            dbo.CROSS_Vyrobci.Nazev as Vyrobce , " & _
            "            dbo.std_Produkty.Kod_Zbozi, " & _
            "            dbo.std_Produkty.Nazev_Polozky " & _
            "FROM       dbo.std_Produkty RIGHT OUTER JOIN " & _
            "           dbo.CROSS_Connection ON dbo.std_Produkty.ID = " & _
            "            dbo.CROSS_Connection.ID_Produkt RIGHT OUTER JOIN " & _
            "           dbo.CROSS_Oem ON dbo.CROSS_Connection.ID_OEM = dbo.CROSS_Oem.ID  LEFT OUTER JOIN " & _
            "            dbo.CROSS_Vyrobci ON dbo.CROSS_Oem.ID_Vyrobce = dbo.CROSS_Vyrobci.ID" & _
            " WHERE      OEM_Cislo like @Cislo + '%' "

        Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
        ' Nothing is turned into an empty string before binding, so the pattern becomes just '%'
        ' and the filter matches every OEM number.
        da.SelectCommand.Parameters.AddWithValue("@Cislo", If(Cislo, ""))
        Dim ds As New DataSet
        ' The table name "Tbl" must match the data member passed to SetDataBinding on the next
        ' line.
        da.Fill(ds, "Tbl")
        Me.Grd.SetDataBinding(ds, "Tbl")
        NETCore.Database.Close(da)

        ' Any exception from selecting or focusing is ignored, and the grid stays loaded.
        Try
            If Me.Grd.Rows.Count > 0 Then
                Me.Grd.Rows(0).Selected = True
            End If

            Me.Grd.Focus()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Loads only the OEM numbers linked to one product: the INNER JOINs drop OEM rows without a
    ''' connection to it. DoEvents around the cursor changes lets the wait cursor repaint on this
    ''' form and the main form before the query blocks the UI thread.
    ''' </summary>
    Public Sub Nacist(ByVal IDProdukt As Integer)
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try

            ' IDProdukt is an Integer, so the concatenated text can only be a number.
            Dim sSQL As String = "SELECT      dbo.CROSS_Oem.ID, " & _
            "            dbo.CROSS_Connection.ID_Produkt, " & _
            "            dbo.CROSS_Oem.OEM_Cislo, " & _
            "            dbo.CROSS_Vyrobci.Nazev as Vyrobce , " & _
            "            dbo.std_Produkty.Kod_Zbozi, " & _
            "            dbo.std_Produkty.Nazev_Polozky " & _
            "FROM       dbo.std_Produkty INNER JOIN " & _
            "           dbo.CROSS_Connection ON dbo.std_Produkty.ID = " & _
            "            dbo.CROSS_Connection.ID_Produkt INNER JOIN " & _
            "           dbo.CROSS_Oem ON dbo.CROSS_Connection.ID_OEM = dbo.CROSS_Oem.ID  LEFT OUTER JOIN " & _
            "            dbo.CROSS_Vyrobci ON dbo.CROSS_Oem.ID_Vyrobce = dbo.CROSS_Vyrobci.ID" & _
            " WHERE      dbo.std_Produkty.ID=" & IDProdukt

            Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim ds As New DataSet
            da.Fill(ds, "Tbl")
            Me.Grd.SetDataBinding(ds, "Tbl")


            If Me.Grd.Rows.Count > 0 Then
                Me.Grd.Rows(0).Selected = True
            End If

            Me.Grd.Focus()
        Catch ex As Exception

            ' Under the Events interface type the error is logged as a private event instead of
            ' opening a modal message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        ' This runs after both success and the Catch, so the cursors are always reset.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Columns 0 and 1 are hidden by position, which relies on the SELECT listing ID and ID_Produkt
    ''' first. The visible columns get localized captions. Any layout error is swallowed.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.RowAppearance.BorderColor = Color.LightGray
            e.Layout.Override.CellAppearance.BorderColor = Color.LightGray
            ' Clicking any cell selects the whole row, which fills Grd.Selected.Rows for
            ' ValidateForm and the Closing handler.
            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.HeaderClickAction = HeaderClickAction.SortMulti
            e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(1).Hidden = True

            e.Layout.Bands(0).Columns("OEM_Cislo").Hidden = False
            e.Layout.Bands(0).Columns("Vyrobce").Hidden = False
            e.Layout.Bands(0).Columns("Kod_Zbozi").Hidden = False
            e.Layout.Bands(0).Columns("Nazev_Polozky").Hidden = False
            e.Layout.Bands(0).Columns("OEM_Cislo").Header.Caption = Translator.LocalizedStringByKey("<LS:2315#>")
            e.Layout.Bands(0).Columns("Vyrobce").Header.Caption = Translator.LocalizedStringByKey("<LS:2316#>")
            e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedStringByKey("<LS:2317#>")
            e.Layout.Bands(0).Columns("Nazev_Polozky").Header.Caption = Translator.LocalizedStringByKey("<LS:2318#>")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow


    End Sub

    ''' <summary>
    ''' Closing the form raises the Closing handler, which can cancel the close if no row is
    ''' selected.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Function ValidateForm() As Boolean

        ' At least one selected row is required. Without it, OK cannot complete.
        If Me.Grd.Selected.Rows.Count = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2319#>"), MsgBoxStyle.Information)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Only an OK close is checked. If validation fails, e.Cancel keeps the dialog open. Otherwise
    ''' Tag receives the ID cell (CROSS_Oem.ID) of the first selected row as an Object.
    ''' </summary>
    Private Sub Frm_Upresnit_Produkt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not ValidateForm() Then
                e.Cancel = True
                Exit Sub
            End If
            Me.Tag = Me.Grd.Selected.Rows(0).Cells("ID").Value
        End If

    End Sub
End Class
