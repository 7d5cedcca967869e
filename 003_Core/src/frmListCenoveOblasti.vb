' Shows every row of GLOBAL_PriceAreas in a single-select grid, plus one extra row with ID -1 and
' a translated label, and hands the chosen ID back through iIDSelected. The constructor stores the
' incoming ID and then calls Nacist, which loads the grid and preselects the row with that ID. The
' OK button and a double-click on a row both set DialogResult to OK and close the form. The
' Closing handler then requires exactly one selected row and copies its ID, or keeps the form
' open. Cancel leaves iIDSelected at the value given to the constructor.
Imports Infragistics.Win

Public Class frmListCenoveOblasti
    ''' <summary>
    ''' -1 is also the ID of the extra row, so a result of -1 means either that row or no valid
    ''' choice.
    ''' </summary>
    Public iIDSelected As Int32 = -1

#Region "Public Function"
    Public Sub New(ByVal IDSelected As Int32)
        InitializeComponent()
        iIDSelected = IDSelected
        ' Must follow the assignment, because Nacist reads iIDSelected to pick the initial row.
        Nacist()
    End Sub

    Public Sub Nacist()

        ' DoEvents lets the wait cursor paint on this form and the main form before the query
        ' blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()
        Try
            ' The first SELECT makes a synthetic row with no table data. ORDER BY Nazev sorts it
            ' alphabetically among the real rows, so it is not necessarily first. UNION also
            ' merges duplicate rows.
            Dim strSQL As String = "SELECT " & _
                                   "     -1 as ID ," & _
                                   "     @Nepomoci as Nazev," & _
                                   "     '' as Popis " & _
                                   "UNION " & _
                                   " SELECT " & _
                                   "     ID," & _
                                   "     Nazev, " & _
                                   "     Popis" & _
                                   " FROM  " & _
                                   "     GLOBAL_PriceAreas  with (nolock)" & _
                                   " ORDER BY  " & _
                                   "     Nazev"
            Dim Cmd As New SqlClient.SqlDataAdapter(strSQL, NETCore.Database.Connection)
            ' Appending "" turns a Nothing translation into an empty string before it is bound.
            Cmd.SelectCommand.Parameters.AddWithValue("@Nepomoci", Translator.Translate("CenoveOblasti_Nepomoci") & "")
            Dim dst = New DataSet
            Cmd.Fill(dst, "Tbl")
            Grd.SetDataBinding(dst, "Tbl")

            NETCore.Database.Close(Cmd)
            ' The first row whose ID matches is selected and activated. If none matches, nothing
            ' is selected, and OK will show the selection message.
            For i = 0 To Grd.Rows.Count - 1
                If (Grd.Rows(i).Cells("ID").Value = iIDSelected) Then
                    Grd.Rows(i).Selected = True
                    Grd.Rows(i).Activate()
                    Exit For
                End If
            Next i

        Catch ex As Exception
            ' For the Events interface type, errors are written as a private event instead of
            ' being shown in a dialog.
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' This runs after the Try block, so the cursors are reset even after a handled load error.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

#End Region

#Region "Form procedures"

    ''' <summary>
    ''' Focusing the grid lets the keyboard act on the rows at once. Any failure is ignored.
    ''' </summary>
    Private Sub VyberUzivatele_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Grd.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VyberUzivatele_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Grd.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VyberUzivatele_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Only an OK result is checked, so Cancel closes the form without validation.
        Select Case DialogResult
            Case DialogResult.OK
                If ValidateForm() Then
                    ' Selecting a row with ID 7 gives iIDSelected = 7. Selecting the synthetic row
                    ' gives -1.
                    iIDSelected = Grd.Selected.Rows(0).Cells("ID").Value
                Else
                    iIDSelected = -1
                    ' Cancelling the close keeps the dialog open so the user can correct the
                    ' selection.
                    e.Cancel = True
                    Return
                End If
        End Select

    End Sub

    Private Function ValidateForm() As Boolean
        If Grd.Selected.Rows.Count = 0 Then
            MsgBox(Translator.Translate("VyberUzivateleVyberMinimalneJednohoUzivatele"), MsgBoxStyle.Exclamation)
            Return False
        End If

        If Grd.Selected.Rows.Count > 1 Then
            MsgBox(Translator.Translate("VyberUzivateleVyberPouzeJednohoUzivatele"), MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' A click on any cell selects the whole row, and ValidateForm counts these selected rows.
        e.Layout.Override.CellClickAction = UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        ' Column 0 is the ID column from the query. It stays bound for lookups but is not shown.
        e.Layout.Bands(0).Columns(0).Hidden = True
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As UltraWinGrid.UltraGrid = CType(sender, UltraWinGrid.UltraGrid)
        Dim el As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim rEl As UltraWinGrid.RowUIElement
        ' The double-click is accepted only when the pointer is on a row or inside one. Clicks on
        ' other parts of the grid are ignored.
        If TypeOf el Is UltraWinGrid.RowUIElement Then
            rEl = CType(el, UltraWinGrid.RowUIElement)
        Else
            rEl = CType(el.GetAncestor(GetType(UltraWinGrid.RowUIElement)), UltraWinGrid.RowUIElement)
            If rEl Is Nothing Then Exit Sub
        End If

        ' Closing raises the Closing handler, which validates the selection and reads the ID.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region


End Class
