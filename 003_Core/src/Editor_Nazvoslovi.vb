' A form that works on names shown in two grids, which are loaded when it opens. Replace takes the
' first selected row of the second grid as the target and the selected rows of the first grid as
' names to replace. It passes them to an Editor_Nahrazení dialog and reloads the first grid when
' the dialog returns OK. The other routines use the shared mdCurrent.ADO connection to count
' products per name, delete names that have no products and mark names from
' SKLAD_CIS_Nazvy_Spravne as correct.
Imports ADODB
Imports System.Reflection
Imports System.Windows.Forms

Imports Core.CurrentConnection
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.UI

Public Class Editor_Nazvoslovi

    ''' <summary>
    ''' Both grids must be loaded here before Replace can read their selections.
    ''' </summary>
    Private Sub Editor_Nazvoslovi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AX_DF_Nazvy1.Nacist()

        AX_DF_Nazvy2.Nacist()
    End Sub

    Public Sub Replace()
        Try
            ' The target ID comes from the first selected row of the second grid; with nothing
            ' selected, Rows(0) throws and the Catch below reports it.
            Dim EditorForm As Editor_Nahrazení = New Editor_Nahrazení(CInt(AX_DF_Nazvy2.Grd.Selected.Rows(0).Cells("ID").Value))
            For i As Integer = 0 To AX_DF_Nazvy1.Grd.Selected.Rows.Count - 1
                ' Each selected row of the first grid becomes one list item, showing its name and
                ' carrying its ID in Tag.
                Dim Item As ListViewItem = EditorForm.Grd.Items.Add(AX_DF_Nazvy1.Grd.Selected.Rows(i).Cells("Nazev").Value)
                Item.Tag = AX_DF_Nazvy1.Grd.Selected.Rows(i).Cells("ID").Value
                ' The two placeholder subitems only create the columns, and the next lines
                ' overwrite them, so each item reads source name, blank, target name.
                Item.SubItems.Add("1")
                Item.SubItems.Add("2")
                Item.SubItems(1).Text = ""
                Item.SubItems(2).Text = AX_DF_Nazvy2.Grd.Selected.Rows(0).Cells("Nazev").Value

            Next
            ' The first grid is reloaded only on OK, so a cancelled dialog leaves it as it was.
            If EditorForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AX_DF_Nazvy1.Nacist()
            End If
        Catch ex As Exception
            ' Errors go to the private event list when the user's interface type is Events, and to
            ' a message box otherwise.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

            End If
        End Try
    End Sub
    ''' <summary>
    ''' Counts the SKLAD_Produkty rows that point to the given name ID, so a name used by three
    ''' products returns 3; an empty result returns 0.
    ''' </summary>
    Public Function TestNumHavesName(ByVal IDNazev As Integer) As Integer
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Rs.Open("SELECT COUNT(ID) as cid from SKLAD_Produkty where ID_Nazev=" & IDNazev, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Rs.EOF = False Then
            TestNumHavesName = Rs.Fields("cid").Value
        Else
            TestNumHavesName = 0
        End If
        Rs.Close()
        Rs = Nothing
    End Function

    Private Sub Editor_Nazvoslovi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.N
                    If e.Control Then
                        Replace()
                    End If
            End Select
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a name only when its Pocet_Produktu cell is 0, going by the values in the grid as
    ''' last loaded rather than a fresh count, and only after the user confirms.
    ''' </summary>
    Private Sub Mn_DeleteNazvyBezSpojeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Translator.LocalizedStringByKey("<LS:2676#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Dim Rs As ADODB.Recordset = New ADODB.Recordset
            For i As Integer = 0 To Me.AX_DF_Nazvy1.Grd.Rows.Count - 1
                If (Me.AX_DF_Nazvy1.Grd.Rows(i).Cells("Pocet_Produktu").Value = 0) Then
                    Rs.Open("DELETE SKLAD_CIS_Nazvy where ID=" & Me.AX_DF_Nazvy1.Grd.Rows(i).Cells("ID").Value, mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                End If

                ' Progress is reported for every row against the grid's row count, and DoEvents
                ' lets the form repaint during the loop.
                MainForm.GetNew.RaiseProgress(Me.AX_DF_Nazvy1.Grd.Rows.Count, i, Translator.LocalizedStringByKey("<LS:2678#>"))
                Application.DoEvents()
            Next
            Rs = Nothing
            Me.AX_DF_Nazvy1.Nacist()
            MsgBox(Translator.LocalizedStringByKey("<LS:2677#>"), 64)
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, MethodBase.GetCurrentMethod, False)
        End Try
        ' Runs after both success and error, so the progress display is always reset.
        MainForm.GetNew.RaiseProgress()
    End Sub

    Private Sub mn_Nahradit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Replace()
    End Sub

    Private Sub BtnNahradit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNahradit.Click
        Replace()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Walks every row of SKLAD_CIS_Nazvy_Spravne and passes each name to SetNazevSpravny;
    ''' appending "" turns a null Nazev into an empty string.
    ''' </summary>
    Public Sub CopyAndSetSPNazvy()
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        Rs.Open("SELECT * from SKLAD_CIS_Nazvy_Spravne ", mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Do While (Rs.EOF = False)
            SetNazevSpravny(Rs.Fields("Nazev").Value & "")
            MainForm.GetNew.RaiseProgress(Rs.RecordCount, Rs.AbsolutePosition, Translator.LocalizedStringByKey("<LS:2679#>"))
            Rs.MoveNext()
        Loop
        Rs.Close()
        Rs = Nothing
    End Sub
    Private Sub SetNazevSpravny(ByVal Nazev As String)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset
        ' Single quotes are doubled so that a name such as O'Neil stays inside the SQL literal.
        Rs.Open("SELECT * from SKLAD_CIS_Nazvy where Nazev = '" & Strings.Replace(Nazev, "'", "''") & "' ", mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' An existing name gets Je_Spravny set to 1 on its first matching row.
        If (Rs.EOF = False) Then
            Rs.Fields("Je_Spravny").Value = 1
            Rs.Update()
        Else
            Rs.Close()
            ' Otherwise the row is fetched by the ID that Database.NewID returns for
            ' SKLAD_CIS_Nazvy, and the name is written into it with fixed values for the other
            ' fields.
            Rs.Open("SELECT * from SKLAD_CIS_Nazvy where ID=" & Database.NewID("SKLAD_CIS_Nazvy"), mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Rs.Fields("Nazev").Value = Nazev
            Rs.Fields("Je_Spravny").Value = 1
            Rs.Fields("ID_Sortiment").Value = 22
            Rs.Fields("Popis").Value = ""
            Rs.Fields("ID_Import").Value = -1
            Rs.Update()
        End If
        Rs.Close()
        Rs = Nothing
    End Sub
End Class
