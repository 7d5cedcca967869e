' Edits one existing row of SKLAD_CIS_Sortimenty_Umisteni, which places a sortiment in a warehouse
' with an order number (Poradi) and a floor (ID_Patro). The constructor stores the keys, then
' Nacist fills the warehouse, sortiment and floor combos and the order box from that row. When the
' dialog closes with OK, the Closing handler runs ValidateForm, which may renumber or delete other
' rows, and then Ulozit writes the combo and box values back to the row. In add-new mode, a close
' without OK deletes the row. Nacist and Ulozit do nothing when no row has the ID.
Imports Core.NETCore
Imports Core.NETCore.TranslateManager
Imports Core.NETCore.UserInterface
Imports Core.CurrentConnection
Public Class AddSortimentUmisteni

    ''' <summary>
    ''' Primary key of the row being edited; every query on the placement table filters on it,
    ''' either to read or write it or to exclude it with ID&lt;&gt;.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDSortiment As Integer = -1
    Private iIDSklad As Integer = -1
    ''' <summary>
    ''' In add-new mode, Nacist preselects the warehouse and sortiment passed to the constructor,
    ''' the order number is filled in automatically, a duplicate placement is reported, and a non-OK
    ''' close deletes the row.
    ''' </summary>
    Private AddNewMode As Boolean = False

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal ID As Integer, ByVal IDSortiment As Integer, ByVal IDSklad As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These fields must be set before Nacist runs, because Nacist reads all of them.
        iID = ID
        iIDSortiment = IDSortiment
        iIDSklad = IDSklad
        Me.AddNewMode = AddNewMode

        Nacist()

    End Sub

#End Region

    Public Sub Nacist()
        Try
            Dim rec As ADODB.Recordset = New ADODB.Recordset()
            rec.Open("SELECT * from SKLAD_CIS_Sortimenty_Umisteni WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rec.EOF Then
                ' Only the combo preselection depends on the mode; the floor and the order number
                ' are always taken from the stored row.
                If AddNewMode Then
                    NacistSklady(iIDSklad)
                    NacistSortimenty(iIDSortiment)
                Else
                    ' Appending "" turns a database Null into an empty string, and Val gives 0 for
                    ' it. An ID of 0 matches no loaded item unless a row has that ID, so the
                    ' "Žádný" entry is selected.
                    NacistSklady(Val(rec.Fields("ID_Sklad").Value & ""))
                    NacistSortimenty(Val(rec.Fields("ID_Sortiment").Value & ""))
                End If


                MdCore.df.CISELNIK_GetCiselnik(33309, CboPatro, 1, Val(rec.Fields("ID_Patro").Value & ""), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)

                ' This runs after NacistSklady, so it replaces any order number that
                ' CboSklad_ValueChanged computed while the warehouse combo was being filled.
                nmPoradi.Text() = Val(rec.Fields("Poradi").Value & "")


            End If
            rec.Close()
            rec = Nothing
            SetTlacitka()
        Catch
            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    Private Function GetMaxPoradi(ByVal IDSklad As Integer) As Integer

        Dim rec As ADODB.Recordset = New ADODB.Recordset()
        ' HAVING keeps only the group of the given warehouse. A warehouse with no rows yields no
        ' record and gives 1. If the highest stored Poradi is 7, the result is 8.
        rec.Open("SELECT Max(Poradi) as MaxPoradi FROM SKLAD_CIS_Sortimenty_Umisteni GROUP BY ID_Sklad HAVING ID_Sklad=" & IDSklad, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rec.EOF Then
            GetMaxPoradi = Val(rec.Fields("MaxPoradi").Value & "") + 1
        Else
            GetMaxPoradi = 1
        End If
        rec.Close()
        rec = Nothing

    End Function

    Private Sub Ulozit()

        Dim rec As ADODB.Recordset = New ADODB.Recordset()
        rec.Open("SELECT * from SKLAD_CIS_Sortimenty_Umisteni WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rec.EOF Then

            ' If the user left "Žádný" selected, -1 is written as the key.
            rec.Fields("ID_Sklad").Value = CboSklad.SelectedItem.DataValue
            rec.Fields("ID_Sortiment").Value = CboSortiment.SelectedItem.DataValue


            ' Val reads the leading number of the text, so non-numeric text is stored as 0.
            rec.Fields("Poradi").Value = Val(nmPoradi.Text)
            rec.Fields("ID_Patro").Value = CboPatro.SelectedItem.DataValue
            rec.Update()
        End If
        rec.Close()
        rec = Nothing
    End Sub

    Private Sub NacistSortimenty(ByVal ID As Integer)
        Dim i As Integer

        CboSortiment.Items.Clear()
        ' The "Žádný" entry with value -1 sits at index 0, which the fallback selection below
        ' relies on.
        CboSortiment.Items.Add(-1, Translator.Translate("Žádný"))

        Dim rec As ADODB.Recordset = New ADODB.Recordset()
        rec.Open("SELECT * FROM SKLAD_CIS_Sortimenty ORDER BY Nazev ", mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rec.EOF
            CboSortiment.Items.Add(rec.Fields("ID").Value, Trim(rec.Fields("Nazev").Value & ""))
            rec.MoveNext()
        End While
        rec.Close()
        rec = Nothing

        ' The search compares IDs, not positions: if ID 15 is at index 4 in name order, index 4 is
        ' selected.
        For i = 0 To CboSortiment.Items.Count - 1
            ' If no item matches, the "Žádný" entry is selected, as in NacistSklady.
            If CboSortiment.Items(i).DataValue = ID Then
                CboSortiment.SelectedIndex = i
                Exit Sub
            End If
        Next i
        CboSortiment.SelectedIndex = 0

    End Sub

    Private Sub NacistSklady(ByVal ID As Integer)
        Dim i As Integer

        CboSklad.Items.Clear()
        CboSklad.Items.Add(-1, Translator.Translate("Žádný"))

        Dim rec As ADODB.Recordset = New ADODB.Recordset()
        rec.Open("SELECT * FROM PROVOZOVNY_CIS_Sklady ORDER BY Number ", mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rec.EOF
            ' Display text is "Number - Name", and the list is sorted by Number.
            CboSklad.Items.Add(rec.Fields("ID").Value, Trim(rec.Fields("Number").Value & " - " & rec.Fields("Name").Value & ""))
            rec.MoveNext()
        End While
        rec.Close()
        rec = Nothing

        For i = 0 To CboSklad.Items.Count - 1
            If CboSklad.Items(i).DataValue = ID Then
                CboSklad.SelectedIndex = i
                Exit Sub
            End If
        Next i
        CboSklad.SelectedIndex = 0
    End Sub

    Private Function ValidateForm() As Boolean
        Dim rec As New ADODB.Recordset
        Const cmsg As String = "Pozor! Sortiment na stejném podlaží na stejné poradové číslo." & vbCrLf _
        & "Vybráno žluté políčko tohoto sortimentu." & vbCrLf _
        & "Chcete posunout pořadové čísla dolů ?"

        ' The first check looks for another row in the same warehouse that already has the chosen
        ' order number.
        rec.Open("SELECT * FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID_Sklad=" & CboSklad.SelectedItem.DataValue & " AND ID<>" & iID & " AND Poradi=" & Val(nmPoradi.Text & ""), mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rec.EOF Then
            Dim Odpoved As MsgBoxResult = MsgBox(cmsg, MsgBoxStyle.YesNoCancel)
            rec.Close()
            Select Case Odpoved
                Case MsgBoxResult.Yes
                    ' Every row of the warehouse with Poradi at or above the chosen value moves up
                    ' by one, which frees the slot: rows 3 and 4 become 4 and 5. If this row is
                    ' among them, Ulozit later overwrites its Poradi with the box value.
                    PosunoutPoradi(CboSklad.SelectedItem.DataValue, Val(nmPoradi.Text))
                    MsgBox("Sortiment vložen před " & Val(nmPoradi.Text) & " " & ".")
                    ' On Yes the function returns here, so the duplicate-sortiment check below is
                    ' skipped.
                    Return True
                Case MsgBoxResult.No
                    Return False
                Case MsgBoxResult.Cancel
                    Return False
            End Select
        End If
        rec.Close()
        ' The second check finds other placements of the same sortiment in the same warehouse. It
        ' only takes effect in add-new mode.
        rec.Open("SELECT * FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID_Sklad=" & CboSklad.SelectedItem.DataValue & " AND ID_Sortiment=" & CboSortiment.SelectedItem.DataValue & " AND ID<>" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rec.EOF And AddNewMode = True Then
            Dim Odpoved As MsgBoxResult = MsgBox("Sortiment " & " " & CboSortiment.SelectedItem.DisplayText & " již je umístěn na sklad " & " " & CboSklad.SelectedItem.DisplayText & " " & Translator.Translate(" Chcete umístění odstranit ? ") & vbCrLf, MsgBoxStyle.YesNoCancel)
            rec.Close()
            Select Case Odpoved
                Case MsgBoxResult.Yes
                    ' The query keeps the row being edited and removes all other placements of
                    ' this sortiment in the warehouse.
                    Dim cmd As New SqlClient.SqlCommand("DELETE FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID_Sklad=@IDSklad AND ID_Sortiment=@IDSortiment AND ID<>@ID", Database.Connection)
                    cmd.Parameters.AddWithValue("@IDSklad", CboSklad.SelectedItem.DataValue)
                    cmd.Parameters.AddWithValue("@IDSortiment", CboSortiment.SelectedItem.DataValue)
                    cmd.Parameters.AddWithValue("@ID", iID)
                    cmd.ExecuteNonQuery() : Database.Close(cmd)
                    Return True
                Case MsgBoxResult.No
                    Return False
                Case MsgBoxResult.Cancel
                    Return False
            End Select
        End If
        rec.Close()
        rec = Nothing
        Return True
    End Function

    Private Sub PosunoutPoradi(ByVal IDSklad As Integer, ByVal Poradi As Integer)
        Dim rec As New ADODB.Recordset
        ' The UPDATE runs through Recordset.Open on the ADO connection, and no records are
        ' returned.
        rec.Open("UPDATE SKLAD_CIS_Sortimenty_Umisteni SET Poradi=Poradi+1 WHERE ID_Sklad=" & IDSklad & " AND Poradi>=" & Poradi, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rec = Nothing
    End Sub


    Private Sub BtnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub BtnStorno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnStorno.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' The Closing event fires for the OK and Storno buttons as well as any other close, so
    ''' validation and saving happen here and not in the button handlers.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() = True Then
                    Ulozit()
                Else
                    ' Resetting DialogResult and cancelling the close keeps the dialog open so the
                    ' user can correct the values.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' Any result other than OK counts as a cancel. In add-new mode, this removes the
                ' row.
                If AddNewMode Then DeleteOnCancelNew()
        End Select

    End Sub

    Private Sub DeleteOnCancelNew()

        Dim rec As ADODB.Recordset = New ADODB.Recordset()
        rec.Open("DELETE FROM SKLAD_CIS_Sortimenty_Umisteni WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rec = Nothing

    End Sub

    Private Sub SetTlacitka()
    End Sub


    Private Sub CboSklad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSklad.ValueChanged
        ' The order number is filled in only while it is still 0, so a value the user typed is not
        ' overwritten. Errors are reported through UI.RaiseErr and do not stop the selection
        ' change.
        If AddNewMode And Val(nmPoradi.Text) = 0 Then
            Try
                nmPoradi.Value = GetMaxPoradi(CboSklad.SelectedItem.DataValue)
            Catch
                UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
            End Try
        End If
    End Sub
End Class
