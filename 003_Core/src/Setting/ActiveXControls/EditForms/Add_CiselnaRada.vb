' Edits one row of GLOBAL_CiselneRady, chosen by the numeric ID held in the form's Tag. Nacist
' copies the row into the controls and fills the centre combo through NacistStrediska; Ulozit
' writes the controls back, including the preview text that Nahled keeps current as prefix, suffix
' or digit count change. The OK button validates and sets DialogResult to OK before saving, so a
' failed save can reset it to None. The Closing handler cancels any close unless DialogResult is
' OK or Cancel. In AddNewMode, Storno deletes the row with the Tag ID.
Imports System.Data.SqlClient
Imports ADODB


Namespace Setting.ActiveXControls.EditForms
Public Class Add_CiselnaRada

    Public AddNewMode As Boolean = False

    Public Sub Nacist()
        Dim rs As Recordset = Nothing
        Try

            rs = New Recordset
            ' Val reads the leading number of Tag, so a non-numeric Tag gives 0, and the EOF
            ' branch handles a missing row.
            rs.Open("SELECT * from GLOBAL_CiselneRady where ID=" & Val(Me.Tag), CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                With rs
                    ' Appending an empty string turns a DBNull field into text before Trim, so
                    ' null columns load as blanks.
                    TxtNazev.Text = Trim(.Fields("Nazev").Value & "")
                    df.dg_DB_Seznam("GLOBAL_CiselneRady_Typy", Me.CboDruhDokladu, 1, Val(.Fields("ID_Typ").Value & ""), False, " ", True)
                    ' Passes the stored centre ID so the combo can select it, with the "none"
                    ' entry as fallback.
                    NacistStrediska(Val(.Fields("ID_Stredisko").Value & ""))
                    DT_Od.Value = .Fields("Datum_Od").Value
                    DT_Do.Value = .Fields("Datum_Do").Value
                    TxtPrefix.Text = Trim(.Fields("Prefix").Value & "")
                    Me.TxtSufix.Text = Trim(.Fields("Sufix").Value & "")
                    nm_PocetMist.Value = Val(.Fields("NCount").Value & "")
                    nmDalsiCislo.Value = Val(.Fields("ID_Aktual").Value & "")
                End With
            Else
                ' Close goes through the Closing handler, which cancels it while DialogResult is
                ' still None.
                MsgBox(Translator.LocalizedStringByKey("<LS:1068#>"), MsgBoxStyle.Exclamation)
                Me.Close()
            End If
            rs.Close()
            rs = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr("Chyba : " & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        Finally
            ' On the normal path rs is already Nothing; this closes a recordset left open when an
            ' exception skipped rs.Close.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
    End Sub
    Public Sub Ulozit()
        Dim rs As Recordset = Nothing
        Try

            rs = New Recordset
            rs.Open("SELECT * from GLOBAL_CiselneRady where ID=" & Val(Me.Tag), CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                With rs
                    .Fields("Nazev").Value = TxtNazev.Text
                    .Fields("ID_Typ").Value = CboDruhDokladu.SelectedItem.DataValue
                    .Fields("ID_Stredisko").Value = CBoStredisko.SelectedItem.DataValue
                    .Fields("Datum_Od").Value = DT_Od.Value
                    .Fields("Datum_Do").Value = DT_Do.Value
                    .Fields("Prefix").Value = TxtPrefix.Text
                    .Fields("Sufix").Value = TxtSufix.Text
                    .Fields("NCount").Value = nm_PocetMist.Value
                    .Fields("ID_Aktual").Value = nmDalsiCislo.Value
                    ' Stores the preview text built by Nahled, so it matches the prefix, digit
                    ' count and suffix being saved.
                    .Fields("Nahled").Value = Me.LblNahled.Text
                    .Update()
                End With
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:1068#>"), MsgBoxStyle.Exclamation)
                Me.Close()
            End If
            rs.Close()
            rs = Nothing
        Catch
            ' Resetting DialogResult tells BtnOK_Click that the save failed, so the dialog stays
            ' open.
            Me.DialogResult = Windows.Forms.DialogResult.None
            NETCore.UserInterface.UI.RaiseErr("Chyba : " & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        Finally
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then
                ' A pending edit is cancelled before closing, so partly assigned fields are
                ' discarded instead of saved.
                If rs.EditMode <> EditModeEnum.adEditNone Then rs.CancelUpdate()
                rs.Close()
            End If
        End Try
    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If LzeUlozit() = True Then
            ' Set before saving so that Ulozit's error handler can downgrade it to None.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Ulozit()
            ' A failed save has set DialogResult back to None; the dialog then stays open.
            If Me.DialogResult = Windows.Forms.DialogResult.OK Then Me.Close()
        End If
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If AddNewMode = True Then
            Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_CiselneRady", Val(Me.Tag), False, "Opravdu odstranit vybraný záznam?")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NacistStrediska(Optional ByVal SelectedID As Integer = 0)
        Dim sc As SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Me.CBoStredisko.Items.Clear()
        ' The -1 entry sits at index 0 and is what the fallback below selects when no centre
        ' matches.
        CBoStredisko.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1069#>"))

        sc = New SqlCommand("SELECT * from PROVOZOVNY_CIS_Strediska with (nolock) ", NETCore.Database.Connection)
        dr = sc.ExecuteReader

        Do While dr.Read
            ' Each item shows number and name, e.g. Number 5 and Nazev "Sklad" give "[5] - Sklad",
            ' and carries the ID as its value.
            CBoStredisko.Items.Add(Val(dr.Item("ID") & ""), "[" & Trim(dr.Item("Number") & "") & "] - " & Trim(dr.Item("Nazev") & ""))
        Loop

        NETCore.Database.Close(dr, sc)


        ' Linear search on DataValue; with the default SelectedID of 0 and no centre with ID 0,
        ' the loop finds nothing and index 0 is used.
        For i As Integer = 0 To CBoStredisko.Items.Count - 1
            If CBoStredisko.Items(i).DataValue = SelectedID Then
                CBoStredisko.SelectedIndex = i
                Exit Sub
            End If
        Next
        CBoStredisko.SelectedIndex = 0
    End Sub

    Private Sub Nahled()
        ' Previews the first number in the series: prefix, then 1 formatted by
        ' CoreOld.NUMERIC_FormatInt with the chosen digit count, then suffix.
        LblNahled.Text = TxtPrefix.Text & CoreOld.NUMERIC_FormatInt(1, nm_PocetMist.Value) & TxtSufix.Text
    End Sub

    Private Sub nm_PocetMist_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_PocetMist.ValueChanged
        Nahled()
    End Sub

    Private Sub TxtPrefix_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrefix.ValueChanged
        Nahled()
    End Sub

    Private Sub TxtSufix_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSufix.ValueChanged
        Nahled()
    End Sub
    Private Function LzeUlozit() As Boolean
        Try
            ' Or evaluates both tests; either date being empty blocks the save.
            If IsNothing(DT_Do.Value) = True Or IsNothing(DT_Od.Value) = True Then
                MsgBox(Translator.LocalizedStringByKey("<LS:1070#>"), MsgBoxStyle.Exclamation)
                Return False
            End If

            Return True
        Catch
            ' After reporting the error the function falls through and returns the Boolean default
            ' False, so BtnOK_Click does not save.
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:1071#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Function
    Private Sub Add_CiselnaRada_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' This also blocks the window's close box and any Close call made while DialogResult is
        ' None or another value.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK And Me.DialogResult <> Windows.Forms.DialogResult.Cancel Then e.Cancel = True
    End Sub
End Class
End Namespace
