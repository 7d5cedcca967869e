''' <summary>
''' Lets the user merge one node of a three-level product structure (Skupina, Podskupina, Sortiment)
''' into another node at the same level, then removes the original in favour of that target. The
''' constructor stores the node ID and level and calls Nacist. Nacist shows the node's current path
''' and fills and enables only the combo boxes that level needs. ValueChanged handlers cascade a new
''' choice down one level, but only after Nacist has set Loaded. Pressing OK closes the form, and
''' FormClosing runs ValidateForm and then Ulozit, cancelling the close when validation fails.
''' </summary>
Public Class frmMergeStructureGroup
    ''' <summary>
    ''' The node being merged away, read as a Sortiment, Podskupina or Skupina ID according to
    ''' iLevel; ValidateForm and Ulozit both compare the resolved target ID against it.
    ''' </summary>
    Private iIDToMerge As Integer = -1
    Private iIDToReplace As Integer = -1
    ''' <summary>
    ''' With _unknown, or any value without a branch, Nacist fills nothing, ValidateForm returns
    ''' True and Ulozit does nothing, so OK simply closes the form.
    ''' </summary>
    Private iLevel As NETCore.Produkty.Enums.UrovenSkladu = NETCore.Produkty.Enums.UrovenSkladu._unknown

    ''' <summary>
    ''' Stays False while Nacist fills the combo boxes, so any ValueChanged raised during loading is
    ''' ignored and cannot reload a lower list and drop its preselected entry.
    ''' </summary>
    Private Loaded As Boolean = False

    Public Sub New(ByVal IDToMerge As Integer, _
                   ByVal IDToReplace As Integer, _
                   ByVal Level As NETCore.Produkty.Enums.UrovenSkladu)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        iIDToMerge = IDToMerge
        iIDToReplace = IDToReplace
        iLevel = Level

        ' Must run after InitializeComponent and after the fields are set, because it reads iLevel
        ' and iIDToMerge and writes to the designer's controls.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim iIDSortiment As Integer
        Dim iIDSkupina As Integer
        Dim iIDPodskupina As Integer

        Dim IDSkupina As Integer

        Select Case iLevel
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                iIDSortiment = iIDToMerge
                ' The parent chain is derived upward from the Sortiment: first its Podskupina,
                ' then that Podskupina's Skupina, so the label reads Skupina\Podskupina\Sortiment.
                iIDPodskupina = NETCore.Produkty.Struktura.IDPodskupina(iIDToMerge)
                iIDSkupina = NETCore.Produkty.Struktura.IDSkupina(iIDPodskupina)

                lblPuvodniStruktura.Text = NETCore.Produkty.Struktura.NazevSkupiny(iIDSkupina) & "\" & _
                                    NETCore.Produkty.Struktura.NazevPodskupiny(iIDPodskupina) & "\" & _
                                    NETCore.Produkty.Struktura.NazevSortimentu(iIDSortiment)

                NETCore.Produkty.Struktura.GetList_Skupiny(cboSkupina, iIDSkupina)
                NETCore.Produkty.Struktura.GetList_Podskupiny(CboPodskupina, iIDPodskupina, iIDSkupina)
                ' Skupina and Podskupina are preselected with the current parents, while the
                ' Sortiment list gets -1, so the user picks the target Sortiment from within the
                ' same Podskupina.
                NETCore.Produkty.Struktura.GetList_Sortimenty(CboSortiment, -1, iIDPodskupina)

                cboSkupina.Enabled = True
                CboPodskupina.Enabled = True
                CboSortiment.Enabled = True
                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                iIDPodskupina = iIDToMerge
                IDSkupina = NETCore.Produkty.Struktura.IDSkupina(iIDPodskupina)

                lblPuvodniStruktura.Text = NETCore.Produkty.Struktura.NazevSkupiny(IDSkupina) & "\" & _
                                    NETCore.Produkty.Struktura.NazevPodskupiny(iIDPodskupina)

                NETCore.Produkty.Struktura.GetList_Skupiny(cboSkupina, IDSkupina)
                NETCore.Produkty.Struktura.GetList_Podskupiny(CboPodskupina, -1, IDSkupina)


                cboSkupina.Enabled = True
                CboPodskupina.Enabled = True
                CboSortiment.Enabled = False
                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                iIDSkupina = iIDToMerge
                lblPuvodniStruktura.Text = NETCore.Produkty.Struktura.NazevSkupiny(iIDSkupina)

                ' At the top level there is no parent to filter by, and -1 takes the place of the
                ' ID preselected at the other levels.
                NETCore.Produkty.Struktura.GetList_Skupiny(cboSkupina, -1)

                cboSkupina.Enabled = True
                CboPodskupina.Enabled = False
                CboSortiment.Enabled = False
                Exit Select
        End Select

        ' Set only after every list is filled; from here on the ValueChanged handlers may cascade.
        Loaded = True
    End Sub

    Private Sub cboProduktovaSkupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSkupina.ValueChanged
        If Not Loaded Then Exit Sub
        ' At the Skupina level the Podskupina combo is disabled, so a new Skupina must not refill
        ' it.
        If iLevel = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina Then Exit Sub

        If Not (cboSkupina.SelectedItem Is Nothing) Then
            ' Reloads the Podskupina list for the chosen Skupina with nothing preselected; the
            ' selected item's DataValue holds the Skupina ID.
            NETCore.Produkty.Struktura.GetList_Podskupiny(CboPodskupina, -1, CInt(cboSkupina.SelectedItem.DataValue))
            CboPodskupina.Focus()
        End If
    End Sub

    Private Sub cboProduktovaPodskupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboPodskupina.ValueChanged
        If Not Loaded Then Exit Sub
        ' The Sortiment list matters only at the Sortiment level; at the two higher levels its
        ' combo is disabled.
        If iLevel = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina Or iLevel = NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina Then Exit Sub

        If Not (CboPodskupina.SelectedItem Is Nothing) Then
            NETCore.Produkty.Struktura.GetList_Sortimenty(CboSortiment, -1, CInt(CboPodskupina.SelectedItem.DataValue))
            CboSortiment.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Closing here hands control to FormClosing, which does the validation and saving.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub frmMergeStructureGroup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK result validates and saves; any other result, such as closing the window,
        ' leaves the structure untouched.
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    e.Cancel = True
                    ' Besides cancelling the close, resetting DialogResult keeps the failed
                    ' attempt from being reported to the caller as OK.
                    DialogResult = Windows.Forms.DialogResult.None
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Resolves the typed names top-down to IDs, each level's ID becoming the parent argument of
    ''' the next. It then calls that level's Odstranit method with the merged node first and the
    ''' target second. It relies on ValidateForm having just run, so every needed name is non-blank.
    ''' </summary>
    Private Sub Ulozit()
        Select Case iLevel
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                Dim iIDPodskupina As Integer
                Dim iIDSkupina As Integer
                Dim iIDSortiment As Integer

                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)
                iIDPodskupina = NETCore.Produkty.Struktura.AddPodskupina(CboPodskupina.Text, iIDSkupina, -1)
                iIDSortiment = NETCore.Produkty.Struktura.AddSortiment(CboSortiment.Text, iIDPodskupina, -1)

                ' Repeats the check from ValidateForm, so in this branch a node is never passed to
                ' Odstranit together with itself.
                If iIDSortiment <> iIDToMerge Then
                    NETCore.Produkty.Struktura.OdstranitSortiment(iIDToMerge, iIDSortiment)
                End If
                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                Dim iIDSkupina As Integer
                Dim iIDPodskupina As Integer

                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)
                iIDPodskupina = NETCore.Produkty.Struktura.AddPodskupina(CboPodskupina.Text, iIDSkupina, -1)

                If iIDPodskupina <> iIDToMerge Then
                    NETCore.Produkty.Struktura.OdstranitPodskupinu(iIDToMerge, iIDPodskupina)
                End If
                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                Dim iIDSkupina As Integer

                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)

                If iIDSkupina <> iIDToMerge Then
                    NETCore.Produkty.Struktura.OdstranitSkupinu(iIDToMerge, iIDSkupina)
                End If
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Returns False at the first problem, after showing a message and, for a blank field, focusing
    ''' that combo.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Select Case iLevel
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                ' Trim makes whitespace-only text count as blank; only the combos enabled for the
                ' level are checked.
                If Trim(cboSkupina.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2798#>"), MsgBoxStyle.Information)
                    cboSkupina.Focus()
                    Return False
                End If

                If Trim(CboPodskupina.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2799#>"), MsgBoxStyle.Information)
                    CboPodskupina.Focus()
                    Return False
                End If

                If Trim(CboSortiment.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2800#>"), MsgBoxStyle.Information)
                    CboSortiment.Focus()
                    Return False
                End If


                Dim iIDPodskupina As Integer
                Dim iIDSkupina As Integer
                Dim iIDSortiment As Integer

                ' Resolves the names exactly as Ulozit will, so the comparison below predicts the
                ' target Ulozit will get.
                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)
                iIDPodskupina = NETCore.Produkty.Struktura.AddPodskupina(CboPodskupina.Text, iIDSkupina, -1)
                iIDSortiment = NETCore.Produkty.Struktura.AddSortiment(CboSortiment.Text, iIDPodskupina, -1)

                ' Rejects merging a node into itself: if iIDToMerge is 57 and the typed names
                ' resolve back to 57, the dialog stays open.
                If iIDSortiment = iIDToMerge Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2801#>"), MsgBoxStyle.Information)
                    Return False
                End If

                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                If Trim(cboSkupina.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2798#>"), MsgBoxStyle.Information)
                    cboSkupina.Focus()
                    Return False
                End If

                If Trim(CboPodskupina.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2799#>"), MsgBoxStyle.Information)
                    CboPodskupina.Focus()
                    Return False
                End If

                Dim iIDPodskupina As Integer
                Dim iIDSkupina As Integer

                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)
                iIDPodskupina = NETCore.Produkty.Struktura.AddPodskupina(CboPodskupina.Text, iIDSkupina, -1)

                If iIDPodskupina = iIDToMerge Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2801#>"), MsgBoxStyle.Information)
                    Return False
                End If

                Exit Select

            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                If Trim(cboSkupina.Text).Length = 0 Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2798#>"), MsgBoxStyle.Information)
                    cboSkupina.Focus()
                    Return False
                End If

                Dim iIDSkupina As Integer
                iIDSkupina = NETCore.Produkty.Struktura.AddSkupina(cboSkupina.Text, -1)

                If iIDSkupina = iIDToMerge Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2801#>"), MsgBoxStyle.Information)
                    Return False
                End If

                Exit Select
        End Select

        ' Also reached when iLevel matches no case, so an unknown level always validates.
        Return True
    End Function
End Class
