' Shows a document's payments alongside its header, invoiced total and remaining balance. The
' constructor loads the payments control for the document ID, fills the header labels and total
' from the database, then computes the balance. The invoiced and paid amounts are kept as numbers
' in the labels' Tag properties. Set_Tlacitka subtracts them whenever either amount changes.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid


Public Class FrmUhrady
    Dim iIDDoklad As Integer = -1

    Public Sub New(ByVal IDDoklad As Integer)
        InitializeComponent()

        iIDDoklad = IDDoklad

        ' The payments control is loaded before the header. The later Set_Tlacitka calls recompute
        ' the balance once both Tags are set.
        Synaptic_Doklady_Uhrady1.Nacist(IDDoklad)
        ShoDokladInfo()
        Set_Tlacitka()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ShoDokladInfo()
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        rs.Open("SELECT * from DOKLADY where ID=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then
            Me.Text = Translator.LocalizedStringByKey("<LS:80#>") & Trim(rs.Fields("Cislo_Dokladu").Value & "") & Translator.LocalizedStringByKey("<LS:81#>") & Trim(rs.Fields("Datum").Value & "")

            LblDoklad.Text = Trim(rs.Fields("Cislo_Dokladu").Value & "")
            LblDatum.Text = Trim(rs.Fields("Datum").Value & "")
            ' The contact ID is read with Val and converted back to a string before the partner
            ' name lookup.
            LblOdberatel.Text = Core.NETCore.Partneri.Partner.Nazev(Val(rs.Fields("ID_Kontakt").Value & "") & "")

            Select Case Val(rs.Fields("ID_DruhDokladu").Value & "")
                Case 1, 2, 3 '-- OP

                Case Else '-- Ostatní

            End Select

        End If

        rs.Close()
        rs = Nothing

        Dim crs As Core.NETCore.Doklady.UniversalController.CastkaDokladu = Core.NETCore.Doklady.UniversalController.Castka(iIDDoklad)

        LblFakturovano.Text = Format(crs.Castka, "# ### ##0.00")
        ' The Tag keeps the raw number because the label text is formatted and cannot be used in
        ' arithmetic.
        LblFakturovano.Tag = crs.Castka
        LblMena1.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(crs.IDMena, 2)
        ' All three currency labels show the document's currency.
        LblMena2.Text = LblMena1.Text
        LblMena3.Text = LblMena1.Text

        Set_Tlacitka()
    End Sub

    Private Sub Synaptic_Doklady_Uhrady1_event_ZmenaCastky(ByVal Castka As Double) Handles Synaptic_Doklady_Uhrady1.event_ZmenaCastky
        ' Raised by the payments control with its new paid total.
        LblUhrazeno.Text = Format(Castka, "# ### ##0.00")
        LblUhrazeno.Tag = Castka

        Set_Tlacitka()
    End Sub

    Public Sub Set_Tlacitka()
        Try
            ' Balance is invoiced minus paid, e.g. 1200.50 - 200 = 1000.50. If the subtraction
            ' throws, zero is shown.
            LblZbyvaUhradit.Text = Format(LblFakturovano.Tag - LblUhrazeno.Tag, "# ### ##0.00")
        Catch
            LblZbyvaUhradit.Text = Format(0, "# ### ##0.00")
        End Try


    End Sub

    Private Sub IxlezaCaption1_Load(sender As Object, e As EventArgs) Handles IxlezaCaption1.Load

    End Sub
End Class
