' Lists import batches in a grid, newest first, and lets the user open a detail form, cancel an
' import or reload the list. Nacist reads CROSS_Import joined to the user table into a DataSet and
' binds it to Grd, which then raises the layout and row events that set captions and colour
' cancelled rows red. The Delete tool checks for a supervisor, asks for confirmation, runs
' DeleteImport for the first selected row and then calls Nacist so the grid shows the new state.
' Double-clicking a row opens the same detail form as the Detail tool. Errors go to the event list
' or to a message box, depending on the user's interface type.
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient

Public Class ctlPrehledImportu

    ''' <summary>
    ''' Reloads the import list into the grid. Errors go to the event list for the Events interface and
    ''' to a message box otherwise. The cursor is restored either way, since the Catch does not
    ''' rethrow.
    ''' </summary>
    Public Sub Nacist()


        ' DoEvents on each side of the cursor change lets the wait cursor paint on this control
        ' and on the main form before the query blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try

            ' Column order matters: ID is column 0, which the Delete tool reads by index, and
            ' Zruseno is column 1, which Grd_InitializeRow reads by index. The LEFT OUTER JOIN
            ' keeps imports whose user row no longer exists.
            Dim SQL As String = "" & _
                                     "SELECT " & _
                                     "     CROSS_Import.ID, " & _
                                     "        CROSS_Import.Zruseno, " & _
                                     "        CROSS_Import.Nazev, " & _
                                     "        CROSS_Import.Zacatek, " & _
                                     "        CROSS_Import.Konec ," & _
                                     "        UZIVATELE.Jmeno + N' ' + UZIVATELE.Prijmeni AS Uzivatel, " & _
                                     "       CROSS_Import.Zruseno_Datum," & _
                                     "       CROSS_Import.Soubor" & _
                                     " FROM " & _
                                     "       CROSS_Import LEFT OUTER JOIN " & _
                                     "       UZIVATELE ON CROSS_Import.ID_Uzivatel = UZIVATELE.ID" & _
                                     " ORDER BY  " & _
                                     "  CROSS_Import.ID Desc" & _
                                    ""
            Dim Cmd As SqlDataAdapter
            Dim Ds As New DataSet

            Cmd = New SqlClient.SqlDataAdapter(SQL, NETCore.Database.Connection)

            Ds.Clear()
            ' The DataSet is new, so "Importy" is its only table and Tables(0) below refers to it.
            Cmd.Fill(Ds, "Importy")
            ' Marking the date columns read-only stops grid edits to them, while the other columns
            ' stay editable in the bound DataSet.
            Ds.Tables(0).Columns("Zruseno_Datum").ReadOnly = True
            Ds.Tables(0).Columns("Zacatek").ReadOnly = True
            Ds.Tables(0).Columns("Konec").ReadOnly = True

            ' Binding raises InitializeLayout once and InitializeRow for each row, so captions and
            ' red colouring are applied here.
            Grd.SetDataBinding(Ds, "Importy")
            ' The adapter is closed after binding; the grid keeps working from the filled DataSet.
            NETCore.Database.Close(Cmd)


            Set_Tlacitka()


        Catch Ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try


        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Zruseno is hidden, but Grd_InitializeRow still reads its value to colour cancelled
        ' imports.
        e.Layout.Bands(0).Columns("Zruseno").Hidden = True
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        With e.Layout.Bands(0)
            .Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2514#>")
            .Columns("Zacatek").Header.Caption = Translator.LocalizedStringByKey("<LS:2515#>")
            .Columns("Konec").Header.Caption = Translator.LocalizedStringByKey("<LS:2516#>")
            .Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:2517#>")
            .Columns("Zruseno_Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:2518#>")
        End With
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles Grd.InitializeRow
        ' Appending "" turns a DBNull into an empty string, which Val reads as 0, so a row without
        ' the flag keeps its default colour.
        If Val(e.Row.Cells(1).Value & "") = 1 Then
            e.Row.Appearance.ForeColor = Color.Red
        End If
    End Sub


    ''' <summary>
    ''' Cancels one import as a single SQL batch run on the shared connection; errors are reported
    ''' here and not rethrown, so the caller carries on.
    ''' </summary>
    Public Sub DeleteImport(ByVal cImportID As Integer)

        Dim cCommand As New SqlClient.SqlCommand

        Try
            ' IDs below 1 end the call at once; because this is inside the Try, the Finally still
            ' closes the command.
            If cImportID < 1 Then Exit Sub

            ' XACT_ABORT ON makes any runtime error roll back the whole transaction, so either
            ' every delete and the flag update take effect or none do. Child tables go first, then
            ' SKLAD_Produkty, and only for products of this import that no DOKLADY_Polozky row
            ' references as ID_Produkt or ID_Skupina. For example, a product with one document
            ' item gets PDoklady1.Pocet = 1, fails the IS NULL test, and is kept together with its
            ' prices and images. The CROSS_Import row is not deleted; it is only flagged with
            ' Zruseno and a timestamp, so it stays in the list. cImportID is an Integer, so the
            ' concatenated value holds only digits.
            cCommand.CommandText = "SET XACT_ABORT ON BEGIN TRAN DECLARE @IDImport int ; SET @IDImport = " & cImportID & _
                                    " DELETE	SKLAD_Produkty_Ceny  FROM    SKLAD_Produkty_Ceny 		LEFT JOIN 		SKLAD_Produkty ON SKLAD_Produkty.ID=SKLAD_Produkty_Ceny.ID_Produkt  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Produkt FROM DOKLADY_Polozky GROUP BY ID_Produkt) as PDoklady1 ON PDoklady1.ID_Produkt = SKLAD_Produkty.ID  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Skupina FROM DOKLADY_Polozky GROUP BY ID_Skupina) as PDoklady2 ON PDoklady2.ID_Skupina = SKLAD_Produkty.ID  WHERE	SKLAD_Produkty.ID is not null AND PDoklady1.Pocet  is null AND PDoklady2.Pocet  is null AND SKLAD_Produkty.ID_Import = @IDImport" & _
                                    " DELETE	SKLAD_Produkty_Obrazky  FROM    SKLAD_Produkty_Obrazky 		LEFT JOIN 		SKLAD_Produkty ON SKLAD_Produkty.ID=SKLAD_Produkty_Obrazky.ID_Produkt  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Produkt FROM DOKLADY_Polozky GROUP BY ID_Produkt) as PDoklady1 ON PDoklady1.ID_Produkt = SKLAD_Produkty.ID  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Skupina FROM DOKLADY_Polozky GROUP BY ID_Skupina) as PDoklady2 ON PDoklady2.ID_Skupina = SKLAD_Produkty.ID  WHERE	SKLAD_Produkty.ID is not null AND PDoklady1.Pocet  is null AND PDoklady2.Pocet  is null AND SKLAD_Produkty.ID_Import = @IDImport" & _
                                    " DELETE	SKLAD_Produkty_Nahrady  FROM    SKLAD_Produkty_Nahrady 		LEFT JOIN 		SKLAD_Produkty ON SKLAD_Produkty.ID=SKLAD_Produkty_Nahrady.ID_Nahrada  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Produkt FROM DOKLADY_Polozky GROUP BY ID_Produkt) as PDoklady1 ON PDoklady1.ID_Produkt = SKLAD_Produkty.ID  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Skupina FROM DOKLADY_Polozky GROUP BY ID_Skupina) as PDoklady2 ON PDoklady2.ID_Skupina = SKLAD_Produkty.ID  WHERE	SKLAD_Produkty.ID is not null AND PDoklady1.Pocet  is null AND PDoklady2.Pocet  is null AND SKLAD_Produkty.ID_Import = @IDImport" & _
                                    " DELETE	SKLAD_Produkty_Nahrady  FROM    SKLAD_Produkty_Nahrady 		LEFT JOIN 		SKLAD_Produkty ON SKLAD_Produkty.ID=SKLAD_Produkty_Nahrady.ID_Produkt   		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Produkt FROM DOKLADY_Polozky GROUP BY ID_Produkt) as PDoklady1 ON PDoklady1.ID_Produkt = SKLAD_Produkty.ID  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Skupina FROM DOKLADY_Polozky GROUP BY ID_Skupina) as PDoklady2 ON PDoklady2.ID_Skupina = SKLAD_Produkty.ID  WHERE	SKLAD_Produkty.ID is not null AND PDoklady1.Pocet  is null AND PDoklady2.Pocet  is null AND SKLAD_Produkty.ID_Import = @IDImport" & _
                                    " DELETE	SKLAD_Produkty FROM    SKLAD_Produkty 		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Produkt FROM DOKLADY_Polozky GROUP BY ID_Produkt) as PDoklady1 ON PDoklady1.ID_Produkt = SKLAD_Produkty.ID  		LEFT JOIN 		(SELECT COUNT(ID) as Pocet ,ID_Skupina FROM DOKLADY_Polozky GROUP BY ID_Skupina) as PDoklady2 ON PDoklady2.ID_Skupina = SKLAD_Produkty.ID  WHERE	SKLAD_Produkty.ID is not null AND PDoklady1.Pocet  is null AND PDoklady2.Pocet  is null AND SKLAD_Produkty.ID_Import = @IDImport " & _
                                    " DELETE SKLAD_CIS_Nahrady where ID_Import=@IDImport" & _
                                    " DELETE SKLAD_CIS_Nazvy where ID_Import=@IDImport" & _
                                    " DELETE SKLAD_CIS_Nazvy where ID_Import=@IDImport" & _
                                    " DELETE SKLAD_CIS_Nazvy where ID_Import=@IDImport" & _
                                    " DELETE CROSS_Oem where ID_Import=@IDImport" & _
                                    " DELETE CROSS_Rozklady where ID_Import=@IDImport" & _
                                    " DELETE CROSS_Vyrobci where ID_Import=@IDImport" & _
                                    " UPDATE CROSS_Import SET Zruseno=1 , Zruseno_Datum=GETDATE() where ID=@IDImport" & _
                                    " COMMIT "
            ' CommandTimeout is in seconds, so the batch gets a very long limit.
            cCommand.CommandTimeout = 600000
            cCommand.Connection = NETCore.Database.Connection
            cCommand.ExecuteNonQuery()

        Catch Ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on success, on failure and on the early exit.
            NETCore.Database.Close(cCommand)
        End Try

    End Sub


    ''' <summary>
    ''' Selection changes by keyboard and by mouse both go through Set_Tlacitka, as does every
    ''' reload in Nacist.
    ''' </summary>
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Set_Tlacitka()

    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            ' These keys must match the tool keys defined on UltraToolbarsManager1; an unknown key
            ' does nothing.
            Select Case e.Tool.Key
                Case "Detail"

                    ' This uses the first selected row. With no selection, the indexing throws and
                    ' the surrounding Try reports the error and ends the click.
                    Dim Frm As New FrmImportDetail(Grd.Selected.Rows(0).Cells("ID").Value)
                    Frm.Show()

                Case "Delete"

                    ' The supervisor check comes before the confirmation, so other users never see
                    ' the confirmation and nothing is deleted.
                    If Not CurrentConnection.mdCurrent.User.IsSupervisor Then
                        MsgBox(Translator.LocalizedStringByKey("<LS:2521#>"), MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    If MsgBox(Translator.LocalizedStringByKey("<LS:2522#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If

                    ' Only the first selected row is used, even when several rows are selected.
                    ' The ID text is implicitly converted to Integer, and with no selection the
                    ' indexing throws into the Catch below. Nacist runs even if DeleteImport
                    ' failed, because DeleteImport handles its own errors.
                    DeleteImport(Grd.Selected.Rows(0).Cells(0).Text)
                    Nacist()

                Case "Aktualizovat"
                    ' A full reload with a new DataSet, so the grid shows imports added or
                    ' cancelled elsewhere.
                    Nacist()

            End Select

        Catch Ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Finds the row from the element under the pointer, not from the selection, so a double-click
    ''' on a header or on empty space opens nothing.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim oGrd As UltraGrid
        Dim oElement As Infragistics.Win.UIElement
        Dim oRowElement As Infragistics.Win.UltraWinGrid.RowUIElement

        oGrd = CType(sender, UltraGrid)
        ' LastElementEntered is the innermost UI element the mouse last entered, usually a cell
        ' element rather than the row element itself.
        oElement = oGrd.DisplayLayout.UIElement.LastElementEntered

        If TypeOf (oElement) Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            oRowElement = CType(oElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            ' Walks up from a cell or other child element to its row; if there is no row ancestor,
            ' the method returns without opening anything.
            oRowElement = oElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If oRowElement Is Nothing Then
                Return
            End If
        End If

        ' Unlike the toolbar path, any error while creating or showing the form is discarded here
        ' with no message.
        Try

            ' The detail opens for the row looked up from oRowElement.
            Dim Frm As New FrmImportDetail(oRowElement.Row.Cells("ID").Value)
            Frm.Show()

        Catch
        End Try

    End Sub

End Class
