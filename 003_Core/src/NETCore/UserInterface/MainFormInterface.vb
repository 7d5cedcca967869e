' Routes main-window requests (adding and activating forms, cursor changes, progress reporting,
' cancellation, module launch and menu tree lookup) to one shared object registered at run time.
' SetNew stores that object in the module field, and each MainForm member passes its arguments
' unchanged to the same-named member of it. The field is typed Object, so each call is resolved by
' late binding at run time, and a missing or mismatched member only fails when it is called.
' SetNew must run before any member is used, because the field starts as Nothing.
Namespace NETCore.UserInterface

	Public Module IxlezaInterfaceClass_MainForm

		''' <summary>
		''' Shared by every MainForm instance, so replacing it through SetNew redirects all existing
		''' instances at once.
		''' </summary>
		Public iInterfaceClass As Object = Nothing

	End Module



   Public Class MainForm
		Implements IxlezaInterface_MainForm

		Public Shared Sub SetNew(ByVal InterfaceClass As Object)

			iInterfaceClass = InterfaceClass

		End Sub


      ''' <summary>
      ''' Returns a fresh instance on each call; instances hold no state of their own, so any of
      ''' them behaves the same.
      ''' </summary>
      Public Shared Function GetNew() As MainForm


         Return New MainForm



      End Function

		Public Sub AddForm(ByVal f As System.Windows.Forms.Form) Implements IxlezaInterface_MainForm.AddForm
			iInterfaceClass.AddForm(f)
		End Sub

		Public Sub SetCursor(ByVal c As System.Windows.Forms.Cursor) Implements IxlezaInterface_MainForm.SetCursor
			iInterfaceClass.SetCursor(c)
		End Sub

		'Überladung 1
		Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String) Implements IxlezaInterface_MainForm.RaiseProgress
			iInterfaceClass.RaiseProgress(Max, Val, Text)
		End Sub


		'Überladung 2
		Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean) Implements IxlezaInterface_MainForm.RaiseProgress
			iInterfaceClass.RaiseProgress(Max, Val, Text, Canceled, AllowCancel)
		End Sub


		'Überladung 3
		Public Sub RaiseProgress() Implements IxlezaInterface_MainForm.RaiseProgress
			iInterfaceClass.RaiseProgress()
		End Sub


		Public Sub RaiseProgress(ByVal level As ProgressLevel) Implements IxlezaInterface_MainForm.RaiseProgress
			iInterfaceClass.RaiseProgress(level)
		End Sub

		Public Sub CancelCurrentOperation() Implements IxlezaInterface_MainForm.CancelCurrentOperation
			iInterfaceClass.CancelCurrentOperation()
		End Sub

		Public Sub RunModule(ByVal Key As System.String) Implements IxlezaInterface_MainForm.RunModule
			iInterfaceClass.RunModule(Key)
		End Sub

		Public ReadOnly Property [GetMenuTree]() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar Implements IxlezaInterface_MainForm.GetMenuTree
			Get
            Return iInterfaceClass.GetMenuTree()
			End Get
		End Property

		Public Sub ActivateForm(ByVal Type As System.Type) Implements IxlezaInterface_MainForm.ActivateForm
			iInterfaceClass.ActivateForm(Type)
		End Sub

		Public Function ExistsFormType(ByVal Type As System.Type) As Boolean Implements IxlezaInterface_MainForm.ExistsFormType
			Return iInterfaceClass.ExistsFormType(Type)
		End Function
	End Class
End Namespace
