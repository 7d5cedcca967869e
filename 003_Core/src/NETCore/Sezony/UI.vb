' Shows frmListSezony modally and returns its grid's selected ID on OK, otherwise -1.
Namespace NETCore.Sezony
Public Class UI
	Public Shared Function List(ByVal SelectedID As Integer) As Integer
		Using frm As New frmListSezony
		If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
			Return frm.Grd.SelectedID
		Else
			Return -1
		End If
		End Using
	End Function
End Class
End Namespace
