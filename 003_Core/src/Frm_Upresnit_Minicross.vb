' Shows a picker dialog of cross-reference rows that link a contact's foreign codes to products,
' so the user can choose one. Each constructor stores its filter values and runs one of two
' queries: a foreign-code prefix search or a product ID lookup. Both queries fill a DataSet, bind
' it to the grid and preselect the first row. Closing with OK is allowed only while a row is
' selected, and that row's ID is then left in Tag.
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms.Application
Imports Infragistics.Win

Public Class Frm_Upresnit_Minicross
    ''' <summary>
    ''' Prefix for Cizi_Kod, used only by the number search.
    ''' </summary>
    Private iCislo As String = ""
    ''' <summary>
    ''' Contact ID; -1 marks it as not set, and every query filters on it.
    ''' </summary>
    Private iIDDodavatel As Integer = -1
    ''' <summary>
    ''' Product ID compared with ID_Produkt in the group lookup; the number constructor sets it to
    ''' -1.
    ''' </summary>
    Private iIDSkupina As Integer = -1


    ''' <summary>
    ''' Number mode: lists this contact's cross rows whose foreign code starts with Cislo.
    ''' </summary>
    Public Sub New(ByVal Cislo As String, ByVal Znacka As String, ByVal IDDodavatel As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iCislo = Cislo
        iIDDodavatel = IDDodavatel
        iIDSkupina = -1
        ' Runs after the fields are assigned, because the query reads them.
        InitByNumber()
    End Sub

    ''' <summary>
    ''' Group mode: lists this contact's cross rows for one product ID.
    ''' </summary>
    Public Sub New(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iIDSkupina = IDSkupina
        iCislo = ""
        iIDDodavatel = IDDodavatel
        InitByGroupID()
    End Sub


    Private Sub InitByNumber()
        Try


            ' Cislo is bound as a parameter and followed by a wildcard, so "AB1" matches "AB1" and
            ' "AB12". The LEFT OUTER JOIN keeps cross rows with no matching product, and their
            ' Kod_Zbozi and Nazev_Polozky come back null.
            Dim sSQL As String = "SELECT      SYSTEM_Kontakty_Cross.ID,            SYSTEM_Kontakty_Cross.ID_Kontakt,            SYSTEM_Kontakty_Cross.ID_Produkt,            SYSTEM_Kontakty_Cross.Cizi_Kod,            SYSTEM_Kontakty_Cross.Cizi_Nazev,            SYSTEM_Kontakty_Cross.Znacka,            std_Produkty.Kod_Zbozi,            std_Produkty.Nazev_Polozky FROM       SYSTEM_Kontakty_Cross LEFT OUTER JOIN            std_Produkty ON SYSTEM_Kontakty_Cross.ID_Produkt =            std_Produkty.ID WHERE      Cizi_Kod like @Cislo + '%' AND ID_Kontakt=" & iIDDodavatel

            Dim sAdapter As New SqlClient.SqlDataAdapter(sSQL, Database.Connection)            '<--- Musíme vytvořit DataAdapter objekt
            ' Nothing is sent as an empty string, so the pattern becomes the bare wildcard.
            sAdapter.SelectCommand.Parameters.AddWithValue("@Cislo", If(iCislo, ""))
            Dim Dset As New DataSet

            sAdapter.Fill(Dset, "Tbl")                             'naplní dataset jmen. poloÍkou; tabulky
            ' Binding raises InitializeLayout, which hides the first three columns by position, so
            ' the SELECT column order matters.
            IxleZaGrid1.SetDataBinding(Dset, "Tbl")                                       'Grid.SetDatabinding(Dataset,tabulka)

            Database.Close(sAdapter)

            ' Preselecting row 0 lets OK pass ValidateForm without a click. An empty result
            ' selects nothing, and OK is then refused.
            If IxleZaGrid1.Rows.Count > 0 Then IxleZaGrid1.Rows(0).Selected = True
            IxleZaGrid1.Focus()

        Catch ex As Exception

            ' In the Events interface the error is logged as an event instead of shown in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try


    End Sub

    Public Sub InitByGroupID()

        ' The DoEvents calls around the cursor change let the wait cursor paint before the query
        ' blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()


        Try


            ' Sorting by Is_True descending puts the rows with the highest Is_True first, so the
            ' preselected row 0 is one of them.
            Dim sSQL As String = "SELECT      SYSTEM_Kontakty_Cross.ID,            SYSTEM_Kontakty_Cross.ID_Kontakt,            SYSTEM_Kontakty_Cross.ID_Produkt,            SYSTEM_Kontakty_Cross.Cizi_Kod,            SYSTEM_Kontakty_Cross.Cizi_Nazev,            SYSTEM_Kontakty_Cross.Znacka,            std_Produkty.Kod_Zbozi,            std_Produkty.Nazev_Polozky FROM       SYSTEM_Kontakty_Cross LEFT OUTER JOIN            std_Produkty ON SYSTEM_Kontakty_Cross.ID_Produkt =            std_Produkty.ID WHERE      ID_Produkt=" & iIDSkupina & " AND ID_Kontakt=" & iIDDodavatel & " ORDER BY Is_True Desc"


            Dim sAdapter As New SqlClient.SqlDataAdapter(sSQL, Database.Connection)            '<--- Musíme vytvořit DataAdapter objekt
            Dim Dset As New DataSet

            sAdapter.Fill(Dset, "Tbl")                             'naplní dataset jmen. poloÍkou; tabulky
            IxleZaGrid1.SetDataBinding(Dset, "Tbl")                                       'Grid.SetDatabinding(Dataset,tabulka)

            Database.Close(sAdapter)

            If IxleZaGrid1.Rows.Count > 0 Then IxleZaGrid1.Rows(0).Selected = True
            IxleZaGrid1.Focus()

        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try


        ' Reached after success and after a caught error alike, so the cursors are always reset.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Columns 0 to 2 are ID, ID_Kontakt and ID_Produkt by query order. ID stays hidden but remains
    ''' readable in Closing. Any layout error is swallowed, and the grid keeps its defaults.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles IxleZaGrid1.InitializeLayout
        Try

            e.Layout.Override.RowAppearance.BorderColor = Color.LightGray
            e.Layout.Override.CellAppearance.BorderColor = Color.LightGray

            ' Clicking any cell selects the whole row, which is what ValidateForm and the Closing
            ' handler read.
            e.Layout.Override.CellClickAction = CellClickAction.RowSelect
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True

            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(1).Hidden = True
            e.Layout.Bands(0).Columns(2).Hidden = True
            e.Layout.Bands(0).Columns("Cizi_Kod").Hidden = False
            e.Layout.Bands(0).Columns("Cizi_Nazev").Hidden = False
            e.Layout.Bands(0).Columns("Kod_Zbozi").Hidden = False
            e.Layout.Bands(0).Columns("Nazev_Polozky").Hidden = False


            e.Layout.Bands(0).Columns("Cizi_Kod").Header.Caption = Translator.Translate("<LS:2334#>")
            e.Layout.Bands(0).Columns("Cizi_Nazev").Header.Caption = Translator.Translate("<LS:2335#>")
            e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.Translate("<LS:2336#>")
            e.Layout.Bands(0).Columns("Nazev_Polozky").Header.Caption = Translator.Translate("<LS:2337#>")

        Catch

        End Try
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles IxleZaGrid1.InitializeRow

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The Closing handler checks this value, so setting it before Close is what triggers
        ' validation.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Cancel skips validation, because the Closing handler acts only on OK.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refuses OK with a translated message when no grid row is selected.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If IxleZaGrid1.Selected.Rows.Count = 0 Then
            MsgBox(Translator.Translate("<LS:2338#>"), MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs for every close. Only an OK result is validated and exported.
    ''' </summary>
    Private Sub Frm_Upresnit_Produkt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If DialogResult = System.Windows.Forms.DialogResult.OK Then
            If ValidateForm() = False Then
                ' Cancelling the close keeps the dialog open so the user can pick a row.
                e.Cancel = True
            Else
                ' Stores the ID cell of the first row in the selection collection, i.e. the
                ' cross-reference key.
                Me.Tag = IxleZaGrid1.Selected.Rows(0).Cells("ID").Value
            End If
        End If

    End Sub

End Class
