' Edits one row of MAJETEK_CIS_OdpisoveSkupiny, chosen by ID, in a modal dialog. The constructor
' loads the row's text, length, rate and coefficient columns into the controls. The buttons only
' set DialogResult and close the form. All database writes happen in FormClosing: OK writes the
' control values back to the same row, and Cancel in add-new mode deletes that row.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Public Class AddOdpisoveSkupiny
    ''' <summary>
    ''' Starts at -1, but the constructor always replaces it with the caller's ID before any query
    ''' runs.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iAddNewMode As Boolean

    Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        iID = ID
        iAddNewMode = AddNewMode

        ' Runs after InitializeComponent because it writes into the controls, which must already
        ' exist.
        Nacist()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Nacist()
        Dim rs_Odpisy As New ADODB.Recordset
        rs_Odpisy.Open("SELECT * from MAJETEK_CIS_OdpisoveSkupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' If no row has this ID, the controls keep their designer defaults.
        If rs_Odpisy.EOF = False Then
            ' Appending "" turns a DBNull into an empty string before Trim, Val or cSysnum see it.
            ' For example, a null DelkaOdpisu becomes "" and Val gives 0.
            txtNazev.Text = Trim(rs_Odpisy.Fields("Popis").Value & "")
            nmDelka.Value = Val(rs_Odpisy.Fields("DelkaOdpisu").Value & "")
            nmSazbaPrvniRok.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("SazbaPrvniRok").Value & "")
            nmSazbaDalsiRok.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("SazbaDalsiRok").Value & "")
            nmSazbaZvysenaCena.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("SazbaZvysenaVstupniCena").Value & "")

            nmKoefPrvniRok.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("KoefPrvniRok").Value & "")
            nmKoefDalsiRok.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("KoefDalsiRok").Value & "")
            nmKoefZvysenaCena.Value = Core.NETCore.Database.cSysnum(rs_Odpisy.Fields("KoefZvysenaVstupniCena").Value & "")

            txtPoznamka.Text = Trim(rs_Odpisy.Fields("Poznamka").Value & "")
        End If
        rs_Odpisy.Close()
        rs_Odpisy = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rs_Odpisy As New ADODB.Recordset
        ' An optimistic lock is used instead of read-only so the fields can be assigned and Update
        ' can write them.
        rs_Odpisy.Open("SELECT * from MAJETEK_CIS_OdpisoveSkupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Saving only updates an existing row. If the ID is not found, nothing is inserted and the
        ' edits are lost.
        If rs_Odpisy.EOF = False Then
            rs_Odpisy.Fields("Popis").Value = txtNazev.Value
            rs_Odpisy.Fields("Poznamka").Value = Trim(txtPoznamka.Text)
            rs_Odpisy.Fields("DelkaOdpisu").Value = nmDelka.Value
            rs_Odpisy.Fields("SazbaPrvniRok").Value = nmSazbaPrvniRok.Value
            rs_Odpisy.Fields("SazbaDalsiRok").Value = nmSazbaDalsiRok.Value
            rs_Odpisy.Fields("SazbaZvysenaVstupniCena").Value = nmSazbaZvysenaCena.Value

            rs_Odpisy.Fields("KoefPrvniRok").Value = nmKoefPrvniRok.Value
            rs_Odpisy.Fields("KoefDalsiRok").Value = nmKoefDalsiRok.Value
            rs_Odpisy.Fields("KoefZvysenaVstupniCena").Value = nmKoefZvysenaCena.Value
            rs_Odpisy.Update()

        End If
        rs_Odpisy.Close()
        rs_Odpisy = Nothing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddOdpisoveSkupiny_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Because saving happens here, any close that ends with OK saves, not just a click on
        ' BtnOK.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If

        ' In add-new mode, cancelling removes the row for iID, so an abandoned addition leaves
        ' nothing in the table.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode Then
            Dim rsDelete As New ADODB.Recordset
            ' Recordset.Open is used here only to run the DELETE statement.
            rsDelete.Open("DELETE MAJETEK_CIS_OdpisoveSkupiny  WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
    End Sub
End Class
