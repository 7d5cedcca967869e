' A search dialog for picking one warehouse product or product group by code, name or brand. GetID
' builds a SQL query from the search text and options, loads up to 1000 matches into Grd and
' decides the result: one hit returns its ID at once, no hit returns -2, and several hits show the
' form modally so the user picks a row. The OK and Cancel handlers set the DialogResult that
' ShowDialog hands back to GetID, and Cancel leads to -1. The grid events format the bound rows,
' and SelectedID reads the current selection.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Namespace NETCore.Produkty.ActiveXForms

Public Class Frm_Upresnit_Produkt

    ''' <summary>
    ''' Setting DialogResult makes the ShowDialog call in GetID return OK, so GetID goes on to read
    ''' the selected grid row.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' A result of -2 means no match and -1 means the dialog was cancelled. When IDSklad is below
    ''' 1, the stock figures use the warehouse of the current connection instead.
    ''' </summary>
    Public Function GetID(ByVal FindNumber As String, ByVal Metod As Core.Enums.MetodaHledani, ByVal Dest As Enums.FindOptions, ByVal IgnoreUnsupportedChars As Boolean, ByVal GroupsOnly As Boolean, ByVal IDSklad As Integer) As Integer

        Application.DoEvents()

        ' The wait cursor is set on both this form and the main form. The Catch below swallows
        ' errors, so both cursors are always reset after the Try block.
        Me.Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try

            ' Builds the LIKE pattern. For "ABC": Kdekoli gives "%ABC%", ZacatekPole gives "ABC%",
            ' KonecPole gives "%ABC", and PresnaHodnota leaves "ABC" as it is.
            Select Case Metod

                Case Core.Enums.MetodaHledani.Kdekoli
                    FindNumber = "%" & FindNumber & "%"

                Case Core.Enums.MetodaHledani.ZacatekPole
                    FindNumber = FindNumber & "%"

                Case Core.Enums.MetodaHledani.KonecPole
                    FindNumber = "%" & FindNumber

                Case Core.Enums.MetodaHledani.PresnaHodnota
                    FindNumber = FindNumber

            End Select

            ' If Dest matches none of the cases, this stays empty and the SQL ends in "WHERE ORDER
            ' BY". The failure is then reported by the Catch.
            Dim FieldCondition As String = ""

            Dim S As String
            Dim Source As String

            If IgnoreUnsupportedChars = True Then

                ' Strips commas, dots, dashes, spaces and slashes from the already wrapped
                ' pattern, so "%12-34 5%" becomes "%12345%". The % wildcards survive.
                Source = Replace(Replace(Replace(Replace(Replace(FindNumber, ",", ""), ".", ""), "-", ""), " ", ""), "/", "")

                Select Case Dest

                    Case Enums.FindOptions.ProductCode

                        ' Codes are matched in both the stripped and the typed form, against both
                        ' the product code and the TecDoc pair column.
                        FieldCondition = " Kod_Zbozi_Find Like @Source OR  TecDoc_Kod_Pair Like @Source OR Kod_Zbozi_Find Like @FindNumber OR  TecDoc_Kod_Pair Like @FindNumber "

                    Case Enums.FindOptions.ProductName
                        ' Names keep their spaces, so they also match the typed text.
                        FieldCondition = " Nazev_Find Like @Source OR Nazev_Find Like @FindNumber "

                    Case Enums.FindOptions.ProductBrand
                        FieldCondition = " Znacka_Find Like @Source "

                    Case Enums.FindOptions.All
                        ' Code, name and brand are compared with the stripped pattern, and names
                        ' are also compared with the typed text.
                        FieldCondition = " Kod_Zbozi_Find Like @Source OR  Nazev_Find Like @Source OR Znacka_Find Like @Source OR Nazev_Find Like @FindNumber "

                End Select

            Else

                ' Only @FindNumber is used in this branch, which is why @Source is added as a
                ' parameter only when IgnoreUnsupportedChars is True.
                Select Case Dest

                    Case Enums.FindOptions.ProductCode

                        FieldCondition = " Kod_Zbozi_Find Like @FindNumber OR  TecDoc_Kod_Pair Like @FindNumber "

                    Case Enums.FindOptions.ProductName
                        FieldCondition = " Nazev_Find Like @FindNumber "

                    Case Enums.FindOptions.ProductBrand
                        FieldCondition = " Znacka_Find Like @FindNumber "


                    Case Enums.FindOptions.All
                        FieldCondition = " Kod_Zbozi_Find Like @FindNumber OR  Nazev_Find Like @FindNumber OR Znacka_Find Like @FindNumber "

                End Select

            End If

            ' The derived table DTBL exposes hidden *_Find columns for the WHERE clause alongside
            ' the display columns. Rows with ID_Level=1 are groups ("Skupina"). Other rows are
            ' products, shown indented with their parent group's code and the supplier
            ' abbreviation. The CASE expressions in the join conditions yield null for the other
            ' kind of row, so products join only their own stock cards and groups join the sums of
            ' their children's cards via ID_Parent. Missing stock becomes 0.0. Archived rows are
            ' excluded, and GroupsOnly keeps only level-1 rows.
            S = "SELECT TOP 1000 * FROM " & _
                    "(SELECT     SKLAD_Produkty.ID,            SKLAD_Produkty.Kod_Zbozi as Kod_Zbozi_Find ,           SKLAD_Produkty.TecDoc_Kod_Pair as TecDoc_Kod_Pair ,           SKLAD_Produkty.TecDoc_BrandName as Znacka_Find ,            ltrim(isnull(SKLAD_CIS_Nazvy.Nazev,'') + ' ' +  isnull(SKLAD_Produkty.Nazev_2,'')) as Nazev_Find ,            CASE WHEN SKLAD_Produkty.ID_Level=1 THEN 'Skupina' ELSE 'Produkt' END as Typ ,            CASE WHEN SKLAD_Produkty.ID_Level=1 THEN SKLAD_Produkty.Kod_Zbozi ELSE '   ' + SKLAD_Produkty.Kod_Zbozi + ' [' + SkupinyVazby.Kod_Zbozi + ' ' + SYSTEM_Kontakty.JeDodavatel_Zkratka + ']' END as Kod_Zbozi ,           CASE WHEN SKLAD_Produkty.ID_Level=1 THEN SKLAD_Produkty.TecDoc_BrandName ELSE SkupinyVazby.TecDoc_BrandName END as Znacka,            CASE WHEN SKLAD_Produkty.ID_Level=1 THEN ltrim(isnull(SKLAD_CIS_Nazvy.Nazev,'') + ' ' +  isnull(SKLAD_Produkty.Nazev_2,'')) ELSE ltrim(isnull(SKLAD_CIS_Nazvy2.Nazev,'') + ' ' +  isnull(SkupinyVazby.Nazev_2,'')) END as Nazev,            isnull(CASE WHEN SKLAD_Produkty.ID_Level=1 THEN SkladSkupiny.Skladem ELSE SkladProdukty.Skladem END,0.0) as Zustatek ,            isnull(CASE WHEN SKLAD_Produkty.ID_Level=1 THEN SkladSkupiny.Rezervace ELSE SkladProdukty.Rezervace END,0.0) as Rezervace ,            MJ " & _
                    "FROM " & vbTab & "    (SELECT * FROM SKLAD_Produkty with (nolock) WHERE Archivace=0 " & IIf(GroupsOnly = True, " AND ID_Level=1", "") & ") SKLAD_Produkty " & _
                    "           LEFT JOIN " & _
                    "           SKLAD_CIS_Nazvy with (nolock) ON SKLAD_CIS_Nazvy.ID=SKLAD_Produkty.ID_Nazev " & _
                    "           LEFT JOIN " & _
                    "           (SELECT Sum(MJ_FIFO) as Skladem, sum(MJ_Rezervace) as Rezervace, ID_Produkt FROM (SELECT * FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=" & IIf(IDSklad < 1, CurrentConnection.mdCurrent.IDSklad, IDSklad) & ") SKLAD_Karty GROUP BY ID_Produkt) SkladProdukty " & _
                    "           ON CASE WHEN SKLAD_Produkty.ID_Level=1 THEN null ELSE SKLAD_Produkty.ID END = SkladProdukty.ID_Produkt " & _
                    "           LEFT JOIN " & _
                    "           (SELECT Sum(MJ_FIFO) as Skladem, sum(MJ_Rezervace) as Rezervace, ID_Skupina FROM (SELECT SKLAD_Karty.MJ_FIFO, SKLAD_Karty.MJ_Rezervace, SKLAD_Produkty.ID_Parent as ID_Skupina FROM SKLAD_Karty with (nolock) JOIN  SKLAD_Produkty with (nolock)  ON SKLAD_Produkty.ID=SKLAD_Karty.ID_Produkt WHERE SKLAD_Karty.ID_Sklad=" & IIf(IDSklad < 1, CurrentConnection.mdCurrent.IDSklad, IDSklad) & ") SKLAD_Karty GROUP BY ID_Skupina) SkladSkupiny " & _
                    "           ON CASE WHEN SKLAD_Produkty.ID_Level=1 THEN SKLAD_Produkty.ID ELSE null END = SkladSkupiny.ID_Skupina " & _
                    "            " & _
                    "            LEFT JOIN " & _
                    "            (SELECT * FROM SKLAD_Produkty with (nolock) WHERE ID_Level=1) SkupinyVazby " & _
                    "            ON CASE WHEN SKLAD_Produkty.ID_Level=1 THEN null ELSE SKLAD_Produkty.ID_Parent END = SkupinyVazby.ID " & _
                    "           LEFT JOIN " & _
                    "           SKLAD_CIS_Nazvy SKLAD_CIS_Nazvy2 with (nolock) ON SKLAD_CIS_Nazvy2.ID=SkupinyVazby.ID_Nazev " & _
                    "           LEFT JOIN SYSTEM_Kontakty with (nolock) ON CASE WHEN SKLAD_Produkty.ID_Level=1 THEN null ELSE SKLAD_Produkty.ID_Dodavatel END = SYSTEM_Kontakty.ID " & _
                    "           " & _
                    "           LEFT JOIN                             " & _
                    "           (SELECT ID, Val_3 as MJ FROM a_Ciselnik  ) MerneJednotky           " & _
                    "           ON SKLAD_Produkty.ID_MJ_Zakladni=MerneJednotky.ID " & _
                    "           " & _
                    " ) DTBL WHERE " & FieldCondition & " ORDER BY  Kod_Zbozi_Find "

            Dim TempDS As New DataSet
            Dim DA As New SqlClient.SqlDataAdapter(S, Database.Connection)
            ' Appending "" turns Nothing into an empty string, so the parameter value is never
            ' null.
            DA.SelectCommand.Parameters.AddWithValue("@FindNumber", FindNumber & "")
            If IgnoreUnsupportedChars = True Then
                DA.SelectCommand.Parameters.AddWithValue("@Source", Source & "")
            End If
            DA.Fill(TempDS, "Tbl")
            ' Binding the table raises Grd_InitializeLayout and then Grd_InitializeRow for each
            ' row.
            Grd.DataSource = TempDS.Tables("Tbl")
            Database.Close(DA)

            ' The first row is preselected so that pressing OK without clicking still returns a
            ' row.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
                Grd.Rows(0).Activate()
            End If

        Catch e As Exception

            ' Users of the Events interface type get the error as an event entry, and everyone
            ' else gets a message box. In both cases GetID continues with whatever the grid now
            ' holds.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then

                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & e.ToString)

            Else

                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & e.ToString, MsgBoxStyle.Exclamation)

            End If

        End Try

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

        ' The row count decides whether the dialog is shown at all: exactly one row returns its ID
        ' without user interaction.
        If Grd.Rows.Count = 1 Then
            Return Grd.Rows(0).Cells("ID").Value

        ElseIf Grd.Rows.Count = 0 Then
            Return -2

        ElseIf Me.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            ' With no selected row, or more than one, a message is shown and no Return statement
            ' is reached, so Visual Basic returns the Integer default of 0.
            If Grd.Selected.Rows.Count = 1 Then
                ' The form is hidden rather than disposed, so the caller can still read SelectedID
                ' afterwards.
                Me.Hide()
                Return Grd.Selected.Rows(0).Cells("ID").Value

            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:2737#>"), MsgBoxStyle.Information)
            End If

        Else
            Return (-1)

        End If

    End Function

    ''' <summary>
    ''' Returns -1 unless exactly one grid row is selected.
    ''' </summary>
    ReadOnly Property SelectedID As Integer
        Get

            If Grd.Selected.Rows.Count = 1 Then
                Return Grd.Selected.Rows(0).Cells("ID").Value

            Else
                Return (-1)

            End If
        End Get
    End Property

    Private Sub SetTlacitka()

    End Sub

    ''' <summary>
    ''' Sets up the grid once its columns exist from the bound table.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        ' Clicking a cell selects the whole row, which keeps Grd.Selected.Rows filled for GetID
        ' and SelectedID.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        ' The first five columns in SELECT order are ID, Kod_Zbozi_Find, TecDoc_Kod_Pair,
        ' Znacka_Find and Nazev_Find. They are used only for searching and returning, so they are
        ' hidden.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns(3).Hidden = True
        e.Layout.Bands(0).Columns(4).Hidden = True

        e.Layout.Bands(0).Columns("Typ").Header.Caption = Translator.LocalizedStringByKey("<LS:2738#>")
        e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedStringByKey("<LS:2739#>")
        e.Layout.Bands(0).Columns("Znacka").Header.Caption = Translator.LocalizedStringByKey("<LS:2740#>")
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:2741#>")
        e.Layout.Bands(0).Columns("Zustatek").Header.Caption = Translator.LocalizedStringByKey("<LS:2742#>")
        e.Layout.Bands(0).Columns("Rezervace").Header.Caption = "Rezervace"
        e.Layout.Bands(0).Columns("Kod_Zbozi").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Zustatek").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Columns("Rezervace").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        e.Layout.Bands(0).Columns("Typ").Width = 60
        e.Layout.Bands(0).Columns("Kod_Zbozi").Width = 170
        e.Layout.Bands(0).Columns("Znacka").Width = 80
        e.Layout.Bands(0).Columns("Nazev").Width = 210
        e.Layout.Bands(0).Columns("Zustatek").Width = 60
        e.Layout.Bands(0).Columns("MJ").Width = 40
        e.Layout.Bands(0).Columns("Rezervace").Width = 60
        ' Stock and reservations are shown with two decimal places, so 3 appears as "3.00".
        e.Layout.Bands(0).Columns("Zustatek").Format = "#0.00"
        e.Layout.Bands(0).Columns("Rezervace").Format = "#0.00"

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

        Try

            ' Val of an empty string is 0, so only rows with positive stock get a bold balance.
            ' The empty Catch ignores any failure while formatting a row.
            If Val(e.Row.Cells("Zustatek").Value & "") > 0 Then
                e.Row.Cells("Zustatek").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End If

        Catch

        End Try

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
End Namespace
