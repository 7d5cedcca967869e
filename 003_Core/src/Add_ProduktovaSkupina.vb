''' <summary>
''' Edits the name of one top-level row in SKLAD_CIS_Produktoveskupiny. The constructor stores the
''' ID and mode and loads the name through Nacist. OK saves it through Ulozit, forcing ID_Parent to
''' -1 and ID_Level to 1. Cancel in add mode deletes that same row before closing.
''' </summary>
Public Class Add_ProduktovaSkupina
    Private iID As Integer = -1
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AddNewMode = AddNewMode
        iID = ID
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim mrs As New ADODB.Recordset
        mrs.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not mrs.EOF Then
            TxtNazev.Text = Trim(mrs("Nazev").Value & "")
        End If
        mrs.Close()
        mrs = Nothing
    End Sub

    Private Sub Ulozit()
        Dim mrs As New ADODB.Recordset
        mrs.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If no row has this ID, for example the default -1, nothing is written, and the form
        ' still closes.
        If Not mrs.EOF Then
            mrs("Nazev").Value = Me.TxtNazev.Text
            ' -1 is the same value as the placeholder entry in the subgroup form's parent list, so
            ' top-level rows never point to a parent.
            mrs("ID_Parent").Value = -1
            mrs("ID_Level").Value = 1
            mrs.Update()
        End If
        mrs.Close()
        mrs = Nothing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Call Ulozit()
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If AddNewMode Then
            ' Unlike the subgroup form, this deletes by iID itself, not by the Tag.
            Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Produktoveskupiny", iID, False, "Opravdu odstranit vybraný záznam?")
        End If
        Me.Close()
    End Sub

End Class
