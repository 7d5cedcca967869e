''' <summary>
''' Read-only dialog showing one ClassUcet record as four labels, each pairing a zero-padded number
''' with its name. Names are looked up in three tables by Cislo. The constructor stores the record
''' and fills the labels immediately, so the caller only constructs the form and shows it.
''' </summary>
Public Class ShowPredkontace
    Dim iUcet As New AX_Predkontace.ClassUcet
    Sub New(ByVal Ucet As AX_Predkontace.ClassUcet)
        MyBase.New()
        InitializeComponent()
        iUcet = Ucet
        ' Must follow InitializeComponent and the iUcet assignment, because it reads both the
        ' labels and the stored record.
        Nacist()
    End Sub
    Private Sub Nacist()
        LblAkce.Text = Format(iUcet.Action, "#000") & " - " & GetNazevAkce(iUcet.Action)
        LblSynt_User.Text = Format(iUcet.User_Syntetic, "#000") & " - " & GetNazevZarazeni(iUcet.User_Syntetic)
        ' The six-digit text is parsed back to an integer for the lookup; for example, 4321 shows
        ' as "004321" and queries Cislo 4321.
        LblUcet.Text = Format(iUcet.SynteticAnylytic, "#000000") & " - " & GetNazevUctu(CInt(Val(Format(iUcet.SynteticAnylytic, "#000000"))))
        LblAn_User.Text = Format(iUcet.User_Anylytic, "#000") & " - " & GetNazevZarazeni(iUcet.User_Anylytic)
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Function GetNazevUctu(ByVal cislo As Integer) As String
        Dim rec As New ADODB.Recordset
        ' Takes Nazev from the first matching row; appending "" turns a null Nazev into an empty
        ' string before trimming.
        Call rec.Open("SELECT * from UCTO_Predkontace WHERE Cislo=" & cislo, CurrentConnection.mdCurrent.ADO, 2, 3)
        If Not rec.EOF Then
            GetNazevUctu = Trim(rec.Fields("Nazev").Value & "")
        Else
            ' A missing row yields this localized fallback text instead of an error; the other two
            ' lookups do the same.
            GetNazevUctu = Translator.LocalizedStringByKey("<LS:795#>")
        End If
        Call rec.Close()
        rec = Nothing
    End Function
    Private Function GetNazevZarazeni(ByVal ID As Integer) As String
        Dim rec As New ADODB.Recordset
        Call rec.Open("SELECT * from Ucto_Zarazeni WHERE Cislo=" & ID, CurrentConnection.mdCurrent.ADO, 2, 3)
        If Not rec.EOF Then
            GetNazevZarazeni = Trim(rec.Fields("Nazev").Value & "")
        Else
            GetNazevZarazeni = Translator.LocalizedStringByKey("<LS:795#>")
        End If
        Call rec.Close()
        rec = Nothing
    End Function

    Private Function GetNazevAkce(ByVal ID As Integer) As String
        Dim rec As New ADODB.Recordset
        Call rec.Open("SELECT * from UCTO_akce WHERE Cislo=" & ID, CurrentConnection.mdCurrent.ADO, 2, 3)
        If Not rec.EOF Then
            GetNazevAkce = Trim(rec.Fields("Nazev").Value & "")
        Else
            GetNazevAkce = Translator.LocalizedStringByKey("<LS:795#>")
        End If
        Call rec.Close()
        rec = Nothing
    End Function

End Class
