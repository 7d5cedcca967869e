''' <summary>
''' Edits one break record in DOCHAZKA_PracovniSmeny_CIS_Prestavky: its name, description, and a
''' duration in hours and minutes, linked to a shift. The constructor loads the row with the given
''' ID into the controls. OK checks the input, and the FormClosing handler then writes it back.
''' Saving only updates an existing row and never inserts one. In add-new mode, cancelling deletes
''' that row.
''' </summary>
Public Class Add_PracovniSmenaPrestavka
    Private iID As Integer = -1
    Private iIDSmena As Integer = -1
    ''' <summary>
    ''' When True, closing with Cancel deletes the row identified by iID.
    ''' </summary>
    Private iAddNewMode As Boolean = False


    Public Sub New(ByVal ID As Integer, ByVal IDSmena As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        iIDSmena = IDSmena
        iAddNewMode = AddNewMode
        Nacist()

    End Sub

    ''' <summary>
    ''' If no row matches, the controls keep their designer values. Null fields become an empty
    ''' string, and Val turns that into 0.
    ''' </summary>
    Private Sub Nacist()
        Dim oRs As New ADODB.Recordset
        oRs.Open("SELECT * from DOCHAZKA_PracovniSmeny_CIS_Prestavky WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not oRs.EOF Then
            txtNazev.Text = Trim(oRs.Fields("Nazev").Value & "")
            txtPopis.Text = Trim(oRs.Fields("Popis").Value & "")
            nm_H.Value = Val(oRs.Fields("Cas_H").Value & "")
            nm_M.Value = Val(oRs.Fields("Cas_M").Value & "")
        End If
        oRs.Close()
        oRs = Nothing
    End Sub

    ''' <summary>
    ''' Also writes ID_Smena, linking the break to the shift given to the constructor. If the row is
    ''' missing, nothing is saved.
    ''' </summary>
    Private Sub Ulozit()
        Dim oRs As New ADODB.Recordset
        oRs.Open("SELECT * from DOCHAZKA_PracovniSmeny_CIS_Prestavky WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not oRs.EOF Then
            oRs.Fields("Nazev").Value = txtNazev.Text
            oRs.Fields("Popis").Value = txtPopis.Text
            oRs.Fields("Cas_H").Value = nm_H.Value
            oRs.Fields("Cas_M").Value = nm_M.Value
            oRs.Fields("ID_Smena").Value = iIDSmena
            oRs.Update()
        End If
        oRs.Close()
        oRs = Nothing
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' For example, 0 h 0 min gives zero ticks and is rejected, while 0 h 30 min passes.
        Dim oDuration As New TimeSpan(nm_H.Value, nm_M.Value, 0)
        If Trim(txtNazev.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1143#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        If oDuration.Ticks = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1144#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The OK result makes FormClosing call Ulozit.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Add_PracovniSmenaPrestavka_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode Then
            Dim oRs As New ADODB.Recordset
            oRs.Open("DELETE DOCHAZKA_PracovniSmeny_CIS_Prestavky WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If
    End Sub

End Class
