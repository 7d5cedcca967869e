''' <summary>
''' Loads one row of SKLAD_CIS_Sortimenty, chosen by the ID passed to the constructor, into the
''' form. It lets the user edit the row's name and its product group. Nacist fills the name box and
''' a combo of level-2 product groups. It preselects the row's stored group, or the parent ID in
''' add-new mode. Ulozit writes both values back to the same row, and OK calls it before closing.
''' Cancel in add-new mode deletes a record before closing.
''' </summary>
Public Class Add_Sortiment
    Private iID As Integer = -1
    Private iIDParent As Integer = -1
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDParent As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        iID = ID
        iIDParent = IDParent
        Me.AddNewMode = AddNewMode

        Call Nacist()
    End Sub

    Public Sub Nacist()

        Dim TempConn As New ADODB.Recordset

        TempConn.Open("SELECT * from SKLAD_CIS_Sortimenty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With TempConn
            ' If no row has this ID, the name stays blank and the group combo is never filled.
            If (Not .EOF) Then
                Me.TxtNazev.Text = Trim(.Fields("Nazev").Value & "")
                If Not AddNewMode Then
                    ' Concatenating with "" turns a null group into an empty string, which Val
                    ' reads as 0.
                    NacistProdPodSkupiny(Val(.Fields("ID_Skupina").Value & ""))
                Else
                    NacistProdPodSkupiny(iIDParent)    'vem si z produktové skupiny
                End If
            End If
            .Close()
        End With
        TempConn = Nothing

    End Sub

    Public Sub Ulozit()

        Dim TempConn As New ADODB.Recordset

        TempConn.Open("SELECT * from SKLAD_CIS_Sortimenty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With TempConn
            ' A missing row is skipped silently, so nothing is saved.
            If (Not .EOF) Then
                .Fields("Nazev").Value = Me.TxtNazev.Text
                ' Choosing the placeholder item writes -1 as the group ID.
                .Fields("ID_Skupina").Value = Me.CboPPodSkupina.SelectedItem.DataValue
                .Update()
            End If
            .Close()
        End With
        TempConn = Nothing

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Call Ulozit()

        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If AddNewMode Then
            ' The record to delete is taken from the form's Tag through Val, not from the stored
            ' ID.
            Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Sortimenty", Val(Me.Tag), False, "Opravdu odstranit vybraný záznam?")
        End If
        Me.Close()
    End Sub

    Private Sub NacistProdPodSkupiny(ByVal SelectedItem As Integer)
        ' The placeholder's value of -1 sits at index 0 and serves as the fallback selection
        ' below.
        Me.CboPPodSkupina.Items.Add(-1, Translator.LocalizedString(2788))

        Dim TempConn As New ADODB.Recordset
        TempConn.Open("SELECT * from SKLAD_CIS_Produktoveskupiny where ID_Level=2 order by Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        With TempConn

            While Not .EOF
                Me.CboPPodSkupina.Items.Add(.Fields("ID").Value, Trim(.Fields("Nazev").Value & ""))
                .MoveNext()
            End While
            .Close()
        End With

        '--- Select Item ---
        For i As Integer = 0 To Me.CboPPodSkupina.Items.Count - 1
            ' For example, passing 7 selects the first group whose ID is 7.
            If Me.CboPPodSkupina.Items.Item(i).DataValue = SelectedItem Then
                Me.CboPPodSkupina.SelectedIndex = i
                Exit Sub
            End If
        Next

        Me.CboPPodSkupina.SelectedIndex = 0
    End Sub
End Class
