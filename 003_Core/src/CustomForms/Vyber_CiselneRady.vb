' Shows a picker dialog listing the number series of one type for one centre that are valid on the
' server's current date, and lets the user confirm one by double-clicking a row or pressing Enter.
' The constructor stores the type and the centre, then calls Nacist, which queries the series and
' binds them to Grd. Grd_InitializeLayout hides the key columns and formats the date columns.
' Grd_DoubleClick and the Enter key set DialogResult to OK. The Closing handler keeps an OK close
' from finishing until a row is selected, and turns any other result into Cancel.
Imports Core.DateTime

Namespace CustomForms
Public Class Vyber_CiselneRady
    Dim iIDDruhDokladu As CoreOld.enums_DokladyDruhy
    ''' <summary>
    ''' The -1 default is replaced by the constructor before Nacist reads it.
    ''' </summary>
    Dim iIDStredisko As Integer = -1
    Public Sub New(ByVal DruhDokladuID As CoreOld.enums_DokladyDruhy, ByVal IDStredisko As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        iIDDruhDokladu = DruhDokladuID
        iIDStredisko = IDStredisko
        ' Nacist has to run after both fields are assigned, because the query embeds both of them.
        Nacist()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Sub Nacist()
        Try
            Dim sSQL As String
            ' The query keeps only series whose validity range covers the whole of today: Datum_Od
            ' must be at or before 00:00:00 and Datum_Do at or after 23:59:59. A series that ended
            ' the day before fails the second test and is not listed. DateSerial drops the time
            ' part of the server clock. Rows come newest ID first.
            sSQL = "SELECT      dbo.GLOBAL_CiselneRady.ID, " & _
                   "           dbo.GLOBAL_CiselneRady.ID_Aktual, " & _
                   "            dbo.GLOBAL_CiselneRady.NCount, " & _
                   "            dbo.GLOBAL_CiselneRady_Typy.Nazev + ' - ' + dbo.GLOBAL_CiselneRady.Nazev AS DruhRady, " & _
                   "            dbo.GLOBAL_CiselneRady.Datum_Od AS Platna_Od, " & _
                   "            dbo.GLOBAL_CiselneRady.Datum_Do AS Platna_Do " & _
                   " FROM       dbo.GLOBAL_CiselneRady LEFT OUTER JOIN " & _
                   "           dbo.PROVOZOVNY_CIS_Strediska ON dbo.GLOBAL_CiselneRady.ID_Stredisko = dbo.PROVOZOVNY_CIS_Strediska.ID LEFT OUTER JOIN " & _
                   "           dbo.GLOBAL_CiselneRady_Typy ON dbo.GLOBAL_CiselneRady.ID_Typ = dbo.GLOBAL_CiselneRady_Typy.ID " & _
                   "WHERE     dbo.GLOBAL_CiselneRady.ID_Typ=" & iIDDruhDokladu & _
                   " AND            dbo.GLOBAL_CiselneRady.Datum_Od<='" & DateSerial(ServerDateTime.DefaultInstance.GetServerDateTime.Year, ServerDateTime.DefaultInstance.GetServerDateTime.Month, ServerDateTime.DefaultInstance.GetServerDateTime.Day).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:00' AND " & _
                   "           dbo.GLOBAL_CiselneRady.Datum_Do>='" & DateSerial(ServerDateTime.DefaultInstance.GetServerDateTime.Year, ServerDateTime.DefaultInstance.GetServerDateTime.Month, ServerDateTime.DefaultInstance.GetServerDateTime.Day).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59' AND " & _
                   "           dbo.GLOBAL_CiselneRady.ID_Stredisko=" & iIDStredisko & _
                   " ORDER BY   dbo.GLOBAL_CiselneRady.ID DESC "

            Dim MyDA As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim MyDS As New DataSet
            MyDS.Clear()
            ' The table is filled under the name "Tbl", so Tables(0) below and the binding name
            ' refer to the same table.
            MyDA.Fill(MyDS, "Tbl")
            ' Marking the validity dates read-only keeps them from being edited in the grid.
            MyDS.Tables(0).Columns("Platna_Od").ReadOnly = True
            MyDS.Tables(0).Columns("Platna_Do").ReadOnly = True
            Grd.SetDataBinding(MyDS, "Tbl")
            NETCore.DATABase.Close(MyDA)
            ' Preselecting the first row, which has the highest ID, means Enter can confirm at
            ' once without the Closing check cancelling the close.
            If Grd.Rows.Count > 0 Then
                Grd.Rows(0).Selected = True
                Grd.Rows(0).Activate()
            End If
        Catch e As Exception ' Chyba
            ' With the Events interface the error goes to the private event list instead of a modal
            ' message box.
            If CurrentConnection.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The text carries the current method's signature and the full exception,
                ' including its stack trace.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & e.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Single row selection means the Closing handler's check sees at most one selected row.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Grd.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        Grd.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray
        Grd.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Bands(0).ColHeadersVisible = True
        ' Columns 0 to 2 are ID, ID_Aktual and NCount in query order. They are hidden but stay in
        ' the bound data.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns("DruhRady").Header.Caption = LocalizedStringByKey("<LS:1018#>") 'Typ řady
        e.Layout.Bands(0).Columns("Platna_Od").Header.Caption = LocalizedStringByKey("<LS:1019#>") 'Platná od
        e.Layout.Bands(0).Columns("Platna_Do").Header.Caption = LocalizedStringByKey("<LS:1020#>") 'Platná do
        e.Layout.Bands(0).Columns("DruhRady").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Platna_Od").Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns("Platna_Do").Header.VisiblePosition = 6
        e.Layout.Bands(0).Columns("Platna_Od").Format = "dd.MM.yyyy"
        e.Layout.Bands(0).Columns("Platna_Do").Format = "dd.MM.yyyy"
        e.Layout.Bands(0).Columns("Platna_Od").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("Platna_Do").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0
        ' DruhRady takes half the grid's width, so an 800-pixel grid gives a 400-pixel column.
        e.Layout.Bands(0).Columns("DruhRady").Width = Grd.Width / 4 * 2
    End Sub
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A double-click confirms only when the pointer last entered a row element or something inside
    ''' one. Double-clicks on headers or on empty space leave through the Nothing check.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim aElement As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered

        Dim rowUIElement As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf aElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowUIElement = CType(aElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            rowUIElement = CType(aElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)),
                Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowUIElement Is Nothing Then Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult closes a modal form by itself; a non-modal form needs the explicit
        ' Close.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub Vyber_CiselneRady_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Key code 13 is Enter and 27 is Esc; the Esc branch does nothing.
        If Asc(e.KeyChar) = 13 Then 'Enter
            Me.DialogResult = Windows.Forms.DialogResult.OK
            If Not Me.Modal Then Me.Close()
        ElseIf Asc(e.KeyChar) = 27 Then 'esc

        End If
    End Sub

    ''' <summary>
    ''' An OK close with no selected row is cancelled, so the dialog stays open. Every other result,
    ''' such as closing the window, is turned into Cancel.
    ''' </summary>
    Private Sub Vyber_CiselneRady_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If Me.Grd.Selected.Rows.Count = 0 Then
                    e.Cancel = True
                End If
            Case Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
End Class
End Namespace
