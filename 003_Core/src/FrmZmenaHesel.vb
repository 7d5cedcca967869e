''' <summary>
''' Lets the signed-in account change its login and the values in its Heslo, Heslo_2, Heslo_3 and
''' PIN columns, each through its own button. Every change reopens the account's row in
''' UZIVATELE_Ucty, selected by the current user's IDAccount on the shared ADO connection, and
''' writes back through the same recordset. Each change method first checks the text boxes (at least
''' four characters, plus a matching confirmation where the form has one). It then compares the
''' stored value with the typed old value before overwriting it. Nacist fills the login box from the
''' same row; it is public and not called here, so loading depends on an outside caller.
''' </summary>
Public Class FrmZmenaHesel

#Region "Fnkce pro přihlášení"

    Public Sub Nacist()
        Dim RS1 As New ADODB.Recordset

        ' Cursor type 2 and lock type 3 are ADO's dynamic cursor and optimistic locking, which
        ' keep the row writable so Update can save field changes.
        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        ' EOF means no row matched the account ID, and the login box then keeps whatever text it
        ' had.
        If RS1.EOF = False Then
            TxtLogin.Text = Trim(RS1.Fields("Login").Value & "")
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
    End Sub

    Private Sub ZmenitLogin()
        Dim RS1 As New ADODB.Recordset

        ' Only a login made wholly of spaces is refused here; the length check below counts
        ' untrimmed text, so " ab " (length 4) passes and is saved with its spaces.
        If Trim(TxtLogin.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:833#>"), MsgBoxStyle.Information)
            Return
        End If

        If Len(TxtLogin.Text) < 4 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:834#>"), MsgBoxStyle.Information)
            Return
        End If
        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        If RS1.EOF = False Then
            RS1.Fields("Login").Value = TxtLogin.Text
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
        MsgBox(Translator.LocalizedStringByKey("<LS:835#>"), MsgBoxStyle.Information)
    End Sub

    Private Sub ZmenitHeslo1()
        Dim RS1 As New ADODB.Recordset

        ' Len counts characters, so "abc" (3) is refused and "abcd" (4) accepted, before the
        ' database is touched.
        If Len(TxtHeslo_New.Text) < 4 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:836#>"), MsgBoxStyle.Information)
            Return
        End If

        ' The confirmation must equal the new value exactly; any difference stops the change.
        If TxtHeslo_New.Text <> TxtHeslo_NewConfirm.Text Then
            MsgBox(Translator.LocalizedStringByKey("<LS:837#>"), MsgBoxStyle.Information)
            Return
        End If
        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        If RS1.EOF = False Then

            ' The stored value is trimmed and a null becomes "" through the & "" concatenation,
            ' but the typed old value is not trimmed, so a trailing space typed by the user makes
            ' the comparison fail.
            If Trim(RS1.Fields("Heslo").Value & "") <> TxtHeslo_Orgin.Text Then
                MsgBox(Translator.LocalizedStringByKey("<LS:838#>"), MsgBoxStyle.Information)
                ' Closing without Update leaves the stored row unchanged.
                RS1.Close()
                Return
            End If

            RS1.Fields("Heslo").Value = TxtHeslo_New.Text
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
        MsgBox(Translator.LocalizedStringByKey("<LS:839#>"), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Same steps as ZmenitHeslo1, applied to Heslo_2 with TxtHeslo2 as the old value and fixed
    ''' Czech messages instead of localized keys.
    ''' </summary>
    Private Sub ZmenitHeslo2()
        Dim RS1 As New ADODB.Recordset

        If Len(TxtHeslo2_New.Text) < 4 Then
            MsgBox("Nové heslo je příliš krátké, zadejte alespoň 4 znaky !", MsgBoxStyle.Information)
            Return
        End If

        If TxtHeslo2_New.Text <> TxtHeslo2_NewConfirm.Text Then
            MsgBox("Nové heslo a heslo pro potvrzení se neshodují, zkuste to znovu !", MsgBoxStyle.Information)
            Return
        End If
        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        If RS1.EOF = False Then

            If Trim(RS1.Fields("Heslo_2").Value & "") <> TxtHeslo2.Text Then
                MsgBox("Původní heslo není zadáno správně, zkuste to znovu !", MsgBoxStyle.Information)
                RS1.Close()
                Return
            End If

            RS1.Fields("Heslo_2").Value = TxtHeslo2_New.Text
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
        MsgBox("Heslo pro potvrzování bylo úspěšně změněno !", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Same steps again for Heslo_3, with TxtHeslo3 as the old value.
    ''' </summary>
    Private Sub ZmenitHeslo3()
        Dim RS1 As New ADODB.Recordset

        If Len(TxtHeslo3_New.Text) < 4 Then
            MsgBox("Nové heslo je příliš krátké, zadejte alespoň 4 znaky !", MsgBoxStyle.Information)
            Return
        End If

        If TxtHeslo3_New.Text <> TxtHeslo3_NewConfirm.Text Then
            MsgBox("Nové heslo a heslo pro potvrzení se neshodují, zkuste to znovu !", MsgBoxStyle.Information)
            Return
        End If
        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        If RS1.EOF = False Then

            If Trim(RS1.Fields("Heslo_3").Value & "") <> TxtHeslo3.Text Then
                MsgBox("Heslo pro pokladnu není zadáno správně, zkuste to znovu !", MsgBoxStyle.Information)
                RS1.Close()
                Return
            End If

            RS1.Fields("Heslo_3").Value = TxtHeslo3_New.Text
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
        MsgBox("Heslo pro uživatele bylo úspěšně změněno !", MsgBoxStyle.Information)
    End Sub

#End Region

#Region "Funkce pro PIN"

    ''' <summary>
    ''' The PIN has no confirmation box, so only the length and the old PIN are checked before it is
    ''' overwritten.
    ''' </summary>
    Private Sub ZmenitPIN()
        Dim RS1 As New ADODB.Recordset

        If Len(TxtPIN_New.Text) < 4 Then
            MsgBox("Nové PIN je příliš krátké, zadejte alespoň 4 znaky !", MsgBoxStyle.Information)
            Return
        End If

        RS1.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)

        If RS1.EOF = False Then

            If Trim(RS1.Fields("PIN").Value & "") <> TxtPIN.Text Then
                MsgBox("Původní PIN není zadán správně, zkuste to znovu !", MsgBoxStyle.Information)
                RS1.Close()
                Return
            End If

            RS1.Fields("PIN").Value = TxtPIN_New.Text
            RS1.Update()
        End If
        RS1.Close()
        RS1 = Nothing
        MsgBox("PIN pro přihlášení do systému bylo úspěšně změněno !", MsgBoxStyle.Information)
    End Sub

#End Region

    ''' <summary>
    ''' Each button handler just forwards to its change method, and the form stays open afterwards;
    ''' only BtnCancel closes it.
    ''' </summary>
    Private Sub BtnZmenitLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZmenitLogin.Click
        ZmenitLogin()
    End Sub

    Private Sub BtnZmenitHeslo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZmenitHeslo.Click
        ZmenitHeslo1()
    End Sub

    Private Sub BtnZmenitHeslo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZmenitHeslo2.Click
        ZmenitHeslo2()
    End Sub

    Private Sub BtnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPin.Click
        ZmenitPIN()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Close()
    End Sub

    Private Sub BtnZmenitHeslo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZmenitHeslo3.Click
        ZmenitHeslo3()
    End Sub

    Private Sub ChkHlaska_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
