''' <summary>
''' Lets the user choose names of a form's controls: ListBox1 lists every direct child of the parent
''' form, the Add and Remove buttons move names into or out of ListBox2, and OK writes ListBox2's
''' names into the caller's array. The array is received by reference, so the caller sees the names
''' after the form closes; Cancel leaves it untouched.
''' </summary>
Public Class AX_Zamek_Editor

    Private iParent As Form
    Private iCtrl() As String

    Public Sub New(ByVal Parent As Form, ByVal CtrlBag() As String)
        InitializeComponent()
        Me.iCtrl = CtrlBag
        Me.iParent = Parent

        For Each lCtrl As Control In iParent.Controls
            Me.ListBox1.Items.Add(lCtrl.Name)
        Next
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' The same name can be added more than once, giving repeated entries in ListBox2.
        For lIndex As Integer = 0 To Me.ListBox1.SelectedItems.Count - 1
            Me.ListBox2.Items.Add(Me.ListBox1.SelectedItems(lIndex))
        Next
        Me.ListBox1.ClearSelected()
    End Sub

    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        ' Runs from the last selected item backwards, since each removal shrinks SelectedItems and
        ' a forward index would skip items.
        For lIndex As Integer = Me.ListBox2.SelectedItems.Count - 1 To 0 Step -1
            Me.ListBox2.Items.Remove(Me.ListBox2.SelectedItems(lIndex))
        Next
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Each name goes to the array slot with its ListBox2 index; slots past the list's count
        ' keep their earlier values.
        For lIndex As Integer = 0 To Me.ListBox2.Items.Count - 1
            Me.iCtrl.SetValue(New String(CType(Me.ListBox2.Items(lIndex), Char())), lIndex)
        Next
        Me.Close()
    End Sub
End Class
