' Lets the user pick one row from GLOBAL_Cenovehladiny and hands its ID back through iIDSelected.
' The constructor stores the preselected ID and calls Nacist, which loads the rows into Grd and
' highlights the row with that ID. Closing with OK, from the button or a double-click on a row,
' makes the Closing handler run ValidateForm and copy the selected row's ID into iIDSelected. If
' validation fails, the field is set to -1 and the close is cancelled, so the dialog stays open.
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Core.NETCore.Translator

Public Class frmListCenoveHladiny

#Region "----- Private variables -------------------------------------------------------------------------------"

    ''' <summary>
    ''' Carries the preselected ID into the form and the chosen ID out of it; -1 means nothing
    ''' chosen. Callers read it after the dialog closes.
    ''' </summary>
    Public iIDSelected As Integer = -1

#End Region

#Region "----- Constructor & Destructor ------------------------------------------------------------------------"

    Public Sub New( ByVal IDSelected As Integer)

        InitializeComponent()
        iIDSelected = IDSelected
        ' Must follow InitializeComponent, because Nacist binds and scans Grd.
        Nacist()

    End Sub

#End Region

#Region "----- Public Methods ----------------------------------------------------------------------------------"

    Public Sub Nacist()

        ' DoEvents around the cursor change lets the wait cursor paint before the blocking query
        ' starts.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()

        Try

            Dim SQL As String

            SQL = "" & _
                  "SELECT      " & _
                        "ID,            " & _
                        "Nazev  " & _
                  "FROM       " & _
                        "GLOBAL_Cenovehladiny " & _
                   " with (nolock) ORDER BY Nazev "

            ' The NOLOCK hint reads without waiting on row locks, so uncommitted rows may appear.
            ' ORDER BY Nazev sets the grid order.
            Dim Adp As New System.Data.SqlClient.SqlDataAdapter(SQL, Database.Connection)
            Dim Ds As New DataSet
            Adp.Fill(Ds, "Tbl")

            ' Binding raises Grd_InitializeLayout. That handler hides column 0, which is ID
            ' because ID is listed first in the SELECT.
            Grd.SetDataBinding(Ds, "Tbl")
            Database.Close(Adp)

            Dim i As Integer
            For i = 0 To Grd.Rows.Count - 1
                ' The first match wins. With -1 passed in, no row matches unless some ID equals
                ' -1, so nothing is preselected.
                If Grd.Rows(i).Cells("ID").Value = iIDSelected Then
                    Grd.Rows(i).Selected = True
                    Grd.Rows(i).Activate()
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' With the Events interface type the error is logged as an event instead of shown in a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
            End If
        End Try

        ' This sits after the Try block, so the cursors are reset whether loading succeeded or
        ' failed.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.Default)
        System.Windows.Forms.Application.DoEvents()

    End Sub

#End Region

#Region "----- Private methods ---------------------------------------------------------------------------------"

    ''' <summary>
    ''' Focusing the grid on each activation lets keyboard navigation work at once. Focus errors are
    ''' swallowed.
    ''' </summary>
    Private Sub VyberUzivatele_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            Grd.Focus()
        Catch
        End Try
    End Sub

    Private Sub VyberUzivatele_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Grd.Focus()
        Catch
        End Try
    End Sub

    Private Sub VyberUzivatele_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Only OK is checked. Cancel or any other result closes without touching iIDSelected.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then

                    ' ValidateForm has ensured exactly one selected row, so Rows(0) exists.
                    iIDSelected = CInt(Grd.Selected.Rows(0).Cells("ID").Value)

                Else

                    iIDSelected = -1
                    e.Cancel = True

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when exactly one row is selected. Zero rows and several rows each get
    ''' their own message.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Grd.Selected.Rows.Count = 0 Then
            MsgBox(LocalizedStringByKey("<LS:2567#>"), vbExclamation)
            Return False
        End If

        If Grd.Selected.Rows.Count > 1 Then
            MsgBox(LocalizedStringByKey("<LS:2568#>"), vbExclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking any cell selects the whole row, which is what ValidateForm counts.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        e.Layout.Bands(0).Columns(0).Hidden = True
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        ' This local shadows the form's Grd field for the rest of the method.
        Dim Grd As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        ' The element last entered by the mouse decides the outcome. A double-click on a spot with
        ' no row ancestor, such as empty grid space, is ignored.
        Dim objUIElement As Infragistics.Win.UIElement = Grd.DisplayLayout.UIElement.LastElementEntered
        Dim objRowUIElement As Infragistics.Win.UltraWinGrid.RowUIElement

        If TypeOf objUIElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            objRowUIElement = DirectCast(objUIElement, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            objRowUIElement = DirectCast(objUIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If objRowUIElement Is Nothing Then
                Exit Sub
            End If
        End If

        ' Close goes through the Closing handler, which validates and reads the selection.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' With Cancel the handler skips validation, so iIDSelected keeps the value passed to the
        ' constructor.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

End Class
