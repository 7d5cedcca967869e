Public Class Add_IDMedia
    Dim iID As Integer
    Dim iIDUzivatelUcet As Integer
    Dim iAddNewMode As Boolean = False
    Dim iDefaultActive As Boolean = False

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If iAddNewMode Then
            If ValidateForm() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "Třída"

    Public Sub New(ByVal ID As Integer, IDUzivatelUcet As Integer, ByVal AddNewMode As Boolean)
        Me.InitializeComponent()

        iID = ID
        iAddNewMode = AddNewMode
        iIDUzivatelUcet = IDUzivatelUcet
        ' This runs after the fields are set because the query uses iID.
        Nacist()
    End Sub

#End Region

#Region "Privátní"
    Private Sub Nacist()
        Dim rst As ADODB.Recordset

        rst = New ADODB.Recordset
        rst.Open("SELECT * from Uzivatele_IDMedia WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rst.EOF Then
            ' Appending "" turns a database Null into an empty string before Trim or Val. Val then
            ' yields 0 for a missing user ID.
            txtKodMedia.Text = Trim(rst.Fields("Kod").Value & "")

            txtDůvod.Text = Trim(rst.Fields("Duvod").Value & "")
            txtDatumZavedeni.Text = Trim(rst.Fields("Datum_Prideleni").Value & "")
            txtDatumZruseni.Value = Trim(rst.Fields("Datum_Zruseni").Value & "")
            txtZavedl.Text = Uzivatele.Uzivatel.JmenoUzivatele(Val(rst.Fields("IDUzivatel_Zavedl").Value & ""), "")
            txtZrusil.Text = Uzivatele.Uzivatel.JmenoUzivatele(Val(rst.Fields("IDUzivatel_Zrusil").Value & ""), "")

            If Val(rst.Fields("Aktivni").Value & "") = 1 Then
                chkAktivni.Checked = True
                iDefaultActive = True
            Else
                chkAktivni.Checked = False
                iDefaultActive = False
            End If

        End If
        rst.Close()
        rst = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rst As ADODB.Recordset

        rst = New ADODB.Recordset
        rst.Open("SELECT * from Uzivatele_IDMedia WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rst.EOF Then
            rst.Fields("Kod").Value = Trim(txtKodMedia.Text & "")
            rst.Fields("Duvod").Value = Trim(txtDůvod.Text & "")
            rst.Fields("IDUzivatelUcet").Value = iIDUzivatelUcet
            rst.Fields("IDUzivatel").Value = Uzivatele.Uzivatel.GetIDUzivatele(iIDUzivatelUcet)

            If chkAktivni.Checked Then
                ' Aktivni is stored as 1 or 0. Nacist treats only 1 as active.
                rst.Fields("Aktivni").Value = 1
            Else
                rst.Fields("Aktivni").Value = 0
            End If

            ' The assignment date and the registering user are written only when the record is
            ' created, so editing keeps the originals. Server time is used, not the local clock.
            If iAddNewMode Then
                rst.Fields("Datum_Prideleni").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                rst.Fields("IDUzivatel_Zavedl").Value = CurrentConnection.mdCurrent.User.ID
            End If


            rst.Update()
        End If
        rst.Close()
        rst = Nothing
    End Sub

    Private Sub Add_IDMediaDochazka_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim rst As ADODB.Recordset

        ' Saving happens here rather than in btnOK_Click, so any close with DialogResult OK writes
        ' the record.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then

            Ulozit()

        End If


        'daný záznam smaže pokud se přidává nový a uživatel zruší formulář.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode Then
            ' A new record already exists before this dialog opens, so cancelling in add mode must
            ' delete it. On a modal dialog the title-bar close button also sets DialogResult to
            ' Cancel, which reaches this delete too.
            rst = New ADODB.Recordset
            rst.Open("DELETE Uzivatele_IDMedia  WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

    End Sub

    Private Function ValidateForm() As Boolean
        'Pokud uživatel nezadá žádný kód přeruší se kontrola a platnost formuláře je nastavena na false
        If Trim(txtKodMedia.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2003#>"))
            Return False
        End If

        'Prověření zda zadaný kod existuje.

        If Not ValidateCard(Trim(txtKodMedia.Text)) Then Return False

        Return True
    End Function

    Private Function KodCommand(ByVal Sql As String, ByVal KodKarty As String) As ADODB.Command
        Dim cmd As New ADODB.Command

        cmd.ActiveConnection = CurrentConnection.mdCurrent.ADO
        cmd.CommandText = Sql
        ' The size is at least 1, so an empty code still gets a usable variable-length parameter.
        cmd.Parameters.Append(cmd.CreateParameter("Kod", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, If(Len(KodKarty) > 0, Len(KodKarty), 1), KodKarty))
        Return cmd
    End Function

    Private Function ValidateCard(ByVal KodKarty As String) As Boolean
        Dim rst As ADODB.Recordset
        Dim rst2 As ADODB.Recordset
        Dim ICount As Integer
        Dim IDUzivatelUcet As Integer
        Dim IDUzivatel As Integer

        rst = New ADODB.Recordset
        rst2 = New ADODB.Recordset
        Try
        'Pokud se kod již vyskytuje tak zjistim od kterého uživatele je, a pokud se jedná o uživatele mechanizmu test potencialního prekryti
        rst.Open(KodCommand("SELECT COUNT(ID) as Pocet from Uzivatele_IDMedia WHERE Kod = ?", KodKarty), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rst.EOF Then

            ICount = Val(rst.Fields("Pocet").Value & "")

            ' Zero matches means the code is free. More than one match is treated as an error
            ' state and rejected.
            If ICount = 0 Then
                Return True
            ElseIf ICount = 1 Then

                ' This is read without an EOF check, relying on the count of exactly one just
                ' taken.
                rst2.Open(KodCommand("SELECT IDUzivatelUcet, IDUzivatel from Uzivatele_IDMedia WHERE Kod = ?", KodKarty), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                IDUzivatelUcet = Val(rst2.Fields("IDUzivatelUcet").Value & "")
                IDUzivatel = Val(rst2.Fields("IDUzivatel").Value & "")

                ' Pokud uživatelUcet neni total to uživatelskám účtem, ale uživatel je stejný tedy kouknu na ID uživatele jestli je tato karta opravdu karta tohoto uživatele a ne jeho kartě jinéhio uživatelského účtu.
                If IDUzivatelUcet <> iIDUzivatelUcet And IDUzivatel = Uzivatele.Uzivatel.GetIDUzivatele(iIDUzivatelUcet) Then
                    'Uživateli se vypise doporučení. Na dénou daneho uzivatelskeho účtu je registrovaná karta jímž on daný účet provolal. Tutéž kartu nemíže registrovat se dalším uživatelským účtem daného uživatele. 

                    MsgBox(Translator.LocalizedStringByKey("<LS:2004#>"))
                    Return False

                ElseIf Not IDUzivatelUcet = iIDUzivatelUcet And IDUzivatel <> Uzivatele.Uzivatel.GetIDUzivatele(iIDUzivatelUcet) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2005#>") & Uzivatele.Uzivatel.JmenoUzivatele(IDUzivatel, ""))
                    Return False
                ElseIf IDUzivatelUcet = iIDUzivatelUcet And IDUzivatel = Uzivatele.Uzivatel.GetIDUzivatele(iIDUzivatelUcet) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2006#>"))
                    Return False
                End If

            Else
                ' chybny stav tuto variantu nekontroluju
                Return False
            End If

        Else

            'Nikdo tuto kartu nekontroluje takže se jedná o stav kdy uživatel si natáhl novou kartu a chce jí registrovat ale ještě se s kartou nikdy nepřihlásil. To je ten stav kdy v databazy tato karta registrovaná není a nemá ani zanesenou detekci v log.

            Return True
        End If
        Finally
            If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
            If rst2.State = ADODB.ObjectStateEnum.adStateOpen Then rst2.Close()
        End Try

    End Function


#End Region
End Class
