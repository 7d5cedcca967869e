' Dialog that lists the current service price-list items of the supplier of one stock product and
' hands back the chosen item's unit price. The caller sets i_ID_Produkt, then calls Nacist.
' Nacist_Cenik first reads the product's supplier ID through an ADODB recordset, then fills a
' DataSet with that supplier's items and binds it to the grid Grd. When the form closes, the
' Closing handler turns the selected row into a new CatalogItemPrice stored in i_Cena, using the
' real price after OK and zero prices otherwise.
Imports ADODB
Imports Infragistics.Win.UltraWinGrid
Imports InterfaceDefinition
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.Login.Enums
Imports System.ComponentModel

Namespace NETCore.Produkty.ActiveXForms
''' <summary>
''' Dialog pro vybrání ceníku od služby
''' </summary>
''' <remarks></remarks>
Public Class Sluzba_Polozky_Ceniku
    ''' <summary>Vstup: ID_PRODUKTY</summary>
    Public i_ID_Produkt As Integer = -1

    ''' <summary>Synchronizovane Ceny</summary>
    Public i_Cena As RALMETEC.CatalogItemPrice

    ''' <summary>ID Dodavatele</summary>
    Dim iIDKontakt As Integer = -1

    ''' <summary>
    ''' Nakupni Cena
    ''' </summary>
    ''' <remarks></remarks>
    Private iCenaNakupni As Double = 0.0R

    ''' <summary>
    ''' Pultovni Cena
    ''' </summary>
    ''' <remarks></remarks>
    Private iCenaPultova As Double = 0.0R

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Nacist
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Nacist()
        ' i_ID_Produkt must be set before this call. With the default -1 no product row matches,
        ' so reading the supplier field at EOF raises an error, which the Catch block in
        ' Nacist_Cenik reports.
        Nacist_Cenik()
    End Sub

    ''' <summary>
    ''' <para>Nacist Ceník Služby</para>
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Nacist_Cenik()
        ' DoEvents around the cursor change lets the wait cursor be painted before the blocking
        ' database calls start.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()

        ' Declared outside the Try so the Finally block can still close the recordset if opening
        ' or reading it fails.
        Dim rs_professional As New ADODB.Recordset
        Dim ADAPTER As System.Data.SqlClient.SqlDataAdapter = Nothing
        Try
            'Zjisteni ID dodavatele
            rs_professional.Open("SELECT * from SKLAD_Produkty where ID=" & i_ID_Produkt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Appending "" turns a Null supplier into an empty string, and Val then gives 0. A
            ' stored "15" becomes 15.
            iIDKontakt = CInt(Val(rs_professional.Fields("ID_Dodavatel").Value & ""))
            rs_professional.Close()
            ' Clearing the reference here means the Finally block closes the recordset only when
            ' an error left it open.
            rs_professional = Nothing

            'Nacist Ceny
            Grd.DataSource = Nothing

            Dim SQL As String
            ' Selects the items of this supplier's price lists that are marked current
            ' (Je_Aktualni=1) and are service lists (Je_Sluzby=1). ID is listed first because the
            ' layout below hides column 0 by position.
            SQL = "SELECT      " & _
                        "SYSTEM_Kontakty_Ceniky_Polozky.ID,            " & _
                        "SYSTEM_Kontakty_Ceniky_Polozky.Cizi_Kod,             " & _
                        "SYSTEM_Kontakty_Ceniky_Polozky.Cizi_Nazev,             " & _
                        "SYSTEM_Kontakty_Ceniky_Polozky.Cena_MJ " & _
                        "FROM       SYSTEM_Kontakty_Ceniky_Polozky INNER JOIN             " & _
                        "SYSTEM_Kontakty_Ceniky ON             " & _
                        "SYSTEM_Kontakty_Ceniky_Polozky.ID_Cenik =             " & _
                        "SYSTEM_Kontakty_Ceniky.ID" & _
                        "            WHERE   Je_Aktualni=1 AND                    " & _
                        "SYSTEM_Kontakty_Ceniky.ID_Kontakt=" & iIDKontakt & " AND " & _
                        "                   Je_Sluzby=1"

            Dim DS As System.Data.DataSet = New System.Data.DataSet
            ADAPTER = New System.Data.SqlClient.SqlDataAdapter(SQL, Database.Connection)

            ' The table name "dTables" must match the data member passed to SetDataBinding on the
            ' next line.
            ADAPTER.Fill(DS, "dTables")
            Grd.SetDataBinding(DS, "dTables")

            ' Column 0 is the hidden ID. The other columns are addressed by name, so renaming them
            ' in the SQL would break these lines.
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns("Cizi_Kod").Header.Caption = Translator.LocalizedStringByKey("<LS:2753#>")
            Grd.DisplayLayout.Bands(0).Columns("Cizi_Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2754#>")
            Grd.DisplayLayout.Bands(0).Columns("Cena_MJ").Header.Caption = Translator.LocalizedStringByKey("<LS:2755#>")
            Grd.DisplayLayout.Bands(0).Columns("Cena_MJ").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' The price column is right-aligned and shown with two decimals.
            Grd.DisplayLayout.Bands(0).Columns("Cena_MJ").Format = "# ### ##0.00"

        Catch ex As Exception
            ' With the Events interface the error is sent to the UI as an event; otherwise it
            ' is shown in a message box.
            If (CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events) Then
                ' The message carries the method signature and the full exception text, including
                ' the stack trace.
                EventsPrivate.UI.UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on success and on failure. The adapter is released through Database.Close
            ' rather than being disposed here.
            If rs_professional IsNot Nothing AndAlso rs_professional.State = ADODB.ObjectStateEnum.adStateOpen Then rs_professional.Close()
            If ADAPTER IsNot Nothing Then Database.Close(ADAPTER)
        End Try

        ' Placed after the Try block, so the cursor is restored even when loading failed, because
        ' the Catch swallows the error.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew().SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Nacitani
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' A click on any cell selects the whole row, and only one row can be selected. The Closing
        ' handler relies on this when it reads Selected.Rows(0).
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray

        ' Compact rows with no spacing or padding. Free row sizing lets the user resize rows
        ' individually.
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = RowSizing.Free
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
    End Sub

    ''' <summary>
    ''' Inicializace radku
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Udalost po stisknuti mysi
    ''' </summary>
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp

    End Sub

    ''' <summary>
    ''' Udalost po stisknuti klavesy v mrizce
    ''' </summary>
    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp

    End Sub

    ''' <summary>
    ''' Vyber radku dvojklikem
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        ' Finds the UI element last under the mouse to learn whether the double click landed on a
        ' row.
        Dim grid As UltraGrid = CType(sender, UltraGrid)
        Dim ele As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim rowElement As RowUIElement

        If TypeOf ele Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = CType(ele, RowUIElement)
        Else
            ' Walks up from a cell or other child element to its row element. The result is
            ' Nothing for headers or empty grid area, and the handler then returns.
            rowElement = CType(ele.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), RowUIElement)

            If rowElement Is Nothing Then
                Exit Sub
            End If
        End If

        Try
            ' A double click takes no further action; a selection is confirmed only through the OK
            ' button.
            If Grd.Selected.Rows.Count = 1 Then
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Forced focus
    ''' </summary>
    Private Sub Sluzba_Polozky_Ceniku_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Moves focus to the grid on activation so the keyboard works on the list at once.
            Grd.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Tlacitko OK
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DialogResult is set before Close so the Closing handler can tell OK apart from other
        ' ways of closing.
        MyClass.DialogResult = DialogResult.OK
        MyClass.Close()
    End Sub

    ''' <summary>
    ''' Zavreni formulare
    ''' </summary>
    Private Sub Sluzba_Polozky_Ceniku_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is cancelled when OK is pressed with no row selected; Storno and the window
        ' close button can close the dialog without a selection.
        If (Grd.Selected.Rows.Count > 0) Then
            ' With a row selected, OK returns the row's price, while any other close returns zero
            ' prices. Without a selection, a non-OK close leaves i_Cena unchanged.
            If (MyClass.DialogResult = DialogResult.OK) Then
                ' pripravi instanci pro vraceni hodnot
                With New RALMETEC.CatalogItemPrice(i_ID_Produkt)
                    ' The item's unit price Cena_MJ becomes both the counter price and the selling
                    ' price, and every discount is zero. Example: a selected row with 250.00 gives
                    ' CenaPultova = CenaProdejni = 250.00.
                    .CenaPultova = Grd.Selected.Rows(0).Cells("Cena_MJ").Value
                    .CenaProdejni = Grd.Selected.Rows(0).Cells("Cena_MJ").Value
                    .RabatZakladni = 0.0R
                    .RabatDodatecny = 0.0R
                    .RabatMnozstevni = 0.0R
                    .RabatSpecialni = 0.0R
                    .RabatCelkem = 0.0R

                    ' The caller reads the result from i_Cena after the dialog closes.
                    i_Cena = .ShallowCopy
                End With
            Else
                ' pripravi instanci pro vraceni hodnot
                With New RALMETEC.CatalogItemPrice(i_ID_Produkt)
                    ' A row was selected but the dialog was not confirmed, so a product-bound
                    ' instance with zero prices is returned instead of leaving i_Cena as it was.
                    .CenaPultova = 0.0R
                    .CenaProdejni = 0.0R
                    .RabatZakladni = 0.0R
                    .RabatDodatecny = 0.0R
                    .RabatMnozstevni = 0.0R
                    .RabatSpecialni = 0.0R
                    .RabatCelkem = 0.0R

                    i_Cena = .ShallowCopy
                End With
            End If
        ElseIf (MyClass.DialogResult = DialogResult.OK) Then
            ' OK without a selection shows a message, and cancelling the close keeps the dialog
            ' open so the user can pick a row.
            MsgBox(Translator.LocalizedStringByKey("<LS:2757#>"), MsgBoxStyle.Information)
            e.Cancel = True
        End If
    End Sub
End Class


End Namespace
