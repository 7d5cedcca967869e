' Copies the rows of one payroll group into another: pay components from MZDY_CIS_Skupiny_Polozky
' and, separately, evaluation parameters from MZDY_CIS_Skupiny_Hodnoceni. The constructor fixes
' the destination group and lists the other groups as possible sources. OK validates the choices
' and closes the form. The FormClosing handler then runs the chosen copies, only when DialogResult
' is OK, so Cancel or a failed validation copies nothing.
Namespace Setting.ActiveXControls.EditForms
Public Class copyMzdaSkupina
    ''' <summary>
    ''' Destination group ID, set once in the constructor; every DELETE and every copied row's
    ''' ID_Skupina uses it.
    ''' </summary>
    Private iIDSkupina_Destination As Integer = -1

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If Not ValidateForm() Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
    ''' <summary>
    ''' Copies each pay component row of the selected source group into the destination group. If
    ''' optOdstranit is not checked, the destination's existing rows stay, so repeating the copy
    ''' adds the rows again.
    ''' </summary>
    Private Sub Copy_Slozky()
        Dim oOriginRs As New ADODB.Recordset
        Dim oDestRS As New ADODB.Recordset

        ' The DELETE runs through the same recordset object, which is opened again just below for
        ' the source rows.
        If optOdstranit.Checked Then
            'Vymazani vsech slozek mzdy, ktere jsou u skupiny jiz vytvoreny
            oOriginRs.Open("DELETE MZDY_CIS_Skupiny_Polozky " & _
                            "WHERE ID_Skupina=" & iIDSkupina_Destination, _
                        Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

        oOriginRs.Open("SELECT * FROM MZDY_CIS_Skupiny_Polozky WHERE ID_Skupina=" & cboOrigin.SelectedItem.DataValue, _
                       Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Example: source group 5 with three rows and destination 7 gives three new rows, each
        ' with its own NewID value and ID_Skupina = 7.
        While Not oOriginRs.EOF
            ' The target row is found by a freshly obtained ID; if no row with that ID is found,
            ' this source row is skipped without any message.
            oDestRS.Open("SELECT * FROM MZDY_CIS_Skupiny_Polozky WHERE ID=" & Core.NETCore.Database.NewID("MZDY_CIS_Skupiny_Polozky"), _
                                   Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            'Zaklada se jen jeden zaznam pro jednu skupinu, za tento je povazovano prvni
            If Not oDestRS.EOF Then
                For Each fld As ADODB.Field In oOriginRs.Fields
                    'Krome pole s ID, ktere ma vlastni neuvolnovane ID
                    If fld.Name <> "ID" Then
                        oDestRS.Fields(fld.Name).Value = oOriginRs.Fields(fld.Name).Value
                    End If
                Next fld
                ' Set after the field loop, so it overrides the source group's ID_Skupina that the
                ' loop copied.
                oDestRS.Fields("ID_Skupina").Value = iIDSkupina_Destination
                oDestRS.Update()
            End If
            oDestRS.Close()
            oOriginRs.MoveNext()
        End While
        oOriginRs.Close()
        oOriginRs = Nothing
        oDestRS = Nothing
    End Sub
    ''' <summary>
    ''' Same algorithm as Copy_Slozky, applied to the evaluation parameter table.
    ''' </summary>
    Private Sub Copy_Parametry()
        Dim oOriginRs As New ADODB.Recordset
        Dim oDestRS As New ADODB.Recordset

        If optOdstranit.Checked Then
            'Vymazani vsech Parametru Hodnoceni, ktere jsou u skupiny jiz vytvoreny
            oOriginRs.Open("DELETE MZDY_CIS_Skupiny_Hodnoceni " & _
                            "WHERE ID_Skupina=" & iIDSkupina_Destination, _
                        Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

        oOriginRs.Open("SELECT * FROM MZDY_CIS_Skupiny_Hodnoceni WHERE ID_Skupina=" & cboOrigin.SelectedItem.DataValue, _
                       Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not oOriginRs.EOF
            oDestRS.Open("SELECT * FROM MZDY_CIS_Skupiny_Hodnoceni WHERE ID=" & Core.NETCore.Database.NewID("MZDY_CIS_Skupiny_Hodnoceni"), _
                                   Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            'Zaklada se jen jeden zaznam pro jednu skupinu, za tento je povazovano prvni
            If Not oDestRS.EOF Then
                For Each fld As ADODB.Field In oOriginRs.Fields
                    'Krome pole s ID, ktere ma vlastni neuvolnovane ID
                    If fld.Name <> "ID" Then
                        oDestRS.Fields(fld.Name).Value = oOriginRs.Fields(fld.Name).Value
                    End If
                Next fld
                oDestRS.Fields("ID_Skupina").Value = iIDSkupina_Destination
                oDestRS.Update()
            End If
            oDestRS.Close()
            oOriginRs.MoveNext()
        End While
        oOriginRs.Close()
        oOriginRs = Nothing
        oDestRS = Nothing
    End Sub
    ''' <summary>
    ''' Returns False after showing one message; only the first failing check is reported.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        ' -1 is the placeholder item added by the constructor when there is no other group to copy
        ' from.
        If cboOrigin.SelectedItem.DataValue = -1 Then
            MsgBox("Není vybrána skupina, ze které chcete kopírovat.", vbExclamation)
            ValidateForm = False
        Else
            If chkParametryHodnoceni.Checked = False And chkSlozkyMzdy.Checked = False Then
                MsgBox("Není nic ke kopírování.", vbExclamation)
                ValidateForm = False
            End If
        End If
    End Function
    Private Sub copyMzdaSkupina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim iResult As Windows.Forms.DialogResult = DialogResult
        Select Case iResult
            Case Windows.Forms.DialogResult.OK
                ' Pay components are copied before parameters; each copy runs only if its checkbox
                ' is ticked, and ValidateForm requires at least one.
                If chkSlozkyMzdy.Checked Then Copy_Slozky()
                If chkParametryHodnoceni.Checked Then Copy_Parametry()
        End Select
    End Sub

    Public Sub New(ByVal IDSkupina As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim rs As New ADODB.Recordset

        iIDSkupina_Destination = IDSkupina
        ' The destination group is excluded, so a group can never be copied onto itself.
        rs.Open("SELECT * FROM MZDY_CIS_Skupiny WHERE ID<>" & iIDSkupina_Destination, _
                Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rs.EOF
            Me.cboOrigin.Items.Add(rs.Fields("ID").Value, _
                                    Trim(rs.Fields("Nazev").Value & ""))
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing
        ' The placeholder keeps the combo from being empty, so selecting index 0 below cannot
        ' fail.
        If Me.cboOrigin.Items.Count = 0 Then
            Me.cboOrigin.Items.Add(-1, "<není žádná skupina ze které lze kopírovat>")
        End If
        Me.cboOrigin.SelectedIndex = 0
    End Sub
End Class
End Namespace
