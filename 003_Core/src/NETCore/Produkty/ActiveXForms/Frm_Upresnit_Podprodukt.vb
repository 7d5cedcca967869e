' A selection dialog lists the child product rows (ID_Level 2) of one parent row (ID_Level 1)
' together with their stock figures in a chosen warehouse. It lets the user pick one of them. Each
' constructor stores its filter values and then calls Nacist, which builds the SQL from those
' fields and binds the result to the grid. Binding raises Grd_InitializeLayout, which sets
' captions and formats and shows or hides the reservation columns according to iRezervace. When
' the form closes with OK, the Closing handler requires a selected row and puts its ID_Produkt
' into Tag; any other close puts -1 into Tag.
Option Strict Off
Option Explicit On
Imports Core.Connector
Imports System.ComponentModel
Imports System.Reflection
Namespace NETCore.Produkty.ActiveXForms
Public Class Frm_Upresnit_Podprodukt

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Both constructors overwrite this initial value with their IDSklad argument before Nacist
    ''' runs.
    ''' </summary>
    Private iIDSklad As Integer = CurrentConnection.mdCurrent.IDSklad
    Private iIDSkupina As Integer = -1
    Private iRezervace As Boolean = True
    Private iIgnoredProductID As Integer = -1
    Private iIgnoredPartnerID As Integer = -1
    Private iJenSkladem As Boolean = False


    ''' <summary>
    ''' With this constructor the reservation columns stay hidden, no product is excluded and rows
    ''' with zero stock are listed, because iJenSkladem keeps its False initializer.
    ''' </summary>
    Public Sub New(ByVal IDSkupina As Integer, ByVal IDSklad As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        iRezervace = False
        iIgnoredProductID = -1
        iIgnoredPartnerID = -1

        'Add any initialization after the InitializeComponent() call
        iIDSklad = IDSklad
        iIDSkupina = IDSkupina
        Nacist()
    End Sub

    ''' <summary>
    ''' A positive IgnoredProductID removes that product from the list and names it in the info
    ''' label; JenSkladem keeps only rows whose available quantity is above zero.
    ''' </summary>
    Public Sub New(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal Rezervace As Boolean, ByVal IgnoredProductID As Integer, ByVal IgnoredPartnerID As Integer, JenSkladem As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        iRezervace = Rezervace
        iIgnoredProductID = IgnoredProductID
        iIgnoredPartnerID = IgnoredPartnerID
        iJenSkladem = JenSkladem

        If iIgnoredProductID > 0 Then
            InfoLabel1.InfoType = InfoLabel.InfoLabelType.INFO
            InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:2725#>") & " " & Produkt.KodSkupiny_ZkratkaDodavatele(iIgnoredProductID) & " (" & Produkt.KodProduktu(iIgnoredProductID) & ")", 0)
        Else
            InfoLabel1.ResetInfoText()
        End If


        'Add any initialization after the InitializeComponent() call
        iIDSklad = IDSklad
        iIDSkupina = IDSkupina
        ' Nacist must come after iIDSklad and iIDSkupina are assigned, because it reads them
        ' straight into the SQL text.
        Nacist()
    End Sub

#End Region

    Private Sub Nacist()
        ' DoEvents before and after the cursor change lets the wait cursor appear before the query
        ' blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try
            ' The warehouse join uses ISNULL, so a product with no card row in this warehouse
            ' shows 0. The available quantity is stock minus reserved, for example 10 - 3 = 7.
            ' With JenSkladem, a row with no card gives 0 - 0 = 0 and is filtered out.
            Dim strs As String = "SELECT      Skupiny.ID,            " & _
"Produkty.ID as ID_Produkt,             Produkty.Je_Hlavni ,             Produkty.Kod_Zbozi as SkladoveCislo ,             Skupiny.TecDoc_BrandName as Znacka,            " & _
"Skupiny.Kod_Zbozi AS Kod_Zbozi,             Dodavatele.JeDodavatel_Zkratka as Zkratka,            isnull(SKLAD_Karty.MJ_FIFO,0.0) as Skladem,            " & _
"isnull(SKLAD_Karty.MJ_Rezervace,0.0)  as MJ_Rezervace ,            isnull(SKLAD_Karty.MJ_FIFO,0.0) - isnull(SKLAD_Karty.MJ_Rezervace,0.0) as MJ_Dispozice ,            " & _
"MerneJednotky.MJ as MJ " & _
"FROM       (SELECT * FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1) Skupiny            " & _
"LEFT JOIN            (SELECT * FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2) Produkty            " & _
"ON Skupiny.ID = Produkty.ID_Parent            LEFT JOIN            " & _
"(SELECT * FROM SYSTEM_Kontakty with (nolock)) Dodavatele ON Produkty.ID_Dodavatel = Dodavatele.ID             LEFT JOIN            " & _
"(SELECT * FROM SKLAD_Karty WHERE ID_Sklad=" & iIDSklad & ") SKLAD_Karty " & _
"           ON SKLAD_Karty.ID_Produkt=Produkty.ID " & _
"           LEFT JOIN                             " & _
"           (SELECT ID, Val_3 as MJ FROM a_Ciselnik " & _
" ) MerneJednotky           " & _
"           ON Skupiny.ID_MJ_Zakladni=MerneJednotky.ID " & _
"           " & _
"WHERE      Skupiny.ID=" & iIDSkupina & " " & _
"           " & IIf(iIgnoredProductID > 0, " AND Produkty.ID <> " & iIgnoredProductID, "") & " " & _
"           " & IIf(iJenSkladem = True, " AND isnull(SKLAD_Karty.MJ_FIFO,0.0) - isnull(SKLAD_Karty.MJ_Rezervace,0.0) > 0.0 ", "") & " " & _
"ORDER BY   Skupiny.Kod_Zbozi + ' ' + ISNULL(Dodavatele.JeDodavatel_Zkratka, N'') "

            Dim DA As New SqlClient.SqlDataAdapter(strs, Database.Connection)
            Dim DS As New DataSet
            Dim tb As String

            DA.Fill(DS, "Tbl")
            tb = "Tbl"


            ' Binding the table raises Grd.InitializeLayout, so the column setup there runs
            ' against these query columns.
            Grd.SetDataBinding(DS, tb)

            Core.NETCore.Database.Close(DA)

            ' The first row is preselected so that OK succeeds without a click when at least one
            ' row exists.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
            End If

            Grd.Focus()
        Catch ex As Exception
            ' In the Events interface the error goes to the event log instead of a message box;
            ' the grid then stays empty.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The Catch does not rethrow, so the cursor reset below still runs after a failed
                ' query.
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        UserInterface.MainForm.GetNew().SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' The handler swallows every exception, so a renamed or missing column leaves the layout only
    ''' partly applied.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
            e.Layout.Bands(0).ColHeaderLines = 2

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            ' The columns are hidden by position, which matches the SELECT order ID, ID_Produkt,
            ' Je_Hlavni. Reordering the SELECT changes which columns disappear.
            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns(1).Hidden = True
            e.Layout.Bands(0).Columns(2).Hidden = True
            e.Layout.Bands(0).Columns("Kod_Zbozi").Hidden = False
            e.Layout.Bands(0).Columns("SkladoveCislo").Header.Caption = Translator.LocalizedStringByKey("<LS:2726#>")
            e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedStringByKey("<LS:2727#>")
            e.Layout.Bands(0).Columns("Znacka").Header.Caption = Translator.LocalizedStringByKey("<LS:2728#>")
            e.Layout.Bands(0).Columns("Zkratka").Header.Caption = Translator.LocalizedStringByKey("<LS:2729#>")
            e.Layout.Bands(0).Columns("Skladem").Header.Caption = Translator.LocalizedStringByKey("<LS:2730#>")
            e.Layout.Bands(0).Columns("MJ_Rezervace").Header.Caption = Translator.LocalizedStringByKey("<LS:2731#>")
            e.Layout.Bands(0).Columns("MJ_Dispozice").Header.Caption = Translator.LocalizedStringByKey("<LS:2732#>")
            e.Layout.Bands(0).Columns("SkladoveCislo").Width = 60
            e.Layout.Bands(0).Columns("Kod_Zbozi").Width = 70
            e.Layout.Bands(0).Columns("Zkratka").Width = 70
            e.Layout.Bands(0).Columns("Znacka").Width = 60
            e.Layout.Bands(0).Columns("Skladem").Width = 60
            e.Layout.Bands(0).Columns("MJ_Rezervace").Width = 60
            e.Layout.Bands(0).Columns("MJ_Dispozice").Width = 60

            e.Layout.Bands(0).Columns("Skladem").Format = "#0.00"
            e.Layout.Bands(0).Columns("MJ_Rezervace").Format = "#0.00"
            e.Layout.Bands(0).Columns("MJ_Dispozice").Format = "#0.00"

            e.Layout.Bands(0).Columns("Skladem").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns("MJ_Rezervace").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            e.Layout.Bands(0).Columns("MJ_Dispozice").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            e.Layout.Bands(0).Columns("MJ").Width = 40

            ' With reservations on, the available quantity is bold and the reserved and available
            ' columns are shown. Otherwise the plain stock column is bold and those two columns
            ' are hidden.
            If iRezervace = True Then
                e.Layout.Bands(0).Columns("MJ_Dispozice").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                e.Layout.Bands(0).Columns("MJ_Rezervace").Hidden = False
                e.Layout.Bands(0).Columns("MJ_Dispozice").Hidden = False
            Else
                e.Layout.Bands(0).Columns("Skladem").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                e.Layout.Bands(0).Columns("MJ_Rezervace").Hidden = True
                e.Layout.Bands(0).Columns("MJ_Dispozice").Hidden = True
            End If

        Catch
        End Try
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Close raises the Closing handler below, which may still cancel the close if no row is
        ' selected.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False after showing a message when no grid row is selected, and True otherwise.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Grd.Selected.Rows.Count = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2733#>"), MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Callers read the result from Tag after ShowDialog. A non-OK close, including Storno or the
    ''' window's close button, gives -1. A cancelled OK close leaves the dialog open for another
    ''' choice.
    ''' </summary>
    Private Sub Frm_Upresnit_Produkt_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult = DialogResult.OK Then
            If Not ValidateForm() Then
                e.Cancel = True
            Else
                ' Only the first selected row counts, even though the grid's header click allows
                ' multi-column sorting.
                Me.Tag = Grd.Selected.Rows(0).Cells("ID_Produkt").Value
            End If
        Else
            Me.Tag = -1
        End If
    End Sub

End Class
End Namespace
