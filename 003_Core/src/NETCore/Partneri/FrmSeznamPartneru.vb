' Dialog that shows partners through SeznamPartneri1, passing its grid selection mode and
' double-click setting straight through and loading it via Nacist. OK closes with DialogResult.OK
' only when GetSeznam returns at least one ID, so callers read SelectedIDs after that result.
Imports Core.NETCore.Partneri.AX.SeznamPartneri

Namespace NETCore.Partneri
Public Class FrmSeznamPartneru

    ''' <summary>
    ''' Calls GetSeznam on every read, so it reports the selection at that moment.
    ''' </summary>
    Public ReadOnly Property SelectedIDs() As Integer()
        Get
            Return SeznamPartneri1.GetSeznam
        End Get
    End Property

    Public Property GridSelectTypeRow() As Infragistics.Win.UltraWinGrid.SelectType
        Get
            Return Me.SeznamPartneri1.GridSelectTypeRow
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinGrid.SelectType)
            Me.SeznamPartneri1.GridSelectTypeRow = value
        End Set
    End Property

    Public Property AcceptDoubleClick() As Boolean
        Get
            Return Me.SeznamPartneri1.AcceptDoubleClick
        End Get
        Set(ByVal value As Boolean)
            Me.SeznamPartneri1.AcceptDoubleClick = value
        End Set
    End Property

    Public Sub Nacist()
        Me.SeznamPartneri1.Nacist()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' An empty selection shows a message and leaves the dialog open, so OK is set here only
        ' when at least one ID is selected.
        If Me.SeznamPartneri1.GetSeznam.Length > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("Nemáte vybraného žádného partnera!")
        End If
    End Sub

    Private Sub BtnStorno_Click(sender As Object, e As EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
