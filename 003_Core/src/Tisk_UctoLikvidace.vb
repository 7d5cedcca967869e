''' <summary>
''' A dialog that prints or previews the liquidation sheet for one accounting document. The
''' constructor stores the document ID and link type, sets the extended-print box and then fills the
''' report list for print group 51 and the printer list. Print and the preview handler each build
''' the same record-selection filter from the document ID, the link type, the extended flag and the
''' current user's ID. They then pass that filter to the printing layer together with the chosen
''' report and printer. Picking another report reloads its stored copy count and printer.
''' </summary>
Public Class Tisk_UctoLikvidace

    ''' <summary>
    ''' Passed to GetList_AvailableDocs, so only reports in this group appear in CboDokument.
    ''' </summary>
    Public Const PrintGroup As Integer = 51

    ''' <summary>
    ''' Stays -1 until the constructor sets it; both filters use it as the liquidation header ID and
    ''' as the item document ID.
    ''' </summary>
    Private iIDPrvDoklad As Integer = -1
    Private iIDTypVazby As Ucto.Enums.TypVazbyDeniku = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad

    Public Sub New(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Ucto.Enums.TypVazbyDeniku, ByVal ExtendedPrint As Boolean)
        Call InitializeComponent()
        iIDPrvDoklad = IDPrvDoklad
        iIDTypVazby = IDTypVazby
        ChkRozsirena.Checked = ExtendedPrint
        ' Runs after InitializeComponent because it fills the combos that InitializeComponent
        ' creates.
        Call Nacist()
    End Sub

    Private Sub Nacist()

        Printing.UI.GetList_AvailableDocs(PrintGroup, CboDokument, -1)

        Try
            ' If no report is selected or it has no stored setting, the exception falls through to
            ' the Catch, which lists printers with no preselection.
            Printing.UI.GetList_Printers(CboTiskarna, Setting.SettingForPrint.DocumentSetting(CboDokument.SelectedItem.DataValue).Printer)
        Catch
            Printing.UI.GetList_Printers(CboTiskarna, "")
        End Try
    End Sub

    Public Sub Print()

        Dim SQLCmd As String = ""
        Dim StrVazba As String = ""

        ' Only the offset link also matches ID_Zapocet, e.g. ID 42 gives "({...ID_Doklad}=42 OR
        ' {...ID_Zapocet}=42) "; the other three links give "{...ID_Doklad}=42".
        Select Case iIDTypVazby
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                StrVazba = "({v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad & " OR {v_UCTO_LikvidaceDokladu_Polozky.ID_Zapocet}=" & iIDPrvDoklad & ") "
        End Select


        ' Unchecked keeps only items flagged TisknoutvZakladniLikvidaci = 1, while extended prints
        ' every item; both variants are limited to the logged-in user's row.
        If ChkRozsirena.Checked = False Then
            SQLCmd = "{v_UCTO_LikvidaceDokladu.ID} = " & iIDPrvDoklad _
                & " and " & StrVazba _
                & " and {v_UCTO_LikvidaceDokladu_Polozky.TisknoutvZakladniLikvidaci} =1" _
                & " and {v_UZIVATELE_Jmeno.ID} = " & CurrentConnection.mdCurrent.User.ID & " "
        Else
            SQLCmd = "{v_UCTO_LikvidaceDokladu.ID} = " & iIDPrvDoklad _
                & " and " & StrVazba _
                & " and {v_UZIVATELE_Jmeno.ID} = " & CurrentConnection.mdCurrent.User.ID & " "

        End If

        ' The printer is passed as the item's DataValue and the copy count comes from nm_Kopie,
        ' whereas the preview passes the printer's DisplayText.
        Printing.Print.PrintByServerSetting(CboDokument.SelectedItem.DataValue, "Likvidační list dokladu", SQLCmd, "", "", "", "", _
                                CurrentConnection.mdCurrent.User.UserName, CboTiskarna.SelectedItem.DataValue, nm_Kopie.Value, "", "", Enums.PrinterUseTCPServer.uDefault)


    End Sub
    Private Sub BtnTisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTisk.Click
        Try
            ' Any error from building the filter or printing is shown to the user, and the dialog
            ' stays open.
            Call Print()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub
    Private Sub CboDokument_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CboDokument.EditorButtonClick
        If e.Button.Key = "Set" Then
            ' The "Set" editor button opens the settings of the currently selected report.
            Printing.UI.EditReportSeting(CboDokument.SelectedItem.DataValue)
        End If
    End Sub

    Private Sub CboDokument_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDokument.ValueChanged
        Try
            ' Loads the stored copies and printer for the newly chosen report; a missing setting
            ' is reported through RaiseErr instead of being thrown.
            With Setting.SettingForPrint.DocumentSetting(CboDokument.SelectedItem.DataValue)
                nm_Kopie.Value = .Copies
                Call Set_Printer(.Printer)
            End With
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub
    ''' <summary>
    ''' Selects the first printer whose display text equals the name; if none matches, the current
    ''' selection is left unchanged.
    ''' </summary>
    Private Sub Set_Printer(ByVal Printer As String)
        For i As Integer = 0 To CboTiskarna.Items.Count - 1
            If CboTiskarna.Items(i).DisplayText = Printer Then
                CboTiskarna.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

#Region "Nahled"
    Private Sub BtnNahled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNahled.Click
        Try
            Dim SQLCmd As String = ""
            Dim StrVazba As String = ""

            ' Must stay identical to the filter in Print so that the preview shows the same
            ' records that get printed.
            Select Case iIDTypVazby
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                    StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                    StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                    StrVazba = "{v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                    StrVazba = "({v_UCTO_LikvidaceDokladu_Polozky.ID_Doklad}=" & iIDPrvDoklad & " OR {v_UCTO_LikvidaceDokladu_Polozky.ID_Zapocet}=" & iIDPrvDoklad & ") "
            End Select

            If ChkRozsirena.Checked = False Then
                SQLCmd = "{v_UCTO_LikvidaceDokladu.ID} = " & iIDPrvDoklad _
                    & " and " & StrVazba _
                    & " and {v_UCTO_LikvidaceDokladu_Polozky.TisknoutvZakladniLikvidaci} =1" _
                    & " and {v_UZIVATELE_Jmeno.ID} = " & CurrentConnection.mdCurrent.User.ID & " "
            Else
                SQLCmd = "{v_UCTO_LikvidaceDokladu.ID} = " & iIDPrvDoklad _
                    & " and " & StrVazba _
                    & " and {v_UZIVATELE_Jmeno.ID} = " & CurrentConnection.mdCurrent.User.ID & " "

            End If


            ' Printing.Enums.QryType.Cislo is passed along with the filter; the printer is passed
            ' by its display text.
            Printing.Print.NahledTisk(CboDokument.SelectedItem.DataValue, SQLCmd, "", "", "", "", CboTiskarna.SelectedItem.DisplayText, Printing.Enums.QryType.Cislo, "Náhled tisku - Likvidační list dokladu")

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub
#End Region

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Sets Cancel so that a caller using ShowDialog can tell nothing was printed.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
