' Shows and edits the shared setting for what happens to original files: delete them, keep them or
' ask each time. The constructor loads the current value into three option buttons after
' InitializeComponent, so the controls exist first. The value is written back only in FormClosing,
' and only when DialogResult is OK, so Cancel or any other close leaves the setting unchanged.
Imports Core.IO

Public Class FilesSeting
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()
    End Sub
    ''' <summary>
    ''' Načte nastavení
    ''' </summary>
    Private Sub Nacist()
        ' If the stored value matches none of the three cases, no option button is checked.
        Select Case Files.Setting.AutoOriginDelete
            Case Files.Setting.OriginDeleteType.Delete : Me.OptDelete.Checked = True
            Case Files.Setting.OriginDeleteType.Keep : Me.OptKeep.Checked = True
            Case Files.Setting.OriginDeleteType.Question : Me.OptQuestion.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Uložení
    ''' </summary>
    Private Sub Ulozit()
        ' Buttons are checked in order, and the first one checked wins; if none is checked, the
        ' setting keeps its old value.
        If Me.OptDelete.Checked Then
            Files.Setting.AutoOriginDelete = Files.Setting.OriginDeleteType.Delete
        ElseIf Me.OptKeep.Checked Then
            Files.Setting.AutoOriginDelete = Files.Setting.OriginDeleteType.Keep
        ElseIf Me.OptQuestion.Checked Then
            Files.Setting.AutoOriginDelete = Files.Setting.OriginDeleteType.Question
        End If

    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saving here rather than in BtnOK_Click means any close that ends with DialogResult OK saves
    ''' once.
    ''' </summary>
    Private Sub FilesSeting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                Ulozit()
        End Select
    End Sub
End Class
