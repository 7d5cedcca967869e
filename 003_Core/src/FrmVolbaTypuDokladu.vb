' Lets the user pick a document type from the DOKLADY_CIS_Typy table and hands the chosen ID back
' through Tag. The caller calls Nacist to fill and preselect the combo box before showing the
' form. When the form closes with OK, the closing handler stores the selected ID in Tag, but it
' refuses to close while the placeholder entry is chosen. Any other close leaves Tag at -1.
Imports System.ComponentModel
Imports Core.CurrentConnection
Imports Core.NETCore.UserInterface
Public Class FrmVolbaTypuDokladu

	Public Sub Nacist(Optional ByVal ID As Integer = -1)
		Dim LID As Integer

		Dim RstL As New ADODB.Recordset
		RstL.ActiveConnection = mdCurrent.ADO
		RstL.Open("SELECT * from DOKLADY_CIS_Typy order by Nazev ", mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		' The placeholder entry carries value -1, which the closing handler treats as "nothing
		' chosen".
		Me.CboTypDokladu.Items.Add(-1, Translator.LocalizedStringByKey("<LS:141#>"))

		Do Until RstL.EOF
			' Appending "" turns a null Nazev into an empty string before Trim.
			Me.CboTypDokladu.Items.Add(RstL.Fields("ID").Value, Trim(RstL.Fields("Nazev").Value & ""))
			RstL.MoveNext()
		Loop

		RstL.Close()
		RstL = Nothing

		' Preselects the item whose value equals ID; the default ID of -1 matches the placeholder
		' at index 0, and an unknown ID falls through to index 0.
		For LID = 0 To Me.CboTypDokladu.Items.Count - 1
			If Me.CboTypDokladu.Items(LID).DataValue = ID Then
				Me.CboTypDokladu.SelectedIndex = LID
				Exit Sub
			End If
		Next LID

		Me.CboTypDokladu.SelectedIndex = 0
	End Sub

	Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub FrmVolbaTypuDokladu_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		Select Case DialogResult
			Case Windows.Forms.DialogResult.OK
				' With OK and the placeholder selected, closing is cancelled and a message is
				' shown, so the dialog stays open.
				If Me.CboTypDokladu.SelectedItem.DataValue <> -1 Then
					Me.Tag = Me.CboTypDokladu.SelectedItem.DataValue
				Else
					Me.Tag = -1
					e.Cancel = True
					MsgBox(Translator.LocalizedStringByKey("<LS:142#>"), MsgBoxStyle.Information)
				End If
			Case Else
				' Cancel or any other way of closing reports "no type" as -1.
				Me.Tag = -1
		End Select
	End Sub

	Private Sub FrmVolbaTypuDokladu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			Me.CboTypDokladu.Focus()
		Catch
			UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
		End Try
	End Sub

	Private Sub FrmVolbaTypuDokladu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Try
			Me.CboTypDokladu.Focus()
		Catch
			UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
		End Try
	End Sub

End Class
