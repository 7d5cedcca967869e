' Opens accounting forms and dialogs for a given record ID and hands back what the user chose. The
' settlement view is gated by a permission check and can open modeless or modal. The posting-rule
' editors always open modally, return the DialogResult and dispose the form. GetUcet returns the
' picked account text or a fixed placeholder.
Imports Core.Ucto
Namespace Ucto
Public Class UI

    Public Shared Sub ViewLikvidace(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Enums.TypVazbyDeniku)
        ' When the check fails the method returns silently and no form is created.
        If Not Uzivatele.Opravneni.OveritOpravneni(235) Then Exit Sub
        Dim Frm As New FrmUctoLikvidace(IDPrvDoklad, IDTypVazby)
        Frm.Show()
    End Sub

    Public Shared Sub ViewLikvidace(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Enums.TypVazbyDeniku, ByVal Dialog As Boolean)
        Dim cExit As Boolean = True
        If Not Uzivatele.Opravneni.OveritOpravneni(235) Then Exit Sub
        Dim Frm As New FrmUctoLikvidace(IDPrvDoklad, IDTypVazby)
        ' cExit is always True, so the two branches cover both Boolean values. False opens the
        ' form modeless; True waits until it closes.
        If Dialog = False Then
            Frm.Show()
        ElseIf Dialog = cExit Then
            Frm.ShowDialog()
        End If
    End Sub

    Public Shared Function EditPredkontace_Doklad(ByVal IDDoklad As Integer) As DialogResult
        Dim F As New Core.Predkontace_Doklad(IDDoklad)
        ' Forms shown with ShowDialog are not disposed when they close. Each editor is therefore
        ' disposed explicitly after ShowDialog returns its result.
        EditPredkontace_Doklad = F.ShowDialog
        F.Dispose()
    End Function

    Public Shared Function EditPredkontace_PolozkaDokladu(ByVal IDPolozka As Integer) As DialogResult
        Dim F As New Core.Predkontace_PolozkaDokladu(IDPolozka)
        EditPredkontace_PolozkaDokladu = F.ShowDialog
        F.Dispose()
    End Function
    Public Shared Function EditPredkontace_PolozkaPrijemky(ByVal IDPolozka As Integer) As DialogResult
        Dim F As New Core.Predkontace_PolozkaPrijemky(IDPolozka)
        EditPredkontace_PolozkaPrijemky = F.ShowDialog
        F.Dispose()
    End Function
    Public Shared Function EditPredkontace_PolozkaUhrada(ByVal IDPolozka As Integer) As DialogResult
        Dim F As New Core.Predkontace_Uhrada(IDPolozka)
        EditPredkontace_PolozkaUhrada = F.ShowDialog
        F.Dispose()
    End Function

    Public Shared Function EditPredkontace_Zaloha(ByVal IDPolozka As Integer) As DialogResult
        Dim F As New Core.Predkontace_Zaloha(IDPolozka)
        EditPredkontace_Zaloha = F.ShowDialog
        F.Dispose()
    End Function

    Public Shared Function GetUcet() As String
        ' The same placeholder seeds the dialog and is returned for any result other than OK.
        ' Callers can compare against it to detect a cancel.
        Dim Vystup As String = "000-000-000000-000"
        Dim VyberUctu As GetPredkontace
        Dim VybranyUcet As AX_Predkontace.ClassUcet
        VybranyUcet = New AX_Predkontace.ClassUcet
        VybranyUcet.Ucet = "000-000-000000-000"
        VyberUctu = New GetPredkontace(VybranyUcet)

        Try
        If VyberUctu.ShowDialog() = DialogResult.OK Then
            Return VyberUctu.UcetToString
        Else
            Return Vystup
        End If
        Finally
            ' Finally disposes the dialog after the return value has been read, on both branches.
            VyberUctu.Dispose()
        End Try
    End Function

End Class
End Namespace
