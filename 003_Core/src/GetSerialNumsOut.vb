''' <summary>
''' Lets the user pick which serial numbers of one stock card go with an outgoing item, either to
''' hold free ones (positive quantity) or to release assigned ones (negative quantity). The
''' constructor stores the IDs, chooses the mode from the sign of the quantity, fills the labels and
''' calls Nacist, which loads the matching serial numbers into LstSerNums. Checking items by hand or
''' by barcode scan calls SetTlacitka, which grays the unchecked rows once enough are checked.
''' Closing with OK runs ValidateForm, and the form stays open unless the checked count equals the
''' absolute quantity.
''' </summary>
Public Class GetSerialNumsOut

    Private iIDPolozkaOut As Integer = -1
    Private iIDProdukt As Integer = -1
    Private iIDSkupina As Integer = -1
    Private iIDSkladKarta As Integer = -1
    Private iStyl As Sklad.SeriovaCisla.SerialNumbertOutStyle
    ''' <summary>
    ''' Used only in Relieve mode. At -1 it does not narrow the list to a single out item.
    ''' </summary>
    Private iIDFilterByOutItem As Integer = -1
    ''' <summary>
    ''' The sign chooses the mode and the magnitude is how many serial numbers must be checked.
    ''' </summary>
    Private iMnozstvi As Double = 0


    Public Sub New(ByVal IDPolozkaOut As Integer, ByVal IDSkladKarta As Integer, ByVal Mnozstvi As Double, ByVal IDFilterByOutItem As Integer)
        InitializeComponent()
        iIDPolozkaOut = IDPolozkaOut
        ' The product ID is looked up from the stock card and is used only for the item label.
        iIDProdukt = Sklad.UI.DefaultInstance.IDPodproduktuKeSkladoveKarte(IDSkladKarta)
        iIDSkladKarta = IDSkladKarta
        iIDFilterByOutItem = IDFilterByOutItem
        iMnozstvi = Mnozstvi

        ' A zero quantity matches neither branch, so iStyl keeps its default enum value and
        ' LblInfo keeps its designer text.
        If Mnozstvi > 0 Then
            iStyl = Sklad.SeriovaCisla.SerialNumbertOutStyle.Hold
            LblInfo.Text = Translator.LocalizedStringByKey("<LS:1744#>")
        ElseIf Mnozstvi < 0 Then
            iStyl = Sklad.SeriovaCisla.SerialNumbertOutStyle.Relieve
            LblInfo.Text = Translator.LocalizedStringByKey("<LS:1745#>")
        End If

        Dim IDVydejky As Integer = Sklad.Vydej.DefaultInstance.IDVydejkykPolozce(IDPolozkaOut)
        Dim IDOs As Integer
        IDOs = Sklad.Vydej.DefaultInstance.IDOdberatelekVydejce(IDVydejky)

        LblPolozka.Text = NETCore.Produkty.Produkt.KodSkupiny_ZkratkaDodavatele(iIDProdukt) & " - " & NETCore.Produkty.Skupina.Nazev(iIDProdukt)
        LblSklad.Text = Sklad.UI.NazevSkladu(Sklad.UI.DefaultInstance.IDSkladuKeSkladoveKarte(iIDSkladKarta))
        LblMnozstvi.Text = CStr(Mnozstvi)

        ' Runs last because the query reads iStyl, iIDSkladKarta and iIDFilterByOutItem, which are
        ' set above.
        Nacist()
    End Sub


    Private Sub Nacist()
        Try
            Dim RS As ADODB.Recordset
            Dim sSQL As String
            Dim ItmL As ListViewItem

            RS = New ADODB.Recordset
            sSQL = ""

            ' The base query lists every serial number of the stock card. LEFT JOINs keep serials
            ' that have no matching receipt or document, with those columns left null.
            sSQL = "SELECT DOKLADY_Polozky_Sernum.ID, "
            sSQL = sSQL & "       DOKLADY_Polozky_Sernum.Cislo, "
            sSQL = sSQL & "       DOKLADY_Prijemky.Datum, "
            sSQL = sSQL & "       DOKLADY_Prijemky.Cislo as Prijemka, "
            sSQL = sSQL & "       DOKLADY.Cislo_Dokladu as CisloDokladu, "
            sSQL = sSQL & "       DOKLADY_Polozky_Sernum.ID_Polozka_Out "
            sSQL = sSQL & "FROM   DOKLADY_Polozky_Sernum "
            sSQL = sSQL & "       LEFT JOIN "
            sSQL = sSQL & "       DOKLADY_Polozky "
            sSQL = sSQL & "       ON DOKLADY_Polozky_Sernum.ID_Polozka_In=DOKLADY_Polozky.ID "
            sSQL = sSQL & "       LEFT JOIN "
            sSQL = sSQL & "       DOKLADY_Prijemky "
            sSQL = sSQL & "       ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka "
            sSQL = sSQL & "       LEFT JOIN "
            sSQL = sSQL & "       DOKLADY "
            sSQL = sSQL & "       ON DOKLADY.ID=DOKLADY_Polozky_Sernum.ID_Doklad_In "
            sSQL = sSQL & "WHERE  DOKLADY_Polozky_Sernum.ID_SkladKarta=" & iIDSkladKarta & " "


            ' The base query is wrapped as the derived table DTBL so it can be filtered on
            ' ID_Polozka_Out. Hold keeps rows still at -1, and Relieve keeps rows already set to
            ' some out item.
            Select Case iStyl
                Case Sklad.SeriovaCisla.SerialNumbertOutStyle.Hold
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL where ID_Polozka_Out = -1 "
                Case Sklad.SeriovaCisla.SerialNumbertOutStyle.Relieve
                    ' For example, a filter of 57 lists only serials assigned to out item 57,
                    ' while -1 lists every assigned serial of the card.
                    If iIDFilterByOutItem <> -1 Then
                        sSQL = "SELECT * FROM (" & sSQL & ") DTBL where ID_Polozka_Out = " & iIDFilterByOutItem & " "
                    Else
                        sSQL = "SELECT * FROM (" & sSQL & ") DTBL where ID_Polozka_Out <> -1 "
                    End If

            End Select


            RS.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Do Until RS.EOF
                ItmL = New ListViewItem
                ' Concatenating with "" turns a null field into empty text before Trim.
                ItmL.Text = Trim(RS.Fields("Cislo").Value & "")
                ' The Tag keeps the serial-number row ID, and the visible text is the number
                ' itself.
                ItmL.Tag = RS.Fields("ID").Value
                ' Three placeholder subitems are created so the indexes 1 to 3 exist and can be
                ' overwritten below.
                ItmL.SubItems.Add("1")
                ItmL.SubItems.Add("2")
                ItmL.SubItems.Add("3")
                ItmL.SubItems(1).Text = Trim(RS.Fields("Prijemka").Value & "")
                ItmL.SubItems(2).Text = Trim(RS.Fields("Datum").Value & "")
                ItmL.SubItems(3).Text = Trim(RS.Fields("CisloDokladu").Value & "")
                LstSerNums.Items.Add(ItmL)
                RS.MoveNext()
            Loop

            RS.Close()
            RS = Nothing

        Catch eEx As Exception
            ' In the Events interface the error is logged instead of shown. Rows read before the
            ' failure stay in the list.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & eEx.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & eEx.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Setting DialogResult closes the form, and the FormClosing handler then validates.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' A Cancel result makes FormClosing skip validation.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Function ValidateForm() As Boolean

        ' With iMnozstvi = -3, exactly 3 checked items are required, whatever the mode.
        If LstSerNums.CheckedItems.Count <> Math.Abs(iMnozstvi) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1746#>") & LstSerNums.CheckedItems.Count & Translator.LocalizedStringByKey("<LS:1747#>") & iMnozstvi & Translator.LocalizedStringByKey("<LS:1748#>"))
            Return False
        End If


        Return True
    End Function


    Private Sub GetSerialNumsOut_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus goes to the barcode control so a scanner can be used at once.
        CtlBarCode1.Focus()
    End Sub

    Private Sub GetSerialNumsOut_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK close is validated. Setting e.Cancel keeps the dialog open so the user can
        ' correct the selection.
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub Ulozit()

    End Sub

    Private Sub SetTlacitka()
        'Ziskame pocet zaskrtnutych
        Dim I As Integer

        ' Once the checked count reaches the required count, unchecked rows turn gray. Below or
        ' above it, every row stays black.
        For I = 0 To LstSerNums.Items.Count - 1

            If LstSerNums.CheckedItems.Count = Math.Abs(iMnozstvi) Then
                If LstSerNums.Items(I).Checked = False Then
                    LstSerNums.Items(I).ForeColor = Color.Gray
                Else
                    LstSerNums.Items(I).ForeColor = Color.Black
                End If

            Else
                LstSerNums.Items(I).ForeColor = Color.Black
            End If

        Next
    End Sub

    Private Sub LstSerNums_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LstSerNums.ItemCheck
        ' ItemCheck is raised before the checked state changes, so CheckedItems here still holds
        ' the old count. The ItemChecked handler repeats the call with the new count.
        SetTlacitka()
    End Sub

    Private Sub LstSerNums_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LstSerNums.ItemChecked
        SetTlacitka()
    End Sub

    Private Sub CtlBarCode1_BarCodeReaded(ByVal BarCode As String) Handles CtlBarCode1.BarCodeReaded
        Dim I As Integer

        For I = 0 To LstSerNums.Items.Count - 1
            ' Only the first unchecked exact text match is checked, so scanning the same code
            ' again checks the next duplicate. A code with no unchecked match changes nothing.
            If LstSerNums.Items(I).Text = BarCode And LstSerNums.Items(I).Checked = False Then
                LstSerNums.Items(I).Checked = True
                Exit For
            End If
        Next
    End Sub
End Class
