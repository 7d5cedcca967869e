' Shows warehouse positions from SKLAD_Cis_Pozice in the grid `grd` and reports which one is
' selected. Nacist builds the query, adds a position text column, passes the query through the
' find bar for filtering, fills a DataSet and binds it to `grd`. The find bar's Find event calls
' Nacist again. Binding raises InitializeLayout, which sets up the columns, and InitializeRow,
' which tidies each row's text. IDPozice reads the selected row, so it only returns a real ID
' after Nacist has loaded rows.
Imports Core.NETCore.Users

Namespace NETCore.SkladovePozice.ActiveXControls
Public Class AX_SeznamPozic

#Region "Declarations"


    Private iIDPozice As Integer = -1

    ''' <summary>
    ''' Returns the ID cell of the one selected row, or -1 when no row or several rows are selected;
    ''' an empty cell becomes 0 through Val.
    ''' </summary>
    Public ReadOnly Property IDPozice()
        Get
            If grd.Selected.Rows.Count = 1 Then
                Return Val(grd.Selected.Rows(0).Cells("IDPozice").Value & "")
            Else
                Return -1
            End If
        End Get
    End Property

#End Region

#Region "New"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The find bar is set up to search the PoziceText column before any Nacist call, since
        ' Nacist sends its query through the find bar.
        Me.AxFindBar1.Init_FindBar("PoziceText:Pozice", "<ALL>", "", "")
    End Sub

#End Region

#Region "Nacist"
    Public Sub Nacist()

        Dim Strsql As String
        Strsql = ""
        ' PoziceText joins five of the columns with hyphens, e.g. Patro 1, rada 2, regal 3, police
        ' 4, oddil 5 gives "1-2-3-4-5"; OddilPolice is not part of it.
        Strsql += "SELECT ID as IDPozice, Patro, Rada, Regal, Police,  Oddil, OddilPolice, "
        Strsql += "convert(nvarchar(25),SKLAD_Cis_Pozice.Patro)  + '-' + "
        Strsql += "convert(nvarchar(25),SKLAD_Cis_Pozice.rada) + '-' + "
        Strsql += "convert(nvarchar(25),SKLAD_Cis_Pozice.regal) + '-' + "
        Strsql += "convert(nvarchar(25),SKLAD_Cis_Pozice.police) + '-' + "
        Strsql += "convert(nvarchar(25),SKLAD_Cis_Pozice.oddil) as PoziceText "
        Strsql += "FROM SKLAD_Cis_Pozice "
        ' The find bar returns the query with its current search filter added.
        Strsql = Me.AxFindBar1.SQL_GetTextQry(Strsql)

        Dim ad As New SqlClient.SqlDataAdapter(Strsql, Database.Connection)
        Dim ds As New DataSet
        ad.Fill(ds, "tbl")

        ' Redraw is suspended while the grid is rebound to the new table, then resumed.
        Me.grd.BeginUpdate()
        Me.grd.SetDataBinding(ds, "tbl")
        Database.Close(ad)
        Me.grd.EndUpdate()

        ' Selecting the first row means IDPozice gives an ID straight after loading, as long as
        ' rows came back.
        If Me.grd.Rows.Count > 0 Then
            Me.grd.Rows(0).Selected = True
        End If

    End Sub

#End Region

#Region "Inicalizace Layoutu a Nastaveni Filtru pro Uzivatele"
    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout

        ' The stored grid look for this list is loaded first, and the settings below are applied
        ' after it.
        AxFindBar1.LoadVzhled(grd, "Sklad_SeznamPozic")

        ' A click selects the whole row, which is the selection that IDPozice reads.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

        ' The ID column is hidden, but its cell is still read by IDPozice.
        Me.grd.DisplayLayout.Bands(0).Columns("IDPozice").Hidden = True
        e.Layout.Bands(0).Columns("Patro").Header.Caption = Translator.LocalizedStringByKey("<LS:2767#>")
        e.Layout.Bands(0).Columns("Rada").Header.Caption = Translator.LocalizedStringByKey("<LS:2768#>")
        e.Layout.Bands(0).Columns("Regal").Header.Caption = Translator.LocalizedStringByKey("<LS:2769#>")
        e.Layout.Bands(0).Columns("Police").Header.Caption = Translator.LocalizedStringByKey("<LS:2770#>")
        e.Layout.Bands(0).Columns("Oddil").Header.Caption = Translator.LocalizedStringByKey("<LS:2771#>")
        e.Layout.Bands(0).Columns("OddilPolice").Header.Caption = Translator.LocalizedStringByKey("<LS:2772#>")

        e.Layout.Bands(0).Columns("PoziceText").Header.Caption = Translator.LocalizedStringByKey("<LS:2773#>")


    End Sub
#End Region

#Region "Nacteni dat z DB po stisku tlacitka HLEDAT"
    ' Nacteni dat z DB po stisku tlacitka HLEDAT
    Private Sub AxFindBar1_Find(ByVal RaiseEventby As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        Nacist()
    End Sub
#End Region

#Region "Inicializace radku"
    

    Private Sub grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grd.InitializeRow

        ' vymazani posledniho znaku pozice
        ' potrebuju kvuli tomu ze jsou tam pozice generovane z delphi, ktere z nejasnych duvodu na konci davaly spojovnik '-' a bylo to blbe
        Dim moje As String = Trim(e.Row.Cells("PoziceText").Value & "")
        ' The length test leaves a lone "-" as it is, and only one trailing hyphen is removed, so
        ' "1-2-3-4-" becomes "1-2-3-4".
        If moje.Length > 1 Then
            If Mid(moje, moje.Length, 1) = "-" Then
                moje = Mid(moje, 1, moje.Length - 1)
                e.Row.Cells("PoziceText").Value = moje
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
