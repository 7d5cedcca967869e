''' <summary>
''' Recomputes prices either for one stock-structure level (sortiment, subgroup or group) or for an
''' explicit collection of item IDs, using the rule chosen in cboZpusobVypoctu. Each constructor
''' fills the rule list and sets up one mode: the group constructor stores iIDSkupina and
''' iIDSkupinaTyp, and the collection constructor stores iIDs. OK only sets the dialog result and
''' closes, and the FormClosing handler then runs Prepocet before the form goes away. InProgress and
''' Canceled are shared between Prepocet and the Storno button so that the per-item loop can be
''' stopped.
''' </summary>
Public Class frmPrepocetRC


    ''' <summary>
    ''' These defaults stay when the collection constructor is used, and Prepocet then takes the
    ''' iIDs branch instead.
    ''' </summary>
    Private iIDSkupina As Integer = -1
    Private iIDSkupinaTyp As NETCore.Produkty.Enums.UrovenSkladu = NETCore.Produkty.Enums.UrovenSkladu._unknown
    ''' <summary>
    ''' Stays Nothing in group mode, and Prepocet uses that to choose group-wide recalculation over
    ''' the per-item loop.
    ''' </summary>
    Private iIDs As Collection

    ''' <summary>
    ''' Storno sets this while Prepocet runs, and it is checked at the start of each loop pass.
    ''' </summary>
    Private Canceled As Boolean = False

    ''' <summary>
    ''' Proces prepoctu probiha
    ''' </summary>
    ''' <remarks></remarks>
    Private InProgress As Boolean = False


    Public Sub New(ByVal IDSkupina As Integer, ByVal IDSkupinaTyp As NETCore.Produkty.Enums.UrovenSkladu)
        Me.InitializeComponent()

        Call NETCore.Ceny.Nakupni.Skupinove.GetList_RCRules(Me.cboZpusobVypoctu, Setting.SettingForSkladProdukty.PravidloReferencniCenySkupiny, True)

        ' Any level not listed here leaves lblOmezeni with its designer text.
        Select Case IDSkupinaTyp
            Case NETCore.Produkty.Enums.UrovenSkladu._unknown : Me.lblOmezeni.Text = "bez omezení"
            Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment : Me.lblOmezeni.Text = "Sortiment: " & NETCore.Produkty.Struktura.NazevSortimentu(IDSkupina)
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina : Me.lblOmezeni.Text = "Podskupina: " & NETCore.Produkty.Struktura.NazevPodskupiny(IDSkupina)
            Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina : Me.lblOmezeni.Text = "Skupina: " & NETCore.Produkty.Struktura.NazevSkupiny(IDSkupina)
        End Select

        ' The checkbox is offered only in collection mode, because the group call always passes
        ' False.
        Me.chkPouzitVzdy.Enabled = False
        Me.lblPravidloInfo.Visible = True
        Me.iIDSkupina = IDSkupina
        Me.iIDSkupinaTyp = IDSkupinaTyp
    End Sub

    Public Sub New(ByVal IDs As Collection)
        Me.InitializeComponent()

        Call NETCore.Ceny.Nakupni.Skupinove.GetList_RCRules(Me.cboZpusobVypoctu, Setting.SettingForSkladProdukty.PravidloReferencniCenySkupiny, True)

        Me.lblOmezeni.Text = "Vybrané karty (celkem: " & IDs.Count & ")"

        Me.iIDs = IDs
        Me.chkPouzitVzdy.Enabled = True
        Me.lblPravidloInfo.Visible = False
    End Sub



    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Storno only raises the flag while work runs, and Application.DoEvents in the loop is
        ' what lets this click be handled mid-loop.
        If Me.InProgress Then
            Me.Canceled = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Prepocet runs inside closing, so the form stays visible until it finishes or is canceled,
    ''' and it closes either way.
    ''' </summary>
    Private Sub frmPrepocetRefCeny_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = DialogResult.OK Then
            Call Me.Prepocet()
        End If
    End Sub

    Private Sub Prepocet()
        Me.lblInfo.Text = ""
        Me.lblInfo.Visible = True
        Me.pgState.Visible = True

        Me.BtnOK.Enabled = False
        Me.cboZpusobVypoctu.Enabled = False
        Me.chkPouzitVzdy.Enabled = False
        Me.InProgress = True

        If Not iIDs Is Nothing Then
            Me.pgState.Maximum = iIDs.Count

            ' Collection is 1-based, so i is both the item index and the progress value. With 10
            ' items, the third pass sets Value = 3 of Maximum = 10.
            For i As Integer = 1 To iIDs.Count
                If Me.Canceled Then GoTo exiting
                Me.pgState.Value = i
                Me.lblInfo.Text = "Zpracování položky " & i & " z " & iIDs.Count
                Application.DoEvents()

                ' The two branches differ only in the last GetRCPrice argument, which follows
                ' chkPouzitVzdy.
                If Me.chkPouzitVzdy.Checked Then
                    NETCore.Ceny.Nakupni.Skupinove.NakupniCena(iIDs.Item(i)) = NETCore.Ceny.Nakupni.Skupinove.GetRCPrice(iIDs.Item(i), CurrentConnection.mdCurrent.IDSklad, Me.cboZpusobVypoctu.SelectedItem.DataValue, True)
                Else
                    NETCore.Ceny.Nakupni.Skupinove.NakupniCena(iIDs.Item(i)) = NETCore.Ceny.Nakupni.Skupinove.GetRCPrice(iIDs.Item(i), CurrentConnection.mdCurrent.IDSklad, Me.cboZpusobVypoctu.SelectedItem.DataValue, False)
                End If
            Next
            Me.lblInfo.Text = "Hotovo."

        Else
            ' Group mode is a single call with no progress updates, and Canceled is not checked
            ' here.
            NETCore.Ceny.Nakupni.Skupinove.UpdateRefferencePrices(iIDSkupina, iIDSkupinaTyp, Me.cboZpusobVypoctu.SelectedItem.DataValue, False)
        End If

        ' Both paths reach this after finishing, while a cancel jumps past it to exiting.
        MsgBox("Hotovo", MsgBoxStyle.Information)

        Me.lblInfo.Text = ""
        Me.lblInfo.Visible = False
        Me.pgState.Visible = False
        Exit Sub
' The cancel path clears InProgress and Canceled and hides the progress controls without showing
' the message.
exiting:
        Me.InProgress = False
        Me.Canceled = False
        Me.lblInfo.Text = ""
        Me.lblInfo.Visible = False
        Me.pgState.Visible = False
    End Sub


    ''' <summary>
    ''' The rule list is reloaded after ShowUI_RCPravidla returns, so edits made there appear in the
    ''' combo.
    ''' </summary>
    Private Sub btnPravidla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPravidla.Click
        Call NETCore.Ceny.UI.GetInterface.ShowUI_RCPravidla()
        Call NETCore.Ceny.Nakupni.Skupinove.GetList_RCRules(Me.cboZpusobVypoctu, Setting.SettingForSkladProdukty.PravidloReferencniCenySkupiny, True)
    End Sub
End Class
