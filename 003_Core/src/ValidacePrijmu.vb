' A dialog that checks the items of one received document, or of one delivery note, before they
' are taken into stock and lets the user confirm or cancel. The constructor fills the price-update
' choices, takes the checkbox state from a stored setting, then runs Nacist and SetButtonLayout.
' Nacist reads the items and the two counts from GetPocetPolozekDokladu and
' GetPocetPolozekPrejimky, and writes each problem as a line in LstInfo. OK is enabled only when
' no problem was listed, and confirming writes the checkbox state back to the setting.
Imports Core.ADOPlus
Imports ADODB
Imports ADODB.DataTypeEnum
Imports ADODB.CursorOptionEnum
Imports ADODB.LockTypeEnum
Imports ADODB.CursorLocationEnum
Imports ADODB.ObjectStateEnum
Imports ADODB.EventStatusEnum
Imports ADODB.CompareEnum
Imports ADODB.CursorTypeEnum
Imports ADODB.CommandTypeEnum
Imports Core.NETCore.Texty


Public Class ValidacePrijmu
    ' promenne
    Dim iIDDoklad As Integer = -1
    Dim iTypZobrazeni As NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist; the checkbox is set before
    ''' SetButtonLayout so the combo's enabled state matches it.
    ''' </summary>
    Sub New(ByVal IDDoklad As Integer, ByVal TypZobrazeni As NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek)
        Me.InitializeComponent()
        iIDDoklad = IDDoklad
        iTypZobrazeni = TypZobrazeni

        ' Each entry pairs an UpdatePriceCondition value with its caption; index 0, the "all
        ' prices" choice, is preselected.
        Me.cboUdatePrice.Items.Add(Core.NETCore.Ceny.Nakupni.Enums.UpdatePriceCondition.All, "Všechny ceny v dokladu")
        Me.cboUdatePrice.Items.Add(Core.NETCore.Ceny.Nakupni.Enums.UpdatePriceCondition.NullOnly, "Jen pokud je v kartě NC=0")
        Me.cboUdatePrice.Items.Add(Core.NETCore.Ceny.Nakupni.Enums.UpdatePriceCondition.NewBigger, "Jen pokud je nová cena vyšší")
        Me.cboUdatePrice.Items.Add(Core.NETCore.Ceny.Nakupni.Enums.UpdatePriceCondition.NewSmaller, "Jen pokud je nová cena nižší")
        Me.cboUdatePrice.SelectedIndex = 0

        Me.chkUpdateNC.Checked = Core.Setting.SettingForDokladyFakturace.AktualizovatNakupniCenuPodlePrijemky

        ' nacteni hodnot
        Me.Nacist()

        ' dostupnost tlacitek
        Me.SetButtonLayout()
    End Sub

    Private Sub Nacist()
        ' DoEvents around the cursor change lets the wait cursor paint before the blocking queries
        ' start; the same pattern restores it at the end.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Dim rec As New Recordset
        Try
            Me.LstInfo.Items.Clear()

            ' The display mode picks the filter column: ID_Doklad for document items,
            ' ID_DodaciList for delivery-note items.
            If iTypZobrazeni = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu Then
                rec.Open("SELECT * from DOKLADY_Polozky where ID_Doklad=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, 2, 3)
            ElseIf iTypZobrazeni = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDodacihoListu Then
                rec.Open("SELECT * from DOKLADY_Polozky where ID_DodaciList=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, 2, 3)
            End If

            Do While rec.EOF = False
                ' An item marked for stock receipt with no product link gets a warning; an empty
                ' ID_Produkt also counts, since Val of "" is 0.
                If Val(rec.Fields("ID_Produkt").Value & "") < 1 And Val(rec.Fields("PrijmoutNaSklad").Value & "") = 1 Then
                    Me.LstInfo.Items.Add(Translator.LocalizedString(4169) & " " & rec.Fields("Cizi_Kod").Value & " " & Translator.LocalizedString(1170), 0)
                End If

                ' An item marked for stock receipt whose discounted unit price is zero gets a
                ' warning naming its stock number and the Skupina.Nazev text.
                If NETCore.Database.cSysnum(rec.Fields("Cena_MJ_PoSleve").Value & "") = 0 And Val(rec.Fields("PrijmoutNaSklad").Value & "") = 1 Then
                    Me.LstInfo.Items.Add(Translator.LocalizedString(4171) & " " & df.PRODUKTY_GetSkladoveCislo(CInt(Val(rec.Fields("ID_Produkt").Value & ""))) & " - " & Core.NETCore.Produkty.Skupina.Nazev(CInt(Val(rec.Fields("ID_Produkt").Value & ""))) & " " & Translator.LocalizedString(1172), 0)
                End If
                rec.MoveNext()
            Loop
            rec.Close()

            ' Example: 5 items marked PrijmoutNaSklad=1 but only 3 DOKLADY_Prejimka rows gives 5 >
            ' 3, so a warning is added; equal or fewer adds nothing.
            If Me.GetPocetPolozekDokladu > Me.GetPocetPolozekPrejimky Then
                Me.LstInfo.Items.Add(Translator.LocalizedString(4173), 0)
            End If

            ' Receipt into a warehouse that is not the main one is flagged unless the setting
            ' allows secondary warehouses.
            If (Not NETCore.Sklad.Sklady.JeHlavni(CurrentConnection.mdCurrent.IDSklad)) AndAlso (Not Setting.SettingForProvozovnyStrediskaSklady.PovolitPrijemNaVedlejsiSklady) Then
                Me.LstInfo.Items.Add(Translator.LocalizedString(4174), 0)
            End If

            ' An empty list means every check passed, so the success line (flag 1 instead of 0) is
            ' added and OK enabled; any warning leaves only Cancel.
            If Me.LstInfo.Items.Count = 0 Then
                Me.LstInfo.Items.Add(Translator.LocalizedString(4175), 1)
                Me.BtnOK.Enabled = True
            Else
                Me.BtnOK.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure closes an open recordset and reports the error as an event or a message
            ' box by interface type; the cursor reset below runs on both paths.
            If rec.State = adStateOpen Then rec.Close()
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Counts only items with PrijmoutNaSklad=1, with the same mode-dependent filter as Nacist; no
    ''' row yields 0.
    ''' </summary>
    Private Function GetPocetPolozekDokladu() As Integer
        Dim iValue As Integer
        Dim rec As New Recordset

        If iTypZobrazeni = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu Then
            rec.Open("SELECT COUNT(ID) as cid from DOKLADY_Polozky with (nolock) where PrijmoutNaSklad=1 AND ID_Doklad=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, 2, 3)
        ElseIf iTypZobrazeni = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDodacihoListu Then
            rec.Open("SELECT COUNT(ID) as cid from DOKLADY_Polozky with (nolock) where PrijmoutNaSklad=1 AND ID_DodaciList=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, 2, 3)
        End If

        If rec.EOF = False Then
            iValue = Val(rec.Fields("cid").Value & "")
        Else
            iValue = 0
        End If
        rec.Close()
        rec = Nothing

        GetPocetPolozekDokladu = iValue
    End Function

    ''' <summary>
    ''' Counts the DOKLADY_Prejimka rows for iIDDoklad, compared in Nacist against the marked item
    ''' count.
    ''' </summary>
    Private Function GetPocetPolozekPrejimky() As Integer
        Dim iValue As Integer
        Dim rec As New Recordset
        rec.Open("SELECT COUNT(ID) as cid from DOKLADY_Prejimka with (nolock) where ID_Doklad=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, 2, 3)
        If rec.EOF = False Then
            iValue = Val(rec.Fields("cid").Value & "")
        Else
            iValue = 0
        End If
        rec.Close()
        rec = Nothing

        GetPocetPolozekPrejimky = iValue
    End Function

    Private Sub ValidacePrijmu_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The setting changes only on OK; Cancel leaves it as it was.
        Setting.SettingForDokladyFakturace.AktualizovatNakupniCenuPodlePrijemky = Me.chkUpdateNC.Checked

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub chkUpdateNC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdateNC.CheckedChanged
        Me.SetButtonLayout()
    End Sub

    Private Sub SetButtonLayout()
        ' The price-condition combo is usable only while the purchase-price update is checked.
        If Me.chkUpdateNC.Checked = False Then
            Me.cboUdatePrice.Enabled = False
        Else
            Me.cboUdatePrice.Enabled = True
        End If
    End Sub
End Class
