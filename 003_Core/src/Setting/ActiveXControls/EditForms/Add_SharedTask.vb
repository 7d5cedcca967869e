' Edits one existing row of GLOBAL_Tasks, a scheduled task that recurs daily, weekly, monthly or
' yearly, and then raises a refresh flag. The constructor loads the row into the controls through
' Nacist, which also fills the task and weekday combos. The recurrence radio buttons drive
' SetTlacitka, so only the inputs of the chosen recurrence are enabled. Changes are committed only
' in the Closing handler: an OK result runs Ulozit and SaveRefresh, and any other result in
' AddNewMode deletes the row. The form only updates or deletes; the row must already exist under
' iID.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports uxp_in = Infragistics.Win

Namespace Setting.ActiveXControls.EditForms
Public Class Add_SharedTask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Primary key of the edited GLOBAL_Tasks row, concatenated directly into the SELECT and DELETE
    ''' statements.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, closing with any result other than OK deletes row iID.
    ''' </summary>
    Private AddNewMode As Boolean = False ' Neni v New modu

    ''' <summary>
    ''' InitializeComponent must run before Nacist, because Nacist writes straight into the designer
    ''' controls.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        Me.iID = ID
        Me.AddNewMode = AddNewMode

        Call Nacist()

    End Sub

    Private Sub Nacist()
        Dim rsZaznam As ADODB.Recordset = New ADODB.Recordset
        rsZaznam.Open("SELECT * from GLOBAL_Tasks where ID=" & iID, _
                       CurrentConnection.mdCurrent.ADO, _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)

        ' With no matching row, neither combo is filled and every control keeps its designer
        ' value.
        If rsZaznam.EOF = False Then
            ' Passing -1 matches no weekday, so the combo falls back to index 0 (value 1); only
            ' weekly tasks rebuild it below with their stored day.
            Call NacistDynVTydnu(-1)
            ' Appending "" turns a DBNull into an empty string, and Val("") is 0, so a null
            ' ID_Ukol matches no task and the placeholder is selected.
            Call NacistSeznamUkolu(CInt(Val(rsZaznam.Fields("ID_Ukol").Value & "")))
            ' ID_Typ 1 to 4 means daily, weekly, monthly and yearly, matching the values Ulozit
            ' writes; any other value leaves radios and time fields as designed.
            Select Case Val(rsZaznam.Fields("ID_Typ").Value & "")
                Case 1
                    ' Setting Checked raises CheckedChanged, which runs SetTlacitka and enables
                    ' this group's inputs.
                    Me.Opt_Denne.Checked = True
                    Me.nm_Den_H.Value = Val(rsZaznam.Fields("Hodina").Value & "")
                    Me.nm_Den_M.Value = Val(rsZaznam.Fields("Minuta").Value & "")
                Case 2
                    Me.Opt_Tydne.Checked = True
                    Me.nm_Tyden_H.Value = Val(rsZaznam.Fields("Hodina").Value & "")
                    Me.nm_Tyden_M.Value = Val(rsZaznam.Fields("Minuta").Value & "")
                    ' The second call clears and rebuilds the weekday list; a stored DenTydne of 3
                    ' selects index 2.
                    Call NacistDynVTydnu(CInt(Val(rsZaznam.Fields("DenTydne").Value & "")))
                Case 3
                    Me.Opt_Mesicne.Checked = True
                    Me.nm_Mesic_H.Value = Val(rsZaznam.Fields("Hodina").Value & "")
                    Me.nm_Mesic_M.Value = Val(rsZaznam.Fields("Minuta").Value & "")
                    Me.nm_Mesic_Den.Value = Val(rsZaznam.Fields("Den").Value & "")
                Case 4
                    Me.Opt_Rocne.Checked = True
                    nm_Rok_H.Value = Val(rsZaznam.Fields("Hodina").Value & "")
                    nm_Rok_M.Value = Val(rsZaznam.Fields("Minuta").Value & "")
                    nm_Rok_Den.Value = Val(rsZaznam.Fields("Den").Value & "")
                    nm_Rok_Mesic.Value = Val(rsZaznam.Fields("Mesic").Value & "")
            End Select

            ' Only a stored 1 counts as active; 0, null or any other number leaves the box
            ' unchecked.
            If Val(rsZaznam.Fields("Active").Value & "") = 1 Then
                ChkActive.Checked = True
            Else
                ChkActive.Checked = False
            End If

            ' Params is trimmed on load but saved back exactly as typed.
            TxtParametry.Text = Trim(rsZaznam.Fields("Params").Value & "")

        End If
        rsZaznam.Close()
        rsZaznam = Nothing
    End Sub

    ''' <summary>
    ''' Puts a placeholder with value -1 first, then every task sorted by Nazev, and selects the
    ''' entry whose value equals IDUkol. The list is not cleared first, so it relies on being called
    ''' once per form.
    ''' </summary>
    Private Sub NacistSeznamUkolu(ByVal IDUkol As Integer)
        Dim rsZaznam As ADODB.Recordset = New ADODB.Recordset
        Dim i As Integer
        rsZaznam.Open("SELECT * from GLOBAL_TaskList order by Nazev ", _
                        CurrentConnection.mdCurrent.ADO, _
                        ADODB.CursorTypeEnum.adOpenDynamic, _
                        ADODB.LockTypeEnum.adLockOptimistic)
        CboUkol.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1581#>"))
        While rsZaznam.EOF = False
            CboUkol.Items.Add(rsZaznam.Fields("ID").Value, rsZaznam.Fields("Nazev").Value & "")
            rsZaznam.MoveNext()
        End While
        rsZaznam.Close()
        rsZaznam = Nothing

        For i = 0 To CboUkol.Items.Count - 1
            ' DataValue is an Object, so this comparison is resolved at run time against the
            ' Integer ID.
            If CboUkol.Items(i).DataValue = IDUkol Then
                CboUkol.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' No match, including a zero from a null ID_Ukol, selects the placeholder.
        CboUkol.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sets Val to 1 on every row of GLOBAL_Tasks_Refresh; the statement runs as soon as Open
    ''' executes and returns no rows.
    ''' </summary>
    Private Sub SaveRefresh()
        Dim rsZaznam As ADODB.Recordset = New ADODB.Recordset
        rsZaznam.Open("UPDATE GLOBAL_Tasks_Refresh SET Val=1", _
                       CurrentConnection.mdCurrent.ADO, _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)
        rsZaznam = Nothing
    End Sub

    ''' <summary>
    ''' Values 1 to 7 use the same scale GetDayIndexInWeek returns; Den of -1 or anything outside 1
    ''' to 7 selects the first entry.
    ''' </summary>
    Private Sub NacistDynVTydnu(ByVal Den As Integer)
        Dim i As Integer
        CboDnyVTydnu.Items.Clear()
        CboDnyVTydnu.Items.Add(1, Translator.LocalizedStringByKey("<LS:1582#>"))
        CboDnyVTydnu.Items.Add(2, Translator.LocalizedStringByKey("<LS:1583#>"))
        CboDnyVTydnu.Items.Add(3, Translator.LocalizedStringByKey("<LS:1584#>"))
        CboDnyVTydnu.Items.Add(4, Translator.LocalizedStringByKey("<LS:1585#>"))
        CboDnyVTydnu.Items.Add(5, Translator.LocalizedStringByKey("<LS:1586#>"))
        CboDnyVTydnu.Items.Add(6, Translator.LocalizedStringByKey("<LS:1587#>"))
        CboDnyVTydnu.Items.Add(7, Translator.LocalizedStringByKey("<LS:1588#>"))

        For i = 0 To CboDnyVTydnu.Items.Count - 1
            If CboDnyVTydnu.Items(i).DataValue = Den Then
                CboDnyVTydnu.SelectedIndex = i
                Exit Sub
            End If
        Next
        CboDnyVTydnu.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Writes only the fields of the checked recurrence, so fields of the other types keep their
    ''' stored values; switching weekly to daily leaves DenTydne in the row.
    ''' </summary>
    Public Sub Ulozit()
        Dim rsZaznam As ADODB.Recordset = New ADODB.Recordset
        rsZaznam.Open("SELECT * from GLOBAL_Tasks where ID=" & iID, _
                       CurrentConnection.mdCurrent.ADO, _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)

        If rsZaznam.EOF = False Then
            ' A placeholder selection stores -1 as the task ID.
            rsZaznam.Fields("ID_Ukol").Value = CboUkol.SelectedItem.DataValue

            ' If no radio is checked, ID_Typ and the time fields stay unchanged.
            If Opt_Denne.Checked = True Then
                rsZaznam.Fields("ID_Typ").Value = 1
                rsZaznam.Fields("Hodina").Value = nm_Den_H.Value
                rsZaznam.Fields("Minuta").Value = nm_Den_M.Value

            ElseIf Opt_Tydne.Checked = True Then
                rsZaznam.Fields("ID_Typ").Value = 2
                rsZaznam.Fields("Hodina").Value = nm_Tyden_H.Value
                rsZaznam.Fields("Minuta").Value = nm_Tyden_M.Value
                rsZaznam.Fields("DenTydne").Value = CboDnyVTydnu.SelectedItem.DataValue

            ElseIf Opt_Mesicne.Checked = True Then
                rsZaznam.Fields("ID_Typ").Value = 3
                rsZaznam.Fields("Hodina").Value = nm_Mesic_H.Value
                rsZaznam.Fields("Minuta").Value = nm_Mesic_M.Value
                rsZaznam.Fields("Den").Value = nm_Mesic_Den.Value

            ElseIf Opt_Rocne.Checked = True Then
                rsZaznam.Fields("ID_Typ").Value = 4
                rsZaznam.Fields("Hodina").Value = nm_Rok_H.Value
                rsZaznam.Fields("Minuta").Value = nm_Rok_M.Value
                rsZaznam.Fields("Den").Value = nm_Rok_Den.Value
                rsZaznam.Fields("Mesic").Value = nm_Rok_Mesic.Value
            End If

            If ChkActive.Checked = True Then
                rsZaznam.Fields("Active").Value = 1
            Else
                rsZaznam.Fields("Active").Value = 0
            End If
            rsZaznam.Fields("Params").Value = TxtParametry.Text

            ' Update commits the edited fields under the optimistic lock chosen in Open.
            rsZaznam.Update()
        End If
        rsZaznam.Close()
        rsZaznam = Nothing
        ' The refresh flag is raised even when no row matched iID and nothing was written.
        SaveRefresh()
    End Sub

    ''' <summary>
    ''' Enables exactly one group of time inputs, the one matching the checked radio, and disables
    ''' the rest; with no radio checked, the Enabled states are left as they were.
    ''' </summary>
    Private Sub SetTlacitka()
        If Opt_Denne.Checked = True Then
            nm_Den_H.Enabled = True
            nm_Den_M.Enabled = True
            nm_Tyden_H.Enabled = False
            nm_Tyden_M.Enabled = False
            CboDnyVTydnu.Enabled = False
            nm_Mesic_H.Enabled = False
            nm_Mesic_M.Enabled = False
            nm_Mesic_Den.Enabled = False
            nm_Rok_H.Enabled = False
            nm_Rok_M.Enabled = False
            nm_Rok_Den.Enabled = False
            nm_Rok_Mesic.Enabled = False

        ElseIf Opt_Tydne.Checked = True Then
            nm_Den_H.Enabled = False
            nm_Den_M.Enabled = False
            nm_Tyden_H.Enabled = True
            nm_Tyden_M.Enabled = True
            CboDnyVTydnu.Enabled = True
            nm_Mesic_H.Enabled = False
            nm_Mesic_M.Enabled = False
            nm_Mesic_Den.Enabled = False
            nm_Rok_H.Enabled = False
            nm_Rok_M.Enabled = False
            nm_Rok_Den.Enabled = False
            nm_Rok_Mesic.Enabled = False

        ElseIf Opt_Mesicne.Checked = True Then
            nm_Den_H.Enabled = False
            nm_Den_M.Enabled = False
            nm_Tyden_H.Enabled = False
            nm_Tyden_M.Enabled = False
            CboDnyVTydnu.Enabled = False
            nm_Mesic_H.Enabled = True
            nm_Mesic_M.Enabled = True
            nm_Mesic_Den.Enabled = True
            nm_Rok_H.Enabled = False
            nm_Rok_M.Enabled = False
            nm_Rok_Den.Enabled = False
            nm_Rok_Mesic.Enabled = False

        ElseIf Opt_Rocne.Checked = True Then
            nm_Den_H.Enabled = False
            nm_Den_M.Enabled = False
            nm_Tyden_H.Enabled = False
            nm_Tyden_M.Enabled = False
            CboDnyVTydnu.Enabled = False
            nm_Mesic_H.Enabled = False
            nm_Mesic_M.Enabled = False
            nm_Mesic_Den.Enabled = False
            nm_Rok_H.Enabled = True
            nm_Rok_M.Enabled = True
            nm_Rok_Den.Enabled = True
            nm_Rok_Mesic.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the radio being cleared and the one being set; SetTlacitka
    ''' recomputes from the current state, so the double call gives the same result.
    ''' </summary>
    Private Sub Opt_Denne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Denne.CheckedChanged
        Call SetTlacitka()
    End Sub

    Private Sub Opt_Tydne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Tydne.CheckedChanged
        Call SetTlacitka()
    End Sub

    Private Sub Opt_Mesicne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Mesicne.CheckedChanged
        Call SetTlacitka()
    End Sub

    Private Sub Opt_Rocne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Rocne.CheckedChanged
        Call SetTlacitka()
    End Sub

    ''' <summary>
    ''' On a modal form, setting DialogResult closes it; a non-modal form is closed explicitly.
    ''' Either way the Closing handler does the save.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    ''' <summary>
    ''' The Cancel result sends Closing down its delete path when AddNewMode is set.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Checked by the Closing handler before saving; a False return would cancel the close and skip
    ''' Ulozit.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Removes row iID with a DELETE statement that runs when Open executes; only called for a form
    ''' opened in AddNewMode.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim rsZaznam As ADODB.Recordset = New ADODB.Recordset
        rsZaznam.Open("DELETE GLOBAL_Tasks where ID=" & iID, _
                       CurrentConnection.mdCurrent.ADO, _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)

        rsZaznam = Nothing
    End Sub

    ''' <summary>
    ''' Every way of closing passes through here, so this is where the dialog result becomes a save
    ''' or a delete. Case Else also covers None, for example closing a non-modal form from its title
    ''' bar, which deletes a new row.
    ''' </summary>
    Private Sub AddUkol_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK

                If ValidateForm() = True Then
                    Call Ulozit()
                Else
                    e.Cancel = True
                End If

            Case Else
                If AddNewMode = True Then
                    DeleteOnCancelNew()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Maps .NET's Sunday-first DayOfWeek (Sunday = 0) to a Monday-first scale: Monday gives 1 and
    ''' Sunday gives 7. Case Else returns -1, the same value Nacist uses for no day.
    ''' </summary>
    Private Function GetDayIndexInWeek(ByVal Datum As Global.System.DateTime) As Integer
        Select Case Datum.DayOfWeek
            Case DayOfWeek.Monday
                Return 1
            Case DayOfWeek.Tuesday
                Return 2
            Case DayOfWeek.Wednesday
                Return 3
            Case DayOfWeek.Thursday
                Return 4
            Case DayOfWeek.Friday
                Return 5
            Case DayOfWeek.Saturday
                Return 6
            Case DayOfWeek.Sunday
                Return 7
            Case Else
                Return -1
        End Select
    End Function

End Class
End Namespace
