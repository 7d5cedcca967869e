''' <summary>
''' Dialog for choosing one Sklad from cboSklad. The constructor fills the combo via
''' Core.Sklad.UI.SeznamSkladu, optionally drops the IDIgnored entry and preselects IDSelected. The
''' OK and Storno buttons set DialogResult and close, and FormClosing blocks an OK close until a
''' valid item is selected.
''' </summary>
Public Class frmGetSklad

    Private Sub frmGetSklad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK close is validated; any other result closes unchecked.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If cboSklad.Items.Count = 0 Then
                MsgBox("Není vybrán sklad.", MsgBoxStyle.Exclamation)
                e.Cancel = True
                ' Resetting DialogResult alongside e.Cancel keeps the form open without it still
                ' reporting OK.
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If
            ' A DataValue below 1 counts as no selection.
            If cboSklad.SelectedItem Is Nothing OrElse cboSklad.SelectedItem.DataValue < 1 Then
                MsgBox("Není vybrán sklad.", MsgBoxStyle.Exclamation)
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If
        End If
    End Sub

    Public Sub New(ByVal IDSelected As Integer, ByVal IDIgnored As Integer, ByVal JenAktualniStredisko As Boolean, ByVal Caption As String, ByVal Description As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Výber skladu" & IIf(Caption.Length > 0, " - " & Caption, "")
        lblInfo.Text = Description

        If JenAktualniStredisko Then
            Core.Sklad.UI.SeznamSkladu(Me.cboSklad, CurrentConnection.mdCurrent.IDStredisko, IDSelected)
        Else
            Core.Sklad.UI.SeznamSkladu(Me.cboSklad, IDSelected)
        End If

        ' When IDIgnored is zero or less, the list and selection stay as SeznamSkladu left them.
        If IDIgnored > 0 Then
            For i As Integer = 0 To cboSklad.Items.Count - 1
                If cboSklad.Items(i).DataValue = IDIgnored Then
                    cboSklad.Items.Remove(i)
                    Exit For
                End If
            Next

            ' Removing an item can shift indices, so IDSelected is looked up again, with the first
            ' item as the fallback when it is absent.
            If cboSklad.Items.Count > 0 Then cboSklad.SelectedIndex = 0
            For i As Integer = 0 To cboSklad.Items.Count - 1
                If cboSklad.Items(i).DataValue = IDSelected Then
                    cboSklad.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Close raises FormClosing, which checks the selection.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
