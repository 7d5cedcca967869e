''' <summary>
''' Edits the name and parent of one second-level row in the product group table
''' SKLAD_CIS_Produktoveskupiny. The constructor stores the row ID, a proposed parent and the mode,
''' then Nacist reads the row and, only if it exists, fills the name and builds the parent list
''' through NacistProdSkupiny. OK saves the name, the chosen parent and level 2 back to the same row
''' through Ulozit. Cancel in add mode deletes the row whose ID is in the form's Tag before closing.
''' </summary>
Public Class Add_ProduktovaPodskupina
    Private iID As Integer = -1
    Private iIDParent As Integer = -1
    ''' <summary>
    ''' True when the row was created just for this dialog: the parent then comes from iIDParent,
    ''' and Cancel deletes the row.
    ''' </summary>
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDParent As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iIDParent = IDParent
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim mrs As New ADODB.Recordset
        mrs.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not mrs.EOF Then
            TxtNazev.Text = Trim(mrs("Nazev").Value & "")
            If Me.AddNewMode = False Then
                ' Editing keeps the stored parent; an empty ID_Parent becomes 0 through Val, and
                ' unless some group has ID 0, the first list entry is selected.
                NacistProdSkupiny(Val(mrs("ID_Parent").Value & ""))
            Else
                NacistProdSkupiny(iIDParent)
            End If
        End If
        mrs.Close()
        mrs = Nothing
    End Sub

    Private Sub Ulozit()
        Dim mrs As New ADODB.Recordset
        mrs.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not mrs.EOF Then
            mrs("Nazev").Value = Me.TxtNazev.Text
            ' Gets -1 when the placeholder entry is selected.
            mrs("ID_Parent").Value = Me.CboPSkupina.SelectedItem.DataValue
            mrs("ID_Level").Value = 2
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
            ' The ID to delete is read from the form's Tag, and Val turns an empty Tag into 0.
            Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Produktoveskupiny", Val(Me.Tag), False, "Opravdu odstranit vybraný záznam?")
        End If
        Me.Close()
    End Sub

    Private Sub NacistProdSkupiny(ByVal SelectedItem As Integer)
        Dim i As Integer
        ' The -1 entry always comes first, so a selection is always possible, and only level-1
        ' groups follow, so another subgroup can never be picked as parent.
        Me.CboPSkupina.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2778#>"))
        ''Načtení hlavnícj kategorií
        Dim mrs84 As New ADODB.Recordset
        mrs84.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID_Level=1 order by Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do Until mrs84.EOF
            Me.CboPSkupina.Items.Add(mrs84("ID").Value, Trim(mrs84("Nazev").Value & ""))
            mrs84.MoveNext()
        Loop
        mrs84.Close()
        mrs84 = Nothing
        For i = 0 To CboPSkupina.Items.Count - 1
            If Me.CboPSkupina.Items(i).DataValue = SelectedItem Then
                Me.CboPSkupina.SelectedIndex = i
                Exit Sub
            End If
        Next i
        ' A parent that is not in the list, such as 0 or a group no longer at level 1, falls back
        ' to the -1 entry.
        Me.CboPSkupina.SelectedIndex = 0
    End Sub
End Class
