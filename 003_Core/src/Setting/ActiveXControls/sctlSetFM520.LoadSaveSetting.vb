' Loads and saves the FM520 receipt printer settings edited in this user control: the serial port
' parameters and three receipt layouts (original, copy and storno), each made of rich text parts
' plus numeric and text options. LoadSetting fills the legends, then the serial port controls from
' the stored settings, then every layout tab from its stored design. While the user edits, the
' ValueChanged handlers copy serial port choices into the shared serport object, but only after
' frmloaded has been set at the end of NacistSerPort. SaveSetting and the copy button rebuild the
' three layouts from the controls through the GetParagon functions and store them together with
' serport. btnPrint opens the port with the values currently chosen in the combos and sends a test
' text.
Imports Core.hardware
Namespace Setting.ActiveXControls
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Guard for the ValueChanged handlers. It stays False until NacistSerPort has filled and
    ''' preselected every serial port control, so events raised during that filling don't write into
    ''' serport. Nothing sets it back to False.
    ''' </summary>
    Private frmloaded As Boolean = False


    Public Sub New()

        ' Tato metoda je vyžadována návrhářem.
        InitializeComponent()

        ' Přidat všechny inicializace po volání InitializeComponent().

    End Sub

    ''' <summary>
    ''' Always returns True, so any caller reading it sees saving as allowed.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Shows the computer name with a local or terminal session note, as reported by
    ''' GetComputerInfo. It then loads the stored serial port settings into serport and shows them
    ''' in the port controls.
    ''' </summary>
    Private Sub NacistSerPort()


        'TISKOVEK
        Dim comp As Core.hardware.FiskalniModuly.ComputerInfo = Core.hardware.FiskalniModuly.GetComputerInfo()
        If Not comp.IsRDPSession Then
            lblComputerName.Text = comp.ComputerName & " ( Lokální stanice ) "
        Else
            lblComputerName.Text = comp.ComputerName & " ( Terminálová relace ) "
        End If
        ' serport is replaced here by the stored settings. It is the object that the ValueChanged
        ' handlers edit and SaveSetting writes, so it must be loaded before either of them runs.
        serport = Core.hardware.FM520_SerialPortSettings.LoadSerPortSettings()


        'port
        Dim port As String
        ' The list holds only the ports present on this machine when the control loads. The stored
        ' port name is then put into the combo text.
        For Each port In System.IO.Ports.SerialPort.GetPortNames()
            cboPort.Items.Add(port)
        Next
        cboPort.Text = serport.Port


        ' Each helper receives a combo and the stored value of the matching setting. This runs
        ' while frmloaded is still False, so the handlers ignore the ValueChanged events these
        ' calls raise.
        Core.hardware.SerialPort.AddParity(cboParity, serport.Parity)
        Core.hardware.SerialPort.AddHandShake(cboHandshake, serport.HandShake)
        Core.hardware.SerialPort.AddStopBits(cboStop, serport.StopBits)
        Core.hardware.SerialPort.AddBaudRate(cboBaud, serport.Baud)
        Core.hardware.SerialPort.AddDataBits(cboData, serport.DataBits)

        Me.nmTimeOut.Value = serport.TimeOutInterval


        ' Set only after every serial control holds its stored value. If it were set before the
        ' combos are filled, the handlers would overwrite serport fields with intermediate
        ' selections or read SelectedItem while it is still Nothing.
        Me.frmloaded = True

        SetTlacitka()


    End Sub


    ''' <summary>
    ''' Fills the editor from stored data: legends first, then serial port settings, then the
    ''' original, copy and storno layouts. Each layout restores the RTF form of its texts, which
    ''' keeps the formatting. The plain text forms are rebuilt from the editors only when saving.
    ''' </summary>
    Public Sub LoadSetting()
        NacistLegendu()
        NacistSerPort()

        'PARAGON
        Dim fParagon As Core.hardware.FM520_ParagonNavrh.Paragon = Core.hardware.FM520_ParagonNavrh.LoadParagonDesign()
        Me.richZahlavi.Rtf = fParagon.Zahlavi_RTF
        Me.RichPolozky.Rtf = fParagon.Polozky_RTF
        Me.RichSouhrnDPH.Rtf = fParagon.SouhrnDPH_RTF
        Me.txtCelkovySoucetPred.Rtf = fParagon.CelkovySoucet_TextPred_RTF
        Me.txtCelkovySoucetPo.Rtf = fParagon.CelkovySoucet_TextPo_RTF
        Me.richZapati.Rtf = fParagon.Zapati_RTF
        ' Numeric layout options and the three control character fields are copied one to one into
        ' the matching controls of this tab. The copy and storno blocks below do the same for
        ' their own tabs from their own stored designs.
        Me.nmPocetRidicichZnaku.Value = fParagon.PocetRidicichZnakuProOdtrzeni
        Me.nmZarovnavatCastky.Value = fParagon.ZarovnavatCastkyNaPocetZnaku
        Me.nmDelkaPolozky.Value = fParagon.DelkaNazvuPolozky
        Me.nmImpulzOtevreniZasuvky.Value = fParagon.ImpulzProOtevreniZasuvky
        Me.nmPosunPocetRadku.Value = fParagon.PosunOPocetRadku
        Me.txtPrvniRidiciZnak.Text = fParagon.RidiciZnak_Prvni
        Me.txtDruhyRidiciZnak.Text = fParagon.RidiciZnak_Druhy
        Me.txtTretiRidiciZnak.Text = fParagon.RidiciZnak_Treti

        'PARAGON KOPIE
        Dim fParagonKopie As Core.hardware.FM520_ParagonNavrhKopie.ParagonKopie = Core.hardware.FM520_ParagonNavrhKopie.LoadParagonDesign()
        Me.richZahlaviKopie.Rtf = fParagonKopie.Zahlavi_RTF
        Me.RichPolozkyKopie.Rtf = fParagonKopie.Polozky_RTF
        Me.RichSouhrnDPHKopie.Rtf = fParagonKopie.SouhrnDPH_RTF
        Me.txtCelkovySoucetPredKopie.Rtf = fParagonKopie.CelkovySoucet_TextPred_RTF
        Me.txtCelkovySoucetPoKopie.Rtf = fParagonKopie.CelkovySoucet_TextPo_RTF
        Me.richZapatiKopie.Rtf = fParagonKopie.Zapati_RTF
        Me.nmPocetRidicichZnakuKopie.Value = fParagonKopie.PocetRidicichZnakuProOdtrzeni
        Me.nmZarovnavatCastkyKopie.Value = fParagonKopie.ZarovnavatCastkyNaPocetZnaku
        Me.nmDelkaPolozkyKopie.Value = fParagonKopie.DelkaNazvuPolozky
        Me.nmImpulzOtevreniZasuvkyKopie.Value = fParagonKopie.ImpulzProOtevreniZasuvky
        Me.nmPosunPocetRadkuKopie.Value = fParagonKopie.PosunOPocetRadku
        Me.txtPrvniRidiciZnakKopie.Text = fParagonKopie.RidiciZnak_Prvni
        Me.txtDruhýRidiciZnakKopie.Text = fParagonKopie.RidiciZnak_Druhy
        Me.txtTřetíRidiciZnakKopie.Text = fParagonKopie.RidiciZnak_Treti

        'PARAGON STORNO
        Dim fParagonStorno As Core.hardware.FM520_ParagonNavrhStorno.ParagonStorno = Core.hardware.FM520_ParagonNavrhStorno.LoadParagonDesign()
        Me.richZahlaviStorno.Rtf = fParagonStorno.Zahlavi_RTF
        Me.richPolozkyStorno.Rtf = fParagonStorno.Polozky_RTF
        Me.richSouhrnDPHStorno.Rtf = fParagonStorno.SouhrnDPH_RTF
        Me.txtCelkovySoucetPredStorno.Rtf = fParagonStorno.CelkovySoucet_TextPred_RTF
        Me.txtCelkovySoucetPoStorno.Rtf = fParagonStorno.CelkovySoucet_TextPo_RTF
        Me.richZapatiStorno.Rtf = fParagonStorno.Zapati_RTF
        Me.nmPocetRidicichZnakuStorno.Value = fParagonStorno.PocetRidicichZnakuProOdtrzeni
        Me.nmZarovnavatCastkyStorno.Value = fParagonStorno.ZarovnavatCastkyNaPocetZnaku
        Me.nmDelkaPolozkyStorno.Value = fParagonStorno.DelkaNazvuPolozky
        Me.nmImpulzOtevreniZasuvkyStorno.Value = fParagonStorno.ImpulzProOtevreniZasuvky
        Me.nmPosunPocetRadkuStorno.Value = fParagonStorno.PosunOPocetRadku
        Me.txtPrvniRidiciZnakStorno.Text = fParagonStorno.RidiciZnak_Prvni
        Me.txtDruhyiRidiciZnakStorno.Text = fParagonStorno.RidiciZnak_Druhy
        Me.txtTretiRidiciZnakStorno.Text = fParagonStorno.RidiciZnak_Treti

    End Sub

    ''' <summary>
    ''' Builds the placeholder legends shown beside each layout editor. The same four texts go to
    ''' all three tabs, so a placeholder added here appears on the original, copy and storno tabs at
    ''' once.
    ''' </summary>
    Private Sub NacistLegendu()
        Dim legenda As String = "<LF> Konec řádku" & vbNewLine & _
         "<CisloDokladu> Číslo dokladu" & vbNewLine & _
         "<Datum> Datum vystavení" & vbNewLine & _
         "<NazevPolozky> Název položky" & vbNewLine & _
         "<CenaMJbezDPH> Cena za MJ bez DPH" & vbNewLine & _
         "<CenaMJsDPH> Cena za MJ s DPH" & vbNewLine & _
         "<PocetMJ> Počet kusů" & vbNewLine & _
         "<MJ> Měrná jednotka" & vbNewLine & _
         "<CenaPolozkaCelkembezDPHDPH> Cena celkem za položku bez DPH" & vbNewLine & _
         "<CenaPolozkaCelkemsDPH> Cena celkem za položku s DPH" & vbNewLine & _
         "<SazbaDPHPolozka> Sazba DPH k dané položce" & vbNewLine & _
         "<CenaCelkemsDPH> Celková cena s DPH" & vbNewLine & _
         "<CenaCelkembezDPH> Celková cena bez DPH" & vbNewLine & _
         "<DPH> DPH" & vbNewLine & _
         "<Doprava> Doprava" & vbNewLine & _
         "<Zaokrouhleni> Zaokrouhlení" & vbNewLine & _
         "<Vystavil> Vystavil"

        ' The empty string line leaves a blank line between the customer (ODB) and recipient (PRJ)
        ' placeholder groups.
        Dim legendaAdresy As String = "<ODB_Nazev> Název odběratele" & vbNewLine & _
        "<ODB_Ulice> Ulice odběratele" & vbNewLine & _
        "<ODB_Mesto> Město odběratele" & vbNewLine & _
        "<ODB_PCS> PSČ odběratele" & vbNewLine & _
        "" & vbNewLine & _
        "<PRJ_Nazev> Název příjemce" & vbNewLine & _
        "<PRJ_Ulice> Ulice příjemce" & vbNewLine & _
        "<PRJ_Mesto> Město příjemce" & vbNewLine & _
        "<PRJ_PSC> PSČ příjemce"

        Dim legendaSouhrnDPH As String = "<D_O_Zaklad> Základ DPH Osvobozená" & vbNewLine & _
     "<D_O_Dan> Daň DPH Osvobozená" & vbNewLine & _
     "<D_O_SDani> Částka Celkem DPH Osvobozená" & vbNewLine & _
     "<D_S_Zaklad> Základ DPH Snížená" & vbNewLine & _
     "<D_S_Dan> Daň DPH Snížená" & vbNewLine & _
     "<D_S_SDani> Částka Celkem DPH Snížená" & vbNewLine & _
     "<D_Z_Zaklad> Základ DPH Základní" & vbNewLine & _
     "<D_Z_Dan> Daň DPH Základní" & vbNewLine & _
     "<D_Z_SDani> Částka Celkem DPH Základní"

        ' Each graphics placeholder is listed next to the box drawing character it stands for.
        Dim legendaGrafika As String = "<_LHR> Levý horní roh ╔" & vbNewLine & _
      "<_PHR> Pravý horní roh ╗" & vbNewLine & _
      "<_LSR> Levý spodní roh ╚" & vbNewLine & _
      "<_PSR> Pravý spodní roh ╝" & vbNewLine & _
      "<SPOH> Spojnice horizontální ═" & vbNewLine & _
      "<SPOV> Spojnice vertikální ║"

        ' Each legend string is assigned three times, once per tab; a new tab would need its own
        ' assignment in every group.
        txtZakladniInfo.Text = legenda
        txtZakladniInfoKopie.Text = legenda
        txtZakladniInfoStorno.Text = legenda

        txtAdresy.Text = legendaAdresy
        txtAdresyKopie.Text = legendaAdresy
        txtAdresyStorno.Text = legendaAdresy

        txtSouhrnDPH.Text = legendaSouhrnDPH
        txtSouhrnDPHKopie.Text = legendaSouhrnDPH
        txtSouhrnDPHStorno.Text = legendaSouhrnDPH

        txtGrafika.Text = legendaGrafika
        txtGrafikaKopie.Text = legendaGrafika
        txtGrafikaStorno.Text = legendaGrafika

    End Sub


    ''' <summary>
    ''' Builds a new original layout from the current state of the controls, not from stored data,
    ''' so unsaved edits are included. Every text part is kept twice: as RTF for reloading the
    ''' editor, and as plain text with line feeds removed. For example, an editor showing "ABC" on
    ''' one line and "&lt;LF&gt;DEF" on the next gives "ABC" &amp; vbLf &amp; "&lt;LF&gt;DEF", which
    ''' is stored as "ABC&lt;LF&gt;DEF". Line breaks therefore have to be written with the
    ''' &lt;LF&gt; placeholder from the legend.
    ''' </summary>
    Public Function GetParagonOrigo() As Core.hardware.FM520_ParagonNavrh.Paragon
        'Nacitani navrhu original
        Dim fParagon As New Core.hardware.FM520_ParagonNavrh.Paragon
        fParagon.Zahlavi_Text = Me.richZahlavi.Text.Replace(vbLf, "")
        fParagon.Zahlavi_RTF = Me.richZahlavi.Rtf
        fParagon.Polozky_Text = Me.RichPolozky.Text.Replace(vbLf, "")
        fParagon.Polozky_RTF = Me.RichPolozky.Rtf
        fParagon.SouhrnDPH_Text = Me.RichSouhrnDPH.Text.Replace(vbLf, "")
        fParagon.SouhrnDPH_RTF = Me.RichSouhrnDPH.Rtf
        fParagon.CelkovySoucet_TextPred = Me.txtCelkovySoucetPred.Text.Replace(vbLf, "")
        fParagon.CelkovySoucet_TextPo = Me.txtCelkovySoucetPo.Text.Replace(vbLf, "")
        fParagon.CelkovySoucet_TextPred_RTF = Me.txtCelkovySoucetPred.Rtf
        fParagon.CelkovySoucet_TextPo_RTF = Me.txtCelkovySoucetPo.Rtf
        fParagon.Zapati_Text = Me.richZapati.Text.Replace(vbLf, "")
        fParagon.Zapati_RTF = Me.richZapati.Rtf
        fParagon.PocetRidicichZnakuProOdtrzeni = Me.nmPocetRidicichZnaku.Value
        fParagon.ZarovnavatCastkyNaPocetZnaku = Me.nmZarovnavatCastky.Value
        fParagon.DelkaNazvuPolozky = Me.nmDelkaPolozky.Value
        fParagon.ImpulzProOtevreniZasuvky = Me.nmImpulzOtevreniZasuvky.Value
        fParagon.PosunOPocetRadku = Me.nmPosunPocetRadku.Value
        fParagon.RidiciZnak_Prvni = Me.txtPrvniRidiciZnak.Text
        fParagon.RidiciZnak_Druhy = Me.txtDruhyRidiciZnak.Text
        fParagon.RidiciZnak_Treti = Me.txtTretiRidiciZnak.Text

        Return fParagon
    End Function

    ''' <summary>
    ''' Same mapping as GetParagonOrigo, read from the copy tab controls into a ParagonKopie.
    ''' </summary>
    Public Function GetParagonKopie() As Core.hardware.FM520_ParagonNavrhKopie.ParagonKopie
        'Nacitani navrhu kopie
        Dim fParagonKopie As New Core.hardware.FM520_ParagonNavrhKopie.ParagonKopie
        fParagonKopie.Zahlavi_Text = Me.richZahlaviKopie.Text.Replace(vbLf, "")
        fParagonKopie.Zahlavi_RTF = Me.richZahlaviKopie.Rtf
        fParagonKopie.Polozky_Text = Me.RichPolozkyKopie.Text.Replace(vbLf, "")
        fParagonKopie.Polozky_RTF = Me.RichPolozkyKopie.Rtf
        fParagonKopie.SouhrnDPH_Text = Me.RichSouhrnDPHKopie.Text.Replace(vbLf, "")
        fParagonKopie.SouhrnDPH_RTF = Me.RichSouhrnDPHKopie.Rtf
        fParagonKopie.CelkovySoucet_TextPred = Me.txtCelkovySoucetPredKopie.Text.Replace(vbLf, "")
        fParagonKopie.CelkovySoucet_TextPo = Me.txtCelkovySoucetPoKopie.Text.Replace(vbLf, "")
        fParagonKopie.CelkovySoucet_TextPred_RTF = Me.txtCelkovySoucetPredKopie.Rtf
        fParagonKopie.CelkovySoucet_TextPo_RTF = Me.txtCelkovySoucetPoKopie.Rtf
        fParagonKopie.Zapati_Text = Me.richZapatiKopie.Text.Replace(vbLf, "")
        fParagonKopie.Zapati_RTF = Me.richZapatiKopie.Rtf
        fParagonKopie.PocetRidicichZnakuProOdtrzeni = Me.nmPocetRidicichZnakuKopie.Value
        fParagonKopie.ZarovnavatCastkyNaPocetZnaku = Me.nmZarovnavatCastkyKopie.Value
        fParagonKopie.DelkaNazvuPolozky = Me.nmDelkaPolozkyKopie.Value
        fParagonKopie.ImpulzProOtevreniZasuvky = Me.nmImpulzOtevreniZasuvkyKopie.Value
        fParagonKopie.PosunOPocetRadku = Me.nmPosunPocetRadkuKopie.Value
        fParagonKopie.RidiciZnak_Prvni = Me.txtPrvniRidiciZnakKopie.Text
        fParagonKopie.RidiciZnak_Druhy = Me.txtDruhýRidiciZnakKopie.Text
        fParagonKopie.RidiciZnak_Treti = Me.txtTřetíRidiciZnakKopie.Text

        Return fParagonKopie
    End Function

    ''' <summary>
    ''' Same mapping again, read from the storno tab controls into a ParagonStorno. A field added to
    ''' one layout has to be added to all three functions and to the matching LoadSetting blocks.
    ''' </summary>
    Public Function GetParagonStorno() As Core.hardware.FM520_ParagonNavrhStorno.ParagonStorno
        'Nacitani navrhu storno
        Dim fParagonStorno As New Core.hardware.FM520_ParagonNavrhStorno.ParagonStorno
        fParagonStorno.Zahlavi_Text = Me.richZahlaviStorno.Text.Replace(vbLf, "")
        fParagonStorno.Zahlavi_RTF = Me.richZahlaviStorno.Rtf
        fParagonStorno.Polozky_Text = Me.richPolozkyStorno.Text.Replace(vbLf, "")
        fParagonStorno.Polozky_RTF = Me.richPolozkyStorno.Rtf
        fParagonStorno.SouhrnDPH_Text = Me.richSouhrnDPHStorno.Text.Replace(vbLf, "")
        fParagonStorno.SouhrnDPH_RTF = Me.richSouhrnDPHStorno.Rtf
        fParagonStorno.CelkovySoucet_TextPred = Me.txtCelkovySoucetPredStorno.Text.Replace(vbLf, "")
        fParagonStorno.CelkovySoucet_TextPo = Me.txtCelkovySoucetPoStorno.Text.Replace(vbLf, "")
        fParagonStorno.CelkovySoucet_TextPred_RTF = Me.txtCelkovySoucetPredStorno.Rtf
        fParagonStorno.CelkovySoucet_TextPo_RTF = Me.txtCelkovySoucetPoStorno.Rtf
        fParagonStorno.Zapati_Text = Me.richZapatiStorno.Text.Replace(vbLf, "")
        fParagonStorno.Zapati_RTF = Me.richZapatiStorno.Rtf
        fParagonStorno.PocetRidicichZnakuProOdtrzeni = Me.nmPocetRidicichZnakuStorno.Value
        fParagonStorno.ZarovnavatCastkyNaPocetZnaku = Me.nmZarovnavatCastkyStorno.Value
        fParagonStorno.DelkaNazvuPolozky = Me.nmDelkaPolozkyStorno.Value
        fParagonStorno.ImpulzProOtevreniZasuvky = Me.nmImpulzOtevreniZasuvkyStorno.Value
        fParagonStorno.PosunOPocetRadku = Me.nmPosunPocetRadkuStorno.Value
        fParagonStorno.RidiciZnak_Prvni = Me.txtPrvniRidiciZnakStorno.Text
        fParagonStorno.RidiciZnak_Druhy = Me.txtDruhyiRidiciZnakStorno.Text
        fParagonStorno.RidiciZnak_Treti = Me.txtTretiRidiciZnakStorno.Text

        Return fParagonStorno
    End Function

    ''' <summary>
    ''' Writes the three layouts as built from the controls at this moment. It then writes serport,
    ''' which already holds the serial values chosen through the ValueChanged handlers.
    ''' </summary>
    Public Sub SaveSetting()
        'TISKOVKA

        Core.hardware.FM520_ParagonNavrh.SaveParagonDesign(Me.GetParagonOrigo())
        Core.hardware.FM520_ParagonNavrhKopie.SaveParagonDesign(Me.GetParagonKopie())
        Core.hardware.FM520_ParagonNavrhStorno.SaveParagonDesign(Me.GetParagonStorno())

        'Ulozeni nastaveni serial portu do XML tiskarny
        Core.hardware.FM520_SerialPortSettings.SaveSerPortSettings(serport)
    End Sub

    'TISKARNA

    Private Sub cboPort_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPort.ValueChanged
        ' Ignored during loading. Afterwards, each handler copies the DataValue of the newly
        ' selected item into the matching serport field, so serport follows the combos until it is
        ' saved.
        If frmloaded Then
            serport.Port = cboPort.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboBaud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBaud.ValueChanged
        If frmloaded Then
            serport.Baud = cboBaud.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboParity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboParity.ValueChanged
        If frmloaded Then
            serport.Parity = cboParity.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboStop_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStop.ValueChanged
        If frmloaded Then
            serport.StopBits = cboStop.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboData.ValueChanged
        If frmloaded Then
            serport.DataBits = cboData.SelectedItem.DataValue
        End If
    End Sub

    Private Sub cboHandshake_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHandshake.ValueChanged
        If frmloaded Then
            serport.HandShake = cboHandshake.SelectedItem.DataValue
        End If
    End Sub

    Private Sub nmTimeOut_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmTimeOut.ValueChanged
        If frmloaded Then
            ' The timeout comes from the numeric control's Value rather than from a combo item.
            serport.TimeOutInterval = nmTimeOut.Value
        End If
    End Sub

    Private Sub chkUseFiskal_CheckedChange(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
    End Sub

    ''' <summary>
    ''' Sends a test text using the values currently selected in the controls, not the saved
    ''' serport, so settings can be tried before saving. Only the port selection is checked first;
    ''' if no port is selected, the message is shown and no connection is attempted.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If cboPort.SelectedItem Is Nothing Then
            MsgBox("Nepodařilo se otevřít seriový port")
            Exit Sub
        End If
        ' The port is passed by the item's DisplayText, while every other parameter uses the
        ' DataValue of its item.
        sp = New FM520Control(cboPort.SelectedItem.DisplayText, cboBaud.SelectedItem.DataValue, _
                              cboData.SelectedItem.DataValue, cboStop.SelectedItem.DataValue, _
                              cboParity.SelectedItem.DataValue, _
                              cboHandshake.SelectedItem.DataValue, nmTimeOut.Value)

        If (sp.IsOpen) Then
            ' "<LF>" is appended so the test text ends with the line end placeholder. Any status
            ' other than OK is turned into a message through GetErrorString.
            Dim res As FM520Control.NavratovyStav = sp.VolnyText(txtVolnytext.Text & "<LF>")
            If res <> FM520Control.NavratovyStav.OK Then
                MsgBox(FM520Control.GetErrorString(res))
            End If
        Else
            MsgBox("Nepodařilo se otevřít seriový port")
        End If

        ' Reached after an open failure as well as after a send, whatever status the send
        ' returned.
        sp.Close()
    End Sub

    ''' <summary>
    ''' Stores the current layouts and serport under a computer name typed into a dialog. Nothing is
    ''' saved unless the dialog closes with OK, and an empty name only shows a message.
    ''' </summary>
    Private Sub copySettings_Click(sender As Object, e As EventArgs) Handles copySettings.Click
        Dim pcname As String
        Using openform As New Core.Setting.Forms.FiskalniModul.InputCompName()
        openform.ShowDialog()
        ' The name is read before DialogResult is checked, but it is used only on the OK path.
        pcname = openform.ComputerName
        If openform.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If pcname <> "" Then
                ' The same GetParagon functions as in SaveSetting build the designs, so unsaved
                ' edits in the controls are included in the copy.
                Core.hardware.FM520_ParagonNavrh.SaveParagonDesign(Me.GetParagonOrigo, pcname)
                Core.hardware.FM520_ParagonNavrhKopie.SaveParagonDesign(Me.GetParagonKopie, pcname)
                Core.hardware.FM520_ParagonNavrhStorno.SaveParagonDesign(Me.GetParagonStorno, pcname)

                'Ulozeni nastaveni serial portu do XML tiskarny
                Core.hardware.FM520_SerialPortSettings.SaveSerPortSettings(serport, pcname)
            Else
                MsgBox("Nezadali jste jméno pracovní stanice.")
            End If
        End If
        End Using

    End Sub

End Class
End Namespace
