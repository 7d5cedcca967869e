' Loads rows for the configured period type from the database into the grid Grd, filters them to
' the current date, and lets a toolbar button reload them. Nacist builds its query in layers,
' wrapping it each time in SELECT * FROM (...) DTBL: first the type filter, then an optional date
' filter, then the sorting. Grd_InitializeLayout runs when the grid binds. It hides the first nine
' columns and formats the three that remain, so the SELECT column order and the layout code must
' change together. Errors go to a message box or to the event log, depending on the user's
' interface type.
Imports Infragistics.Win.UltraWinToolbars
Imports Translator
Public Class Synaptic_Kurzy_Info

    Sub Nacist()
        Try

            ' Each returned value is divided by Kurz_Mnozstvi to give a per-unit figure. For
            ' example, Kurz 25 with Kurz_Mnozstvi 100 yields 0.25, which the grid format shows as
            ' 0.2500. The RIGHT OUTER JOIN keeps rows of GLOBAL_KurzyMen_Platne that have no
            ' matching a_Ciselnik row, and for those rows Mena_Zkratka and SortIndex are NULL.
            Dim fSQL As String = "SELECT " & _
                                 "     GLOBAL_KurzyMen_Platne.ID, " & _
                                 "     GLOBAL_KurzyMen_Platne.ID_Mena, " & _
                                 "     GLOBAL_KurzyMen_Platne.ID_TypObdobi, " & _
                                 "     a_Ciselnik.SortIndex , " & _
                                 "     GLOBAL_KurzyMen_Platne.Q, " & _
                                 "     GLOBAL_KurzyMen_Platne.R, " & _
                                 "     GLOBAL_KurzyMen_Platne.M, " & _
                                 "     GLOBAL_KurzyMen_Platne.D, " & _
                                 "     GLOBAL_KurzyMen_Platne.T, " & _
                                 "     a_Ciselnik.Val_2 AS Mena_Zkratka,  " & _
                                 "     GLOBAL_KurzyMen_Platne.Kurz / GLOBAL_KurzyMen_Platne.Kurz_Mnozstvi as Kurz, " & _
                                 "     GLOBAL_KurzyMen_Platne.Kurz_Obchodni / GLOBAL_KurzyMen_Platne.Kurz_Mnozstvi  as KurzObchodni " & _
                                 "  " & _
                                 "FROM " & _
                                 "      a_Ciselnik RIGHT OUTER JOIN  " & _
                                 "     GLOBAL_KurzyMen_Platne ON a_Ciselnik.ID = GLOBAL_KurzyMen_Platne.ID_Mena  " & _
                                 "     LEFT JOIN GLOBAL_KurzyMen_Koeficienty " & _
                                 "     ON GLOBAL_KurzyMen_Koeficienty.ID_Mena = GLOBAL_KurzyMen_Platne.ID_Mena " & _
                                 "   "

            Dim Prd As Periody.Enums.Perioda = Setting.SettingForMenaKurz.ObdobiKurzu
            ' Concatenating the enum inserts its numeric value, so only rows whose ID_TypObdobi
            ' equals the configured period type survive.
            fSQL = "SELECT * FROM (" & fSQL & ") DTBL WHERE ID_TypObdobi=" & Prd
            ' The date filters compare D, M, R and Q against the current local date, and any
            ' period not listed here keeps just the type filter.
            Select Case Prd
                Case Periody.Enums.Perioda.Den
                    fSQL = "SELECT * FROM (" & fSQL & ") DTBL WHERE D=" & Microsoft.VisualBasic.Now.Day & " AND M=" & Microsoft.VisualBasic.Now.Month & " AND R=" & Microsoft.VisualBasic.Now.Year
                Case Periody.Enums.Perioda.Mesic
                    fSQL = "SELECT * FROM (" & fSQL & ") DTBL WHERE M=" & Microsoft.VisualBasic.Now.Month & " AND R=" & Microsoft.VisualBasic.Now.Year
                Case Periody.Enums.Perioda.Ctvrtleti
                    ' Q is matched against the value Periody.UI.MesicToCtvrtleti returns for the
                    ' current month.
                    fSQL = "SELECT * FROM (" & fSQL & ") DTBL WHERE Q=" & Periody.UI.MesicToCtvrtleti(Microsoft.VisualBasic.Now.Month) & " AND R=" & Microsoft.VisualBasic.Now.Year
                Case Periody.Enums.Perioda.Rok
                    fSQL = "SELECT * FROM (" & fSQL & ") DTBL WHERE R=" & Microsoft.VisualBasic.Now.Year
            End Select
            ' Sorting is applied on the outermost layer only, because SQL Server rejects ORDER BY
            ' inside a derived table that has no TOP.
            fSQL = "SELECT * FROM (" & fSQL & ") DTBL Order by SortIndex "
            Dim FDataSet As New DataSet
            Dim MySqlDataAdapter As New System.Data.SqlClient.SqlDataAdapter(fSQL, NETCore.Database.Connection)
            ' Fill opens the connection itself if it is closed, and the rows land in the table
            ' "Tbl" that the binding below names.
            MySqlDataAdapter.Fill(FDataSet, "Tbl")
            Grd.SetDataBinding(FDataSet, "Tbl")
            NETCore.Database.Close(MySqlDataAdapter)
        Catch ex As Exception
            ' In the Events interface the error is logged rather than shown in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dashed
        e.Layout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dashed
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

        ' Columns are hidden by position: indexes 0 to 8 are ID through T in the SELECT list,
        ' which leaves Mena_Zkratka, Kurz and KurzObchodni visible. Inserting a column earlier in
        ' the query shifts which ones are hidden.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns(3).Hidden = True
        e.Layout.Bands(0).Columns(4).Hidden = True
        e.Layout.Bands(0).Columns(5).Hidden = True
        e.Layout.Bands(0).Columns(6).Hidden = True
        e.Layout.Bands(0).Columns(7).Hidden = True
        e.Layout.Bands(0).Columns(8).Hidden = True

        e.Layout.Bands(0).Columns("Mena_Zkratka").Header.Caption = Translator.LocalizedStringByKey("<LS:645#>")
        e.Layout.Bands(0).Columns("Kurz").Header.Caption = Translator.LocalizedStringByKey("<LS:646#>")
        e.Layout.Bands(0).Columns("KurzObchodni").Header.Caption = Translator.LocalizedStringByKey("<LS:647#>")

        e.Layout.Bands(0).Columns("Mena_Zkratka").Format = ""
        e.Layout.Bands(0).Columns("Kurz").Format = "#0.0000"
        e.Layout.Bands(0).Columns("KurzObchodni").Format = "#0.0000"

        e.Layout.Bands(0).Columns("Mena_Zkratka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        e.Layout.Bands(0).Columns("Kurz").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Columns("KurzObchodni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        e.Layout.Bands(0).Columns("Mena_Zkratka").Width = 50

    End Sub

    Private Sub Grd_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Grd.Layout
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Only the "Aktualizovat" key reloads the grid, and other tool keys are ignored.
        Select Case e.Tool.Key
            Case "Aktualizovat"
                Nacist()
        End Select
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
