' Shows the phone lines that are controlled by the configured PBX interface in a list and returns
' the one the user picks. The constructor loads the list at once, and toggling the checkbox
' reloads it with or without the filter on occupied lines. Each list item is keyed by the row ID,
' which OK or a double-click copies into IDLine before closing with DialogResult OK.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient

Public Class frmSlectPhoneLine

    ''' <summary>
    ''' Stays -1 when the dialog is cancelled or OK is pressed with nothing selected.
    ''' </summary>
    Dim iIDLine As Integer = -1
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()
    End Sub

    Public ReadOnly Property IDLine() As Integer
        Get
            Return iIDLine
        End Get
    End Property

    Private Sub Nacist()
        Dim cmd As SqlCommand = New SqlCommand
        Dim rd As SqlDataReader = Nothing
        Try
            lstLines.Items.Clear()

            Dim sFiltr As String = ""
            ' Only NexSpan and ThreeCX set a query; for any other interface type the command text
            ' stays empty, ExecuteReader throws, and the error is reported by the catch below.
            Select Case Setting.SettingForPBX.UsedPBXInterfaceType

                Case hardware.PBX.PBXInterfaceType.NexSpan
                    ' Unlike the ThreeCX query, NexSpan also requires Is_Active=1; with the
                    ' checkbox cleared, only lines with no current user (null or -1) are listed.
                    cmd.CommandText = "Select ID, Line_Name,Line_Num from NETCOM_PhoneLines with (nolock)  WHERE Is_Controled=1 AND Is_Active=1 AND  ExtensionType=1 AND PBXType=" & 2 & IIf(chkShowAllLine.Checked = False, " AND isnull(Current_UserID,-1)=-1 ", "")
                Case hardware.PBX.PBXInterfaceType.ThreeCX
                    cmd.CommandText = "Select ID, Line_Name,Line_Num from NETCOM_PhoneLines with (nolock)  WHERE Is_Controled=1 AND ExtensionType=1 AND PBXType=" & 3 & IIf(chkShowAllLine.Checked = False, " AND isnull(Current_UserID,-1)=-1 ", "")
            End Select

            cmd.Connection = NETCore.Database.Connection
            rd = cmd.ExecuteReader
            Do While rd.Read

                ' The key holds the row ID that OK and double-click read back; the item text shows
                ' the line number.
                Dim item As Infragistics.Win.UltraWinListView.UltraListViewItem = lstLines.Items.Add(Val(rd!id & ""), Trim(rd!Line_Num & ""))
                item.SubItems.Item("name").Value = Trim(rd!Line_Name & "")
            Loop
        Catch ex As Exception
            ' Events-interface users get the error as an event instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs even after an error, so the info label always matches the checkbox.
            SetTlacitka()
            NETCore.Database.Close(rd, cmd)
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstLines.SelectedItems.Count > 0 Then
            ' Turns the key stored at load time back into the numeric line ID.
            iIDLine = Val(lstLines.SelectedItems(0).Key & "")
        Else
            iIDLine = -1
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub SetTlacitka()
        Select Case chkShowAllLine.Checked
            Case False
                lblInfo.Text = "Aktuálně jsou zobrazené pouze nepřihlášené tel. linky"
            Case True
                lblInfo.Text = "Aktuálně jsou zobrazené všechny tel. linky"
        End Select
    End Sub

    Private Sub chkShowLoggedLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAllLine.CheckedChanged

        Nacist()

    End Sub

    Private Sub lstLines_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles lstLines.ItemDoubleClick

        ' Double-click acts like OK for the clicked item, even if it is not selected.
        iIDLine = Val(e.Item.Key)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
