''' <summary>
''' Edits one row of UCTO_DPH_CIS_Sazby, selected by the ID given to the constructor. The
''' constructor loads the row's name, rate and input/output flags with their line numbers into the
''' controls. Closing with OK writes them back. Both steps reopen the row by ID through the shared
''' ADO connection and skip all work if no row matches. In add-new mode, cancelling deletes that row
''' by ID through RecordControl, so a row opened as a new entry is removed again.
''' </summary>
Public Class AddDPHCleneni

    Private iID As Integer = -1
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' Tento kod je vyžadován návrhářem Windows Forms.
        InitializeComponent()

        ' Přidejte jakýkoli kód inicializace po volání funkce InitializeComponent().
        Me.AddNewMode = AddNewMode
        iID = ID
        ' Loading must follow InitializeComponent because it fills controls that only exist after
        ' that call.
        Me.Nacist()
    End Sub

    Private Sub Nacist()
        Dim obj As New ADODB.Recordset
        obj.Open("SELECT * from UCTO_DPH_CIS_Sazby where ID=" & iID, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not obj.EOF Then
            TxtNazev.Text = Trim(obj.Fields("Nazev").Value & "")
            TxtCislo.Text = Trim(obj.Fields("Sazba").Value & "")
            ' A flag of 1 ticks the box and shows its line number; any other value leaves the box
            ' and line text at their designer defaults.
            If Val(obj.Fields("Vstup").Value & "") = 1 Then
                chkDPHVstup.Checked = True
                txtRadekVstup.Text = Val(obj.Fields("Vstup_Radek").Value & "")
            End If
            If Val(obj.Fields("Vystup").Value & "") = 1 Then
                chkDPHVystup.Checked = True
                TxtRadekVystup.Text = Val(obj.Fields("Vystup_Radek").Value & "")
            End If
        End If
        obj.Close()
        obj = Nothing
    End Sub

    Private Sub Ulozit()
        Dim obj As New ADODB.Recordset
        obj.Open("SELECT * from UCTO_DPH_CIS_Sazby where ID=" & iID, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not obj.EOF Then
            obj.Fields("Nazev").Value = TxtNazev.Text
            obj.Fields("Sazba").Value = TxtCislo.Text
            ' Val reads leading digits only, so a line text of "12a" is stored as 12 and empty
            ' text as 0.
            If chkDPHVstup.Checked = True Then
                obj.Fields("Vstup").Value = 1
                obj.Fields("Vstup_Radek").Value = Val(txtRadekVstup.Text & "")
            Else
                obj.Fields("Vstup").Value = 0
                obj.Fields("Vstup_Radek").Value = -1
            End If
            If chkDPHVystup.Checked = True Then
                obj.Fields("Vystup").Value = 1
                obj.Fields("Vystup_Radek").Value = Val(TxtRadekVystup.Text & "")
            Else
                obj.Fields("Vystup").Value = 0
                obj.Fields("Vystup_Radek").Value = -1
            End If
            obj.Update()
        End If
        obj.Close()
        obj = Nothing
    End Sub

    ''' <summary>
    ''' Only OK saves and only Cancel in add-new mode deletes; any other DialogResult closes without
    ''' touching the row.
    ''' </summary>
    Private Sub Add_Sklad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Call Ulozit()
        End If

        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            If AddNewMode Then
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("UCTO_DPH_CIS_Sazby", iID, False, "Opravdu odstranit vybraný záznam?")
            End If
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
