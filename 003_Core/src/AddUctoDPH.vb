' Edits one row of the UCTO_DPH table, picked by its ID, in a dialog. Each constructor stores the
' ID and the mode, then calls Nacist, which fills the combos, amounts, date and document from the
' row and locks the form if the row is flagged as locked. A change of breakdown in cboCleneni runs
' LoadRadkyPriznani, which rebuilds the return-line combo. Closing with OK validates and then
' saves through Ulozit, and any other close in add-new mode deletes the row. Ulozit only updates a
' row that already exists, so in add-new mode the row must be created before the form opens.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics

Public Class AddUctoDPH
    Private iID As Integer = -1
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Return line read from the row; LoadRadkyPriznani uses it to reselect the matching line, and
    ''' it stays 0 when no row was found.
    ''' </summary>
    Private RadekPriznani As Integer = 0

#Region "From Load and Save"

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' TÈn metoda je volan· pro Windows Form Designer.
        InitializeComponent()

        iID = ID
        Me.AddNewMode = AddNewMode

        ' Nacist runs first, so in add-new mode the current time replaces any date loaded from the
        ' row.
        Nacist()
        If Me.AddNewMode = True Then

            DT_Operace.Value = Now

        End If

    End Sub

    Public Sub New(ByVal ID As Integer, ByVal IDDoklad As Integer, ByVal AddNewMode As Boolean)

        ' TÈn metoda je volan· pro Windows Form Designer.
        InitializeComponent()

        iID = ID
        Me.AddNewMode = AddNewMode

        Nacist()
        If Me.AddNewMode = True Then

            DT_Operace.Value = Now
            ' In add-new mode the document passed in overrides the one Nacist loaded from the row.
            AX_Doklad1.IDDoklad = IDDoklad

        End If

    End Sub

    Private Sub Nacist()
        Try
            Dim mRs As New ADODB.Recordset

            mRs.Open("SELECT * FROM UCTO_DPH where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If mRs.EOF = False Then

                ' Stored values are concatenated with "" before Val, so a Null field reads as 0
                ' rather than failing.
                Ucto.DPH.UI.DefaultInstance.Seznam_DPHSazby2(CboSazba, Val(mRs.Fields("Sazba").Value & ""))

                Ucto.DPH.UI.DefaultInstance.Seznam_CleneniDPH(cboCleneni, CInt(Val(mRs.Fields("ID_Sazba").Value & "")))

                nmZaklad.Text = NETCore.Database.cSysnum(mRs.Fields("Zaklad").Value & "")
                nmDan.Text = NETCore.Database.cSysnum(mRs.Fields("Dan").Value & "")
                DT_Operace.Value = mRs.Fields("Datum").Value

                ' Kept in the field rather than applied here, because the return-line combo is
                ' only filled later by LoadRadkyPriznani.
                RadekPriznani = CInt(Val(mRs.Fields("ID_Radek").Value & ""))

                AX_Doklad1.IDDoklad = CInt(Val(mRs.Fields("ID_Doklad").Value & ""))

                ' A locked row disables OK and the edit panel, so the Closing handler cannot reach
                ' the save path with an OK result.
                If Val(mRs.Fields("Uzamceno").Value & "") = 1 Then

                    BtnOK.Enabled = False
                    Add_PolozkaDPH_Fill_Panel.Enabled = False
                    Me.InfoLabel1.InfoType = InfoLabel.InfoLabelType.INFO
                    Me.InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:470#>"), 0)

                Else

                    Add_PolozkaDPH_Fill_Panel.Enabled = True
                    BtnOK.Enabled = True

                End If

            End If

            mRs.Close()
            mRs = Nothing

            ' The currency label comes from the main business currency setting and is set even
            ' when no row matches the ID.
            LBlMena.Text = NETCore.Ciselniky.Ciselnik.GetItem(Setting.SettingForMenaKurz.HlavniObchodniMena, 2)

        Catch ex As Exception
            ' Errors are either logged as an event or shown in a message box, depending on the
            ' user's interface type; either way the form still opens.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so a failure here is raised to the Closing handler. It expects all three
    ''' combos to have a selected item.
    ''' </summary>
    Private Sub Ulozit()

        Dim mRs As New ADODB.Recordset
        mRs.Open("SELECT * FROM UCTO_DPH where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If mRs.EOF = False Then

            mRs.Fields("Sazba").Value = CboSazba.SelectedItem.DataValue

            mRs.Fields("ID_Sazba").Value = cboCleneni.SelectedItem.DataValue
            mRs.Fields("ID_Radek").Value = cboRadek.SelectedItem.DataValue

            mRs("Zaklad").Value = NETCore.Database.cSysnum(nmZaklad.Text)
            mRs("Dan").Value = NETCore.Database.cSysnum(nmDan.Text)

            mRs("Datum").Value = DT_Operace.Value

            mRs.Fields("ID_Doklad").Value = AX_Doklad1.IDDoklad

            ' Only rows created in add-new mode get ID_Zadani set to 2; rows being edited keep
            ' their stored value.
            If AddNewMode Then mRs.Fields("ID_Zadani").Value = 2 ' z·padov˝ doklad

            mRs.Update()

        End If

        mRs.Close()
        mRs = Nothing

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        ' On a modal form, setting DialogResult closes it by itself, and the Closing handler then
        ' validates and saves; Close is called only when the form is not modal.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()

    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes the row prepared for a new entry when that entry is abandoned.
    ''' </summary>
    Private Sub DeleteOnCancelNew()

        Dim mRs As New ADODB.Recordset

        mRs.Open("DELETE UCTO_DPH WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        mRs = Nothing

    End Sub
#End Region

#Region "From Validation"
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows its own message; a base
    ''' amount such as "0" gives 0 and is rejected.
    ''' </summary>
    Private Function ValidateForm() As Boolean

        If AX_Doklad1.IDDoklad < 1 Then

            MsgBox(Translator.LocalizedStringByKey("<LS:471#>"), MsgBoxStyle.Exclamation)
            Return False

        End If

        If DateTime.mdDateTime.IsDateTime(DT_Operace.Value) = False Then

            MsgBox(Translator.LocalizedStringByKey("<LS:472#>"), MsgBoxStyle.Exclamation)
            DT_Operace.Focus()
            Return False

        End If

        If NETCore.Database.cSysnum(Me.nmZaklad.Text) = 0 Then

            MsgBox(Translator.LocalizedStringByKey("<LS:473#>"), MsgBoxStyle.Exclamation)
            Return False

        End If

        Return True

    End Function
#End Region

#Region "From Event"
    Private Sub AddUctoLikvidace_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim result As System.Windows.Forms.DialogResult = Me.DialogResult

        ' Any result other than OK, including None from the window's close button, takes the Case
        ' Else branch.
        Select Case result
            Case Windows.Forms.DialogResult.OK

                If ValidateForm() = True Then

                    Ulozit()

                Else

                    ' Cancelling the close keeps the dialog open so the user can correct the
                    ' input.
                    e.Cancel = True

                End If

            Case Else

                If AddNewMode = True Then DeleteOnCancelNew()

        End Select

    End Sub

    Private Sub cboCleneni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCleneni.ValueChanged

        LoadRadkyPriznani()

    End Sub

    ''' <summary>
    ''' Reads the rate row for the selected breakdown. Its Vstup and Vystup flags choose the offered
    ''' lines: both set gives two items, one set gives that line only, and neither set or no row
    ''' gives a single placeholder with value -1.
    ''' </summary>
    Private Sub LoadRadkyPriznani()

        Try

            cboRadek.Items.Clear()

            Dim mRs As New ADODB.Recordset
            mRs.Open("SELECT * FROM UCTO_DPH_CIS_Sazby WHERE ID=" & cboCleneni.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

            If mRs.EOF = False Then

                If Val(mRs.Fields("Vstup").Value & "") = 1 And Val(mRs.Fields("Vystup").Value & "") = 1 Then

                    cboRadek.Items.Add(mRs.Fields("Vstup_Radek").Value, CStr(mRs.Fields("Vstup_Radek").Value))
                    cboRadek.Items.Add(mRs.Fields("Vystup_Radek").Value, CStr(mRs.Fields("Vystup_Radek").Value))

                ElseIf Val(mRs.Fields("Vstup").Value & "") = 1 And Val(mRs.Fields("Vystup").Value & "") = 0 Then

                    cboRadek.Items.Add(mRs.Fields("Vstup_Radek").Value, CStr(mRs.Fields("Vstup_Radek").Value))

                ElseIf Val(mRs.Fields("Vstup").Value & "") = 0 And Val(mRs.Fields("Vystup").Value & "") = 1 Then

                    cboRadek.Items.Add(mRs.Fields("Vystup_Radek").Value, CStr(mRs.Fields("Vystup_Radek").Value))

                Else

                    cboRadek.Items.Add(-1, Translator.LocalizedStringByKey("<LS:474#>"))

                End If

            Else

                cboRadek.Items.Add(-1, Translator.LocalizedStringByKey("<LS:474#>"))

            End If

            mRs.Close()
            mRs = Nothing

            ' Example: a new row has RadekPriznani 0, so no real line number matches, and the loop
            ' falls through to select the first item.
            For i As Integer = 0 To cboRadek.Items.Count - 1


                If cboRadek.Items(i).DataValue = RadekPriznani Then

                    cboRadek.SelectedIndex = i
                    Exit Sub

                End If

            Next

            cboRadek.SelectedIndex = 0
        Catch
            ' Any error, such as a missing breakdown selection, leaves just the -1 placeholder,
            ' selected.
            cboRadek.Items.Clear()
            cboRadek.Items.Add(-1, Translator.LocalizedStringByKey("<LS:474#>"))
            cboRadek.SelectedIndex = 0

        End Try
    End Sub

#End Region

End Class
