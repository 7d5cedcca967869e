' Shows and edits one row of the FILES table, picked by the ID given to the constructor, as a
' file-properties dialog. The constructor calls Nacist, which fills the labels, icons and backup
' controls from that row. Closing with OK runs ValidateForm and then Ulozit, which writes the name
' and backup settings back to the same row. Cancel closes without writing. SetTlacitka keeps the
' version-count box enabled only while backups are checked.
Imports Core.IO.Files.Enums

Public Class FrmSoubor
    ''' <summary>
    ''' Row ID used by both Nacist and Ulozit; it is set before loading, so the -1 default is never
    ''' queried.
    ''' </summary>
    Private iIDFile As Integer = -1


    Sub New(ByVal IDFile As Integer)

        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()

        ' Přidejte libovolnou inicializaci za volání funkce InitializeComponent().
        iIDFile = IDFile
        Nacist()
    End Sub

    Private Sub FrmSoubor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Nacist has already made this choice, but that ran from the constructor before the form
        ' was shown; this repeats it once loading starts.
        If Modal = False Then Me.MinimizeBox = True Else Me.MinimizeBox = False
    End Sub

    Private Sub Nacist()

        If Modal = False Then Me.MinimizeBox = True Else Me.MinimizeBox = False

        Dim rsData As New ADODB.Recordset

        rsData.Open("SELECT * from FILES where ID=" & iIDFile & " ", Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try
        If rsData.EOF = False Then


            ' Appending "" turns a Null field into an empty string before lookup, and the same
            ' pattern guards every field read below.
            Dim prFileType As Core.IO.Files.FileTypeInfo.FileType = Core.IO.Files.FileTypeInfo.GetFileTypeInfo(rsData.Fields("F_Pripona").Value & "")

            Me.LblTyp.Text = prFileType.Popis
            Me.Icon = prFileType.Ikona_16_16
            Me.ImgIcon.Image = prFileType.Ikona_32_32.ToBitmap()

            ' LblTyp is filled first so the ValueChanged handler raised here builds the title as
            ' "name (type)".
            Me.TxtNazev.Text = Trim(rsData.Fields("F_Nazev").Value & "")
            Me.LblAdresar.Text = Trim(rsData.Fields("F_Adresar").Value & "")

            Me.LblInsert.Text = Core.DateTime.mdDateTime.DateTimeFromString(rsData.Fields("Datum_Insert").Value & "")
            Me.LblRead.Text = Core.DateTime.mdDateTime.DateTimeFromString(rsData.Fields("Datum_Read").Value & "")
            Me.LblEdit.Text = Core.DateTime.mdDateTime.DateTimeFromString(rsData.Fields("Datum_Update").Value & "")


            ' Val returns 0 for an empty or Null value, so a missing flag leaves the box
            ' unchecked.
            If Val(rsData.Fields("Zalohy").Value & "") = 1 Then
                Me.ChkBackUp.Checked = True
            Else
                Me.ChkBackUp.Checked = False
            End If

            ' A stored count outside the control's Minimum to Maximum range makes this assignment
            ' throw, and the Finally block still closes the recordset.
            Me.nm_PocetVerzi.Value = Val(rsData.Fields("Zalohy_Pocet").Value & "")


            ' Sizes under 1024 show as bytes, which includes 1000 to 1023 because this branch is
            ' tested first. For example, 2300 gives 2.3, printed as "2 KB" with "#0", and 2500000
            ' gives "2.5 MB".
            If Val(rsData.Fields("F_Velikost").Value & "") < 1024 Then
                Me.LblVelikost.Text = Format(Val(rsData.Fields("F_Velikost").Value & ""), "#0") & " B"
            ElseIf Val(rsData.Fields("F_Velikost").Value & "") >= 1000 And Val(rsData.Fields("F_Velikost").Value & "") < 1000 * 1000 Then
                Me.LblVelikost.Text = Format(Val(rsData.Fields("F_Velikost").Value & "") / 1000, "#0") & " KB"
            ElseIf Val(rsData.Fields("F_Velikost").Value & "") >= 1000 * 1000 Then
                Me.LblVelikost.Text = Format(Val(rsData.Fields("F_Velikost").Value & "") / (1000 * 1000), "#0.0") & " MB"
            End If

            Dim iEncryptAlg As Double
            ' Algorithm IDs map as 1 AES_Rijndael, 2 DES_RC2, 3 DES_TripleDES and 4
            ' DES_CryptoService. Any other ID leaves the label at its designer text.
            If Val(rsData.Fields("Encrypted").Value & "") = 1 Then
                iEncryptAlg = Val(rsData.Fields("Encrypted_IDAlg").Value & "")

                If iEncryptAlg = 1 Then
                    Me.LblEncrypt.Text = "ANO (" & IO.Files.Enums.CryptoAlgorithm.AES_Rijndael.ToString & " 128 bit)"
                ElseIf iEncryptAlg = 4 Then
                    Me.LblEncrypt.Text = "ANO (" & IO.Files.Enums.CryptoAlgorithm.DES_CryptoService.ToString & " 128 bit)"
                ElseIf iEncryptAlg = 2 Then
                    Me.LblEncrypt.Text = "ANO (" & IO.Files.Enums.CryptoAlgorithm.DES_RC2.ToString & " 128 bit)"
                ElseIf iEncryptAlg = 3 Then
                    Me.LblEncrypt.Text = "ANO (" & IO.Files.Enums.CryptoAlgorithm.DES_TripleDES.ToString & " 128 bit)"
                End If

            Else
                Me.LblEncrypt.Text = "NE"
            End If

        End If
        Finally
        rsData.Close()
        rsData = Nothing
        End Try
        ' Needed because setting Checked to its current value raises no CheckedChanged, so the
        ' version box would otherwise stay in its designer state.
        SetTlacitka()

    End Sub
    Private Sub Ulozit()
        Dim rsData As New ADODB.Recordset

        rsData.Open("SELECT * from FILES where ID=" & iIDFile & " ", Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Only the name, the backup flag and the count are written. Dates, size and encryption are
        ' shown but never saved.
        If rsData.EOF = False Then


            With Me
                rsData.Fields("F_Nazev").Value = .TxtNazev.Text

                If .ChkBackUp.Checked = True Then
                    rsData.Fields("Zalohy").Value = 1
                Else
                    rsData.Fields("Zalohy").Value = 0
                End If

                rsData.Fields("Zalohy_Pocet").Value = Me.nm_PocetVerzi.Value

            End With

            rsData.Update()

        End If
        rsData.Close()
        rsData = Nothing

    End Sub
    Private Sub FrmSoubor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Select Case Me.DialogResult

            Case Windows.Forms.DialogResult.OK
                ' ValidateForm returns True for every input, so an OK close always saves. Setting
                ' e.Cancel keeps the form open if validation fails.
                If ValidateForm() = True Then
                    Ulozit()
                Else
                    e.Cancel = True
                End If


        End Select

    End Sub


    Private Function ValidateForm() As Boolean
        ValidateForm = True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtNazev_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNazev.ValueChanged
        Try
            ' Errors are swallowed so a title update can never interrupt typing or loading.
            Me.Text = Me.TxtNazev.Text & " (" & Me.LblTyp.Text & ")"
        Catch

        End Try

    End Sub

    Private Sub ChkBackUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBackUp.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
        If Me.ChkBackUp.Checked = True Then
            Me.nm_PocetVerzi.Enabled = True
        Else
            Me.nm_PocetVerzi.Enabled = False
        End If


    End Sub
End Class
