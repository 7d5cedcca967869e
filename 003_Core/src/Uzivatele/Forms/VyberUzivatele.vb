' Shows a grid of rows from the v_UZIVATELE_Seznam view so one can be picked, and hands the chosen
' ID back through the public iSeletcedID field. The constructor stores the filter options and
' calls Nacist, which builds the query, fills and binds the grid, and re-selects the row matching
' the passed ID. OK, a double-click on a row, or Close set DialogResult. The Closing handler then
' runs ValidateForm, and only an OK close with exactly one selected row writes the row's ID back.
Imports Core.NETCore

Namespace Uzivatele.Forms
Public Class VyberUzivatele
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves as both input and output: the constructor's ID chooses which row Nacist pre-selects,
    ''' and Closing overwrites it with the chosen row's ID, or with -1 when an OK close fails
    ''' validation.
    ''' </summary>
    Public iSeletcedID As Integer = -1
    Private iTyp As Uzivatele.Enums.Typ = Uzivatele.Enums.Typ.Oboji
    Private iZobrazitArchivovane As Boolean = False
    Private iZobrazitsPokladnou As Boolean = False
    Public Sub New(ByVal SelectedID As Integer, ByVal Typ As Uzivatele.Enums.Typ, ByVal ZobrazitArchivovane As Boolean, ByVal ZobrazitsPokladnou As Boolean)
        MyBase.New()

        InitializeComponent()

        iSeletcedID = SelectedID
        iTyp = Typ
        iZobrazitsPokladnou = ZobrazitsPokladnou
        iZobrazitArchivovane = ZobrazitArchivovane
        ' Loading here means the grid is already filled before the form is shown, so the stored
        ' options must be set first.
        Nacist()
    End Sub
    Public Sub Nacist()
        ' DoEvents before and after each cursor change lets the wait cursor actually paint on this
        ' form and on the main form before the blocking fill starts.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim Query As String = "SELECT " _
                & "      ID, " _
                & "      Date_Valid, " _
                & "      Je_Supervisor, " _
                & "      Je_Uzivatel, " _
                & "      Je_Uzivatel_Aktivni, " _
                & "      Je_Zamestnanec, " _
                & "      Je_Zamestnanec_Aktivni, " _
                & "      Is_Pokladna, " _
                & "      Uzivatel  " _
                & " FROM       v_UZIVATELE_Seznam  with (nolock) " _
                & "WHERE      isnull(SystemHidden,0)=0 "


            ' Each filter wraps the previous query as derived table DTBL, so the column order of
            ' the base SELECT is kept. For example, Typ.Uzivatel without archived rows and with
            ' ZobrazitsPokladnou gives three nested wrappers: the active-user filter,
            ' Is_Pokladna=1, then ORDER BY.
            If iZobrazitArchivovane = False Then
                Select Case iTyp
                    Case Uzivatele.Enums.Typ.Oboji
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1)"
                    Case Uzivatele.Enums.Typ.Uzivatel
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1"
                    Case Uzivatele.Enums.Typ.Zamestnanec
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1 AND isnull(Je_Zamestnanec_Aktivni,0)=1"
                End Select
            Else
                ' With archived rows shown, the Aktivni flags are dropped except for the user half
                ' of Oboji, which still requires Je_Uzivatel_Aktivni.
                Select Case iTyp
                    Case Uzivatele.Enums.Typ.Oboji
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE (isnull(Je_Uzivatel,0)=1 AND isnull(Je_Uzivatel_Aktivni,0)=1) OR (isnull(Je_Zamestnanec,0)=1)"
                    Case Uzivatele.Enums.Typ.Uzivatel
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE isnull(Je_Uzivatel,0)=1"
                    Case Uzivatele.Enums.Typ.Zamestnanec
                        Query = "SELECT * FROM (" & Query & ") DTBL WHERE isnull(Je_Zamestnanec,0)=1"
                End Select
            End If

            If iZobrazitsPokladnou Then
                Query = "SELECT * FROM (" & Query & ") DTBL WHERE isnull(Is_Pokladna,0)=1 "
            End If

            ' The ORDER BY goes only on the outermost SELECT, because SQL Server rejects ORDER BY
            ' inside a derived table that has no TOP.
            Query = "SELECT * FROM (" & Query & ") DTBL  Order by Uzivatel"

            Dim DtAdp As New SqlClient.SqlDataAdapter(Query, NETCore.Database.Connection)
            Dim DtSet As New DataSet
            DtAdp.Fill(DtSet, "Tbl")
            Grd.SetDataBinding(DtSet, "Tbl")
            NETCore.Database.Close(DtAdp)

            ' Only the first row whose ID equals iSeletcedID is selected and activated. If none
            ' matches, nothing is pre-selected.
            For i As Integer = 0 To Grd.Rows.Count - 1
                If Grd.Rows(i).Cells("ID").Value = iSeletcedID Then
                    Grd.Rows(i).Selected = True
                    Grd.Rows(i).Activate()
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Errors go to the event log for the Events interface and to a message box
            ' otherwise. The cursor is reset below either way.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The text combines the current method's signature with the full exception text.
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Focus errors are ignored on purpose, so that failing to focus the grid never blocks showing
    ''' the form.
    ''' </summary>
    Private Sub VyberUzivatele_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            Grd.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VyberUzivatele_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Grd.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes as soon as DialogResult is set, so only a non-modal form needs an
        ' explicit Close. Either way, the Closing handler does the validation.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub VyberUzivatele_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only an OK result is checked; Cancel or closing from the title bar leaves iSeletcedID as
        ' it was.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If Me.ValidateForm Then
                    iSeletcedID = CInt(Me.Grd.Selected.Rows(0).Cells("ID").Value)
                Else
                    iSeletcedID = -1
                    ' Cancelling keeps the dialog open so the user can correct the selection after
                    ' ValidateForm's message.
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Accepts exactly one selected row; zero or several each show their own localized warning with
    ''' style 48.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Grd.Selected.Rows.Count = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:863#>"), 48)
            Return False
        End If
        If Grd.Selected.Rows.Count > 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:864#>"), 48)
            Return False
        End If
        Return True
    End Function

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        With e.Layout

            ' Clicking a cell selects the whole row, so Grd.Selected.Rows is what ValidateForm and
            ' Closing read.
            .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Bands(0).ColHeadersVisible = False
            ' Indexes 0 to 7 follow the base SELECT: ID, Date_Valid, Je_Supervisor, Je_Uzivatel,
            ' Je_Uzivatel_Aktivni, Je_Zamestnanec, Je_Zamestnanec_Aktivni and Is_Pokladna. This
            ' leaves only Uzivatel visible, because the SELECT * wrappers keep that order.
            .Bands(0).Columns(0).Hidden = True
            .Bands(0).Columns(1).Hidden = True
            .Bands(0).Columns(2).Hidden = True
            .Bands(0).Columns(3).Hidden = True
            .Bands(0).Columns(4).Hidden = True
            .Bands(0).Columns(5).Hidden = True
            .Bands(0).Columns(6).Hidden = True
            .Bands(0).Columns(7).Hidden = True

            .Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:865#>")

        End With
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim _grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' LastElementEntered is the element under the mouse. A double-click counts only when that
        ' element is a row or sits inside one, so double-clicking a header or an empty area does
        ' nothing.
        Dim selUIElem As Infragistics.Win.UIElement = _grid.DisplayLayout.UIElement.LastElementEntered
        Dim selRowUIElem As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf selUIElem Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            selRowUIElem = DirectCast(selUIElem, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            selRowUIElem = DirectCast(selUIElem.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If selRowUIElem Is Nothing Then
                Exit Sub
            End If
        End If
        ' The dialog closes as with OK, and Closing then takes the ID from the selected row, not
        ' from the clicked element.
        DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

End Class
End Namespace
