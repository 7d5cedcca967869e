''' <summary>
''' Edits one row of DOCHAZKA_Terminal_Akce in a dialog; the row is chosen by the ID passed to the
''' constructor. The constructor loads the row into the controls, fills the rounding and
''' counter-action combos, and writes the legend text. The chosen action type sets the
''' counter-action label through SetTlacitka. Nothing is written until the form closes: an OK result
''' saves through Ulozit, and a Cancel result in add-new mode deletes the row. The form never
''' inserts, so add-new mode expects the row to exist already, and the read-only flag read at load
''' limits which columns the save writes.
''' </summary>
Public Class AddAkce

    ''' <summary>
    ''' Key of the edited row, set once in the constructor and used by the load, the save and the
    ''' cancel-time delete.
    ''' </summary>
    Private iID As Integer = -1
    Private iAddNewMode As Boolean = False
    ''' <summary>
    ''' Mirrors the row's Is_ReadOnly column as read by Nacist; Ulozit uses it to choose which
    ''' columns to write.
    ''' </summary>
    Private iISReadOnly As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        iAddNewMode = AddNewMode
        ' iID must be assigned before Nacist runs, because every query here filters on it.
        Nacist()
        FillLegenda()

    End Sub

    Private Sub Nacist()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from DOCHAZKA_Terminal_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When no row has this ID, the controls keep their designer defaults and both combos stay
        ' empty.
        If rst.EOF = False Then
            txtNazev.Text = Trim(rst("Nazev").Value & "")
            txtPopis.Text = Trim(rst("Popis").Value & "")
            ' Appending an empty string turns a NULL column into "" and Val("") gives 0, so a NULL
            ' Is_ReadOnly counts as editable; only the value 1 locks the form.
            If Val(rst("Is_ReadOnly").Value & "") = 1 Then
                txtNazev.Enabled = False
                txtPopis.Enabled = False
                UltraOptionSet1.Enabled = False
                lblNelzeEditovat.Visible = True
                iISReadOnly = True
                cboProtiAkce.Enabled = False
            Else
                txtNazev.Enabled = True
                txtPopis.Enabled = True
                UltraOptionSet1.Enabled = True
                lblNelzeEditovat.Visible = False
                iISReadOnly = False
                cboProtiAkce.Enabled = True
            End If
            UltraOptionSet1.Value = Val(rst("TypAkce").Value & "")
            FillComboZaokrouhleni(Val(rst("ID_TypZaokrouhleni").Value & ""))
            FillComboProtiAkce(Val(rst("ID_Protiakce").Value & ""))
            nm_Zaokrouhlit.Value = Val(rst("Zaokrouhleni_M").Value & "")

        End If
        rst.Close()
        rst = Nothing

        ' Brings the counter-action label into line with the loaded action type; it also runs when
        ' the row was not found.
        SetTlacitka()
    End Sub

    Private Sub FillComboZaokrouhleni(ByVal Selected As Integer)
        Dim i As Integer = 0
        cboZaokroujlit.Items.Clear()

        cboZaokroujlit.Items.Add(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Nezaokrouhlovat, Translator.LocalizedStringByKey("<LS:1173#>"))
        cboZaokroujlit.Items.Add(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Vzdydolu, Translator.LocalizedStringByKey("<LS:1174#>"))
        cboZaokroujlit.Items.Add(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.VzdyNahoru, Translator.LocalizedStringByKey("<LS:1175#>"))
        cboZaokroujlit.Items.Add(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaZacatekSmeny, Translator.LocalizedStringByKey("<LS:1176#>"))
        cboZaokroujlit.Items.Add(Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaKonecSmeny, Translator.LocalizedStringByKey("<LS:1177#>"))

        ' Walks the items in order, resetting to index 0 on each mismatch and stopping at the
        ' first match, so a value that matches no item leaves the first item added selected.
        For i = 0 To cboZaokroujlit.Items.Count - 1
            If cboZaokroujlit.Items(i).DataValue = Selected Then
                cboZaokroujlit.SelectedIndex = i
                Exit For
            Else
                cboZaokroujlit.SelectedIndex = 0
            End If
        Next

    End Sub

    Private Sub FillComboProtiAkce(ByVal Selected As Integer)
        Dim i As Integer = 0
        Dim rstDb As New ADODB.Recordset
        cboProtiAkce.Items.Clear()

        ' Lists every row of the table, including the one being edited.
        rstDb.Open("SELECT ID, Nazev  from DOCHAZKA_Terminal_Akce", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Added first so it sits at index 0, the fallback the loop below lands on when no ID
        ' matches. For example, a NULL ID_Protiakce reads as 0 and selects this entry unless some
        ' row has ID 0.
        cboProtiAkce.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1178#>"))

        While rstDb.EOF = False
            cboProtiAkce.Items.Add(Val(rstDb("ID").Value & ""), Trim(rstDb("Nazev").Value & ""))
            rstDb.MoveNext()
        End While
        rstDb.Close()
        rstDb = Nothing


        For i = 0 To cboProtiAkce.Items.Count - 1
            If cboProtiAkce.Items(i).DataValue = Selected Then
                cboProtiAkce.SelectedIndex = i
                Exit For
            Else
                cboProtiAkce.SelectedIndex = 0
            End If
        Next


    End Sub


    Private Sub Ulozit()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from DOCHAZKA_Terminal_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If rst.EOF = False Then


            ' A read-only action saves only its rounding type and minutes, matching the controls
            ' Nacist left enabled; name, description, type and counter-action stay untouched.
            If iISReadOnly = True Then
                ' Both fill methods always leave an item selected because their lists are never
                ' empty, so SelectedItem is set whenever Nacist found the row.
                rst("ID_TypZaokrouhleni").Value = cboZaokroujlit.SelectedItem.DataValue
                rst("Zaokrouhleni_M").Value = nm_Zaokrouhlit.Value
            Else
                rst("Nazev").Value = txtNazev.Text
                rst("Popis").Value = txtPopis.Text
                rst("ID_TypZaokrouhleni").Value = cboZaokroujlit.SelectedItem.DataValue
                rst("Zaokrouhleni_M").Value = nm_Zaokrouhlit.Value
                rst("TypAkce").Value = UltraOptionSet1.Value
                rst("ID_ProtiAkce").Value = cboProtiAkce.SelectedItem.DataValue
            End If
            ' Writes the changed fields back through the optimistic-lock cursor opened above; when
            ' the row is missing, nothing is written.
            rst.Update()
        End If

        rst.Close()
        rst = Nothing

    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' DialogResult is set before Close because the FormClosing handler chooses between saving
        ' and deleting from it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddAkce_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If
        ' Add-new mode edits a row that already exists under iID, so cancelling removes that row
        ' by ID.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode = True Then
            Dim rst As New ADODB.Recordset
            rst.Open("DELETE DOCHAZKA_Terminal_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
    End Sub

    Private Sub FillLegenda()
        Dim L As String = ""
        ' Builds the legend from four localized texts: a heading and a blank line, then three
        ' lines.
        L = Translator.LocalizedStringByKey("<LS:1179#>") & vbNewLine & vbNewLine
        L = L & Translator.LocalizedStringByKey("<LS:1180#>") & vbNewLine
        L = L & Translator.LocalizedStringByKey("<LS:1181#>") & vbNewLine
        L = L & Translator.LocalizedStringByKey("<LS:1182#>")
        txtLegenda.Text = L
    End Sub

    ''' <summary>
    ''' Empty; all loading happens in the constructor.
    ''' </summary>
    Private Sub AddAkce_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cboZaokroujlit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZaokroujlit.ValueChanged
        ' The two shift-boundary modes, ZaokrouhlitNaKonecSmeny and ZaokrouhlitNaZacatekSmeny,
        ' disable the minutes field and every other mode enables it. Ulozit still saves the
        ' minutes value while the field is disabled.
        If cboZaokroujlit.SelectedItem.DataValue = Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaKonecSmeny Or _
            cboZaokroujlit.SelectedItem.DataValue = Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaZacatekSmeny Then
            nm_Zaokrouhlit.Enabled = False
        Else
            nm_Zaokrouhlit.Enabled = True
        End If
    End Sub

    Private Sub UltraOptionSet1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraOptionSet1.ValueChanged
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
        Dim Prichod As String = ""
        Dim Odchod As String = ""

        Prichod = Translator.LocalizedStringByKey("<LS:1183#>")
        Odchod = Translator.LocalizedStringByKey("<LS:1184#>")

        ' PocatekPracovniDoby, ZacatekPrestavky, OpusteniPracovisteVPracovniDobe and
        ' PrichodNaPracovisteMimoPracovniDobu show the first text, and their four counterparts
        ' show the second. A value outside these eight cases leaves the label as it was.
        Select Case CInt(UltraOptionSet1.Value)
            Case Core.Dochazka.Enums.DochazkaTypAkce.PocatekPracovniDoby ' "Začátek pracovní doby"
                lblProtiAkceText.Text = Prichod
            Case Core.Dochazka.Enums.DochazkaTypAkce.KonecPracovniDoby 'Konec pracovní doby"
                lblProtiAkceText.Text = Odchod
            Case Core.Dochazka.Enums.DochazkaTypAkce.ZacatekPrestavky '"Začátek přestávky"
                lblProtiAkceText.Text = Prichod
            Case Core.Dochazka.Enums.DochazkaTypAkce.KonecPrestavky '"Konec přestávky"
                lblProtiAkceText.Text = Odchod
            Case Core.Dochazka.Enums.DochazkaTypAkce.OpusteniPracovisteVPracovniDobe 'Opuštění pracoviště v pracovní době"
                lblProtiAkceText.Text = Prichod
            Case Core.Dochazka.Enums.DochazkaTypAkce.NavratNaPracovisteVPracovniDobe 'Návrat na pracoviště v pracovní době "
                lblProtiAkceText.Text = Odchod
            Case Core.Dochazka.Enums.DochazkaTypAkce.PrichodNaPracovisteMimoPracovniDobu '"Příchod na pracoviště mimo pracovní dobu"
                lblProtiAkceText.Text = Prichod
            Case Core.Dochazka.Enums.DochazkaTypAkce.OdchodzPracovisteMimoPracovniDobu ' "Odchod z pracoviště mimo pracovní dobu "
                lblProtiAkceText.Text = Odchod
        End Select
    End Sub
End Class
