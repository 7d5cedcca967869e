' Manages a list of the .ns files found in a folder read from the application's saved settings,
' and lets the user add, edit or delete them. Nacist rebuilds the list and stores each file's full
' path in the item's Tag, which Edit and Delete later read from the selected item. Add and Edit
' open FrmConnectFileEdit and reload the list only when that dialog returns OK. Set_Tlacitka runs
' after every list change, click or key press, so the Edit and Delete tools are enabled only while
' an item is selected.
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Public Class FrmConnectFiles
    Inherits System.Windows.Forms.Form

#Region "Překlady"
    Private Sub Translate()
        Me.SuspendLayout()
        Translator.TranslateContainer(Me)
        Translator.TranslateContainer(Me.UltraToolbarsManager1)
        Me.Text = Translator.LocalizedString(18)
        Me.ResumeLayout()
    End Sub
#End Region


    ''' <summary>
    ''' Nacist runs here, after InitializeComponent, because it needs LstFiles and the toolbar tools
    ''' to exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Nacist()
    End Sub

#Region "Nastavení souboru aj."

    Private Sub Nacist()
        ' Any runtime error skips to the next statement, so a failing step can leave the list
        ' partly filled instead of raising an error.
        On Error Resume Next
        LstFiles.Items.Clear()
        Dim itmX As UltraListViewItem
        Dim strSoubor As String
        ' The folder comes from the saved setting SCRIPT_PATH in section START_RUN_SCRIPT and
        ' falls back to the application folder, with a backslash appended; for example C:\App
        ' becomes C:\App\ and the search pattern becomes C:\App\*.ns.
        Dim strPath As String = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "SCRIPT_PATH", My.Application.Info.DirectoryPath) & "\"
        ' Dir with a pattern returns the first matching file name, and each later Dir() call
        ' returns the next one, with an empty string when none are left.
        strSoubor = Dir(strPath & "*.ns")

        Do Until strSoubor = ""
            If (GetAttr(strPath & strSoubor) And vbNormal) = 0 Then
                ' The full path is the item key, and the bare file name is the text shown.
                itmX = LstFiles.Items.Add(strPath & strSoubor, strSoubor)
                itmX.Appearance.Image = My.Resources.Import_48
                itmX.Tag = strPath & strSoubor
            End If
            strSoubor = Dir()
        Loop

        ' Clearing the list removes the selection, so the tools must be updated.
        Set_Tlacitka()
    End Sub

    Private Sub LstFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If LstFiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim frmEdit As New FrmConnectFileEdit(LstFiles.SelectedItems.Item(0).Tag)

        If frmEdit.ShowDialog() = DialogResult.OK Then
            Call Nacist()
        End If

        Set_Tlacitka()
    End Sub

    Public Sub Set_Tlacitka()
        If LstFiles.SelectedItems.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub

#End Region

#Region "Práce s menu a tlačítky"

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Call Add()
            Case "Edit"
                Call Edit()
            Case "Delete"
                Call Delete()
            Case "Aktualizovat"
                Call Nacist()
            Case "Close"
                ' The form closes with Yes, not OK, as BtnCancel does.
                DialogResult = DialogResult.Yes
                Close()
            Case Else
                ' do nothing
        End Select

        Call Set_Tlacitka()
    End Sub

    Private Sub LstFiles_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstFiles.DoubleClick
        Edit()
    End Sub

    ''' <summary>
    ''' This runs before the selection changes, so the new state is picked up by
    ''' ItemSelectionChanged.
    ''' </summary>
    Private Sub LstFiles_ItemSelectionChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangingEventArgs) Handles LstFiles.ItemSelectionChanging
        Call Set_Tlacitka()
    End Sub

    Private Sub LstFiles_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LstFiles.ItemSelectionChanged
        Call Set_Tlacitka()
    End Sub

    Private Sub Add()
        Try
            Dim frmNew As New FrmConnectFileEdit

            If frmNew.ShowDialog() = DialogResult.OK Then
                Call Nacist()
            End If

            Call Set_Tlacitka()
        Catch ex As Exception
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Edit()
        Try
            If LstFiles.SelectedItems.Count = 0 Then Exit Sub

            ' Only the first selected item is edited, identified by the path in its Tag.
            Dim frmEdit As New FrmConnectFileEdit(LstFiles.SelectedItems.Item(0).Tag)

            If frmEdit.ShowDialog() = DialogResult.OK Then
                Call Nacist()
            End If

            Call Set_Tlacitka()
        Catch ex As Exception
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Delete()
        Try
            If LstFiles.SelectedItems.Count = 0 Then Exit Sub
            ' Only an explicit Yes on the confirmation lets the delete go ahead.
            Dim x As MsgBoxResult = MsgBox(Translator.LocalizedString(27), MsgBoxStyle.YesNo)
            If x <> MsgBoxResult.Yes Then Exit Sub

            ' This removes the file from disk; a failure here is reported by the Catch below, and
            ' the list is left unchanged.
            Kill(LstFiles.SelectedItems.Item(0).Tag)

            Call Nacist()
            Call Set_Tlacitka()
        Catch ex As Exception
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region "Aktualizace tlačítek"

    Private Sub LstFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstFiles.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub LstFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstFiles.MouseDown
        Set_Tlacitka()
    End Sub

#End Region

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Yes
        Close()
    End Sub
End Class
