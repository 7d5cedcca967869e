' Edits the DOPRAVA_Prevodnik row identified by iID, which ties together a transport service, a
' transport, a payment form and a payment method. The constructor stores the ID and calls Nacist,
' which reads the row and fills four combos. Each combo gets a -1 placeholder first and then
' selects the stored value, or index 0 if there is no match. When the dialog closes with OK,
' ValidateForm rejects any combo still at -1 and Ulozit writes the four selections back to the
' row. On any other close in add-new mode, the row is deleted.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Shared
Imports System.Data.OleDb
Imports ADODB

Namespace Setting.ActiveXControls.EditForms
Public Class Add_Vazba_DOP_UHR

#Region "Declarations"
    ''' <summary>
    ''' Row key used by load, save and delete, each of which appends it directly to its SQL text;
    ''' the constructor always overwrites the -1 default.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When true, closing with any result other than OK deletes the row with iID.
    ''' </summary>
    Private AddNewMode As Boolean = False
#End Region

#Region "Load"
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' Tento hovor je vyžadován Návrhářem formulářů Windows.
        InitializeComponent()

        iID = ID

        Me.AddNewMode = AddNewMode


        ' Must follow InitializeComponent, because it fills the combos, and follow the iID
        ' assignment, because it queries by that ID.
        Nacist()

        ' Přidat všechny inicializace po volání InitializeComponent().

    End Sub
#End Region


    Public Sub Nacist()

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open("SELECT * from DOPRAVA_Prevodnik WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)

        ' If no row has this ID, no combo is filled at all.
        If Not rs.EOF Then
            ' Appending "" turns a Null field into "", and Val("") gives 0. A null ID therefore
            ' matches only an item whose DataValue is 0; otherwise the combo falls back to index
            ' 0.
            NacistDopravniSluzby(Val(rs.Fields("ID_DopravniSluzba").Value & ""))
            NacistZpusobyPlatby(Val(rs.Fields("ID_ZpusobUhrady").Value & ""))
            NacistDopravy(Val(rs.Fields("ID_Doprava").Value & ""))
            NacistFormyUhrady(Val(rs.Fields("ID_FormaUhrady").Value & ""))
        End If

        rs.Close()

        rs = Nothing
    End Sub

    Private Sub NacistDopravniSluzby(ByVal ID As Integer)
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset

        ' Added before the database items so that it sits at index 0. The fallback selection then
        ' lands on it, and ValidateForm treats its -1 as "nothing chosen".
        CboDopravniSluzba.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2106#>"))

        rs.Open("SELECT * from DOPRAVA_CIS_SkupinyDoprav", CurrentConnection.mdCurrent.ADO, 2, 4)
        While Not rs.EOF
            CboDopravniSluzba.Items.Add(Val(rs.Fields("ID").Value & ""), Trim(rs.Fields("NazevDopravy").Value & ""))
            rs.MoveNext()
        End While

        rs.Close()

        rs = Nothing

        Dim i As Integer
        ' Linear search in which the first item whose DataValue equals ID wins. For example, with
        ' items -1, 3, 7 and ID = 7, index 2 is selected; with ID = 5, nothing matches and index 0
        ' is selected.
        For i = 0 To CboDopravniSluzba.Items.Count - 1
            If CboDopravniSluzba.Items(i).DataValue = ID Then
                CboDopravniSluzba.SelectedIndex = i
                Return
            End If
        Next

        CboDopravniSluzba.SelectedIndex = 0
    End Sub

    Private Sub NacistDopravy(ByVal ID As Integer)
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset

        ' Same placeholder scheme as the other combos, but with literal text instead of a
        ' localized key.
        CboDoprava.Items.Add(-1, "<není>")

        rs.Open("SELECT * from DOPRAVA_CIS_SeznamDoprav", CurrentConnection.mdCurrent.ADO, 2, 4)
        While Not rs.EOF
            CboDoprava.Items.Add(Val(rs.Fields("ID").Value & ""), Trim(rs.Fields("NazevDopravy").Value & ""))
            rs.MoveNext()
        End While

        rs.Close()

        rs = Nothing

        Dim i As Integer
        For i = 0 To CboDoprava.Items.Count - 1
            If CboDoprava.Items(i).DataValue = ID Then
                CboDoprava.SelectedIndex = i
                Return
            End If
        Next

        CboDoprava.SelectedIndex = 0
    End Sub
    Private Sub NacistFormyUhrady(ByVal ID As Integer)
        CboFormaUhrady.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2106#>"))

        ' These choices come from Core.Enums.FormyUhrady, not from the database, so they must match the
        ' values stored in ID_FormaUhrady.
        CboFormaUhrady.Items.Add(Core.Enums.FormyUhrady.Uhrada_Hotove, Translator.LocalizedStringByKey("<LS:2107#>"))
        CboFormaUhrady.Items.Add(Core.Enums.FormyUhrady.Uhrada_Prevodem, Translator.LocalizedStringByKey("<LS:2108#>"))

        Dim i As Integer
        For i = 0 To CboFormaUhrady.Items.Count - 1
            If CboFormaUhrady.Items(i).DataValue = ID Then
                CboFormaUhrady.SelectedIndex = i
                Return
            End If
        Next

        CboFormaUhrady.SelectedIndex = 0
    End Sub

    Private Sub NacistZpusobyPlatby(ByVal ID As Integer)
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset

        CboZpusobPlatby.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2106#>"))

        ' This combo is filled from the DOKLADY_CIS_FormyUhrady table but is read from and saved
        ' to ID_ZpusobUhrady. CboFormaUhrady is the one stored in ID_FormaUhrady.
        rs.Open("SELECT * from DOKLADY_CIS_FormyUhrady", CurrentConnection.mdCurrent.ADO, 2, 4)
        While Not rs.EOF
            CboZpusobPlatby.Items.Add(Val(rs.Fields("ID").Value & ""), Trim(rs.Fields("FormaUhrady").Value & ""))
            rs.MoveNext()
        End While

        rs.Close()

        rs = Nothing

        Dim i As Integer
        For i = 0 To CboZpusobPlatby.Items.Count - 1
            If CboZpusobPlatby.Items(i).DataValue = ID Then
                CboZpusobPlatby.SelectedIndex = i
                Return
            End If
        Next

        CboZpusobPlatby.SelectedIndex = 0
    End Sub

#Region "Save"
    Private Sub Ulozit()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The row is reopened by ID, so the four values are written only if it still exists.
        ' Update commits them in one step.
        rs.Open("SELECT * from DOPRAVA_Prevodnik WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)

        If Not rs.EOF Then
            rs.Fields("ID_DopravniSluzba").Value = CboDopravniSluzba.SelectedItem.DataValue
            rs.Fields("ID_ZpusobUhrady").Value = CboZpusobPlatby.SelectedItem.DataValue
            rs.Fields("ID_Doprava").Value = CboDoprava.SelectedItem.DataValue
            rs.Fields("ID_FormaUhrady").Value = CboFormaUhrady.SelectedItem.DataValue
            rs.Update()
        End If

        rs.Close()

        rs = Nothing
    End Sub
#End Region

    Private Function ValidateForm() As Boolean

        ' The checks run in a fixed order. The first combo still at -1 shows its message, receives
        ' focus and ends validation, so only one problem is reported per attempt.
        If CboDopravniSluzba.SelectedItem.DataValue = -1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2109#>"))
            CboDopravniSluzba.Focus()
            Return False
        End If

        If CboDoprava.SelectedItem.DataValue = -1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2110#>"))
            CboDoprava.Focus()
            Return False
        End If

        If CboFormaUhrady.SelectedItem.DataValue = -1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2111#>"))
            CboFormaUhrady.Focus()
            Return False
        End If

        If CboZpusobPlatby.SelectedItem.DataValue = -1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2112#>"))
            CboZpusobPlatby.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult already closes a modal form, so only a modeless one needs Close. In
        ' both cases, validation and saving happen in the Closing handler.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                If Me.ValidateForm Then
                    Me.Ulozit()
                Else
                    ' Cancelling the close keeps the dialog open for correction. Resetting
                    ' DialogResult to None means the next close is judged afresh.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' Covers Cancel and every other non-OK result, including closing the window
                ' without a button.
                If Me.AddNewMode Then Me.DeleteOnCancelNew()
        End Select
    End Sub

    Private Sub DeleteOnCancelNew()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The DELETE runs as soon as Open is called and returns no rows to read.
        rs.Open("DELETE FROM DOPRAVA_Prevodnik WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)

        rs = Nothing
    End Sub

End Class
End Namespace
