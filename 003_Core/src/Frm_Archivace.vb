''' <summary>
''' A form that archives or reactivates one user record in the UZIVATELE table. Nacist shows the
''' record's archive state and enables only the button that applies. The buttons just set
''' DialogResult and close the form; the Closing handler then runs the matching validation and save,
''' and it cancels the close if validation fails. iIDDuvod carries the chosen reason from
''' Validate_Zamek to Ulozit_Zamek.
''' </summary>
Public Class Frm_Archivace

    Public iIDUzivatel As Integer = -1
    ''' <summary>
    ''' Archive reason ID, or -1 for none. Nacist or Validate_Zamek sets it, and Ulozit_Zamek writes
    ''' it to the record.
    ''' </summary>
    Dim iIDDuvod As Integer = -1

    Public Sub New(ByVal IDUzivatel As Integer)
        InitializeComponent() 'Required by the Windows Form Designer
        Me.iIDUzivatel = IDUzivatel
    End Sub

    ''' <summary>
    ''' Val(... &amp; "") turns a null field into 0, so a null Archivace flag counts as not
    ''' archived. If no row matches, the labels and buttons keep their designer state.
    ''' </summary>
    Public Sub Nacist()
        Dim rsU As New ADODB.Recordset

        rsU.Open("SELECT * from UZIVATELE where ID=" & Me.iIDUzivatel, _
                 CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsU.EOF Then
            If Val(rsU("Archivace").Value & "") = 1 Then
                Me.LblUzivatel.Text = Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(rsU("Archivace_IDUzivatel").Value & "")), "")
                Me.LblDatum.Text = Trim(rsU("Archivace_Datum").Value & "")
                Me.iIDDuvod = CInt(Val(rsU("Archivace_IDDuvod").Value & ""))
                Me.LblDuvodArchivace.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(Me.iIDDuvod, NETCore.Ciselniky.Table.UZIVATELE_ARCH_DUVODY)

                Me.BtnAktivace.Enabled = True
                Me.BtnArchivace.Enabled = False
            Else
                Me.LblUzivatel.Text = Translator.LocalizedStringByKey("<LS:1970#>")
                Me.LblDatum.Text = Translator.LocalizedStringByKey("<LS:1970#>")
                Me.LblDuvodArchivace.Text = Translator.LocalizedStringByKey("<LS:1970#>")
                Me.iIDDuvod = -1

                Me.BtnAktivace.Enabled = False
                Me.BtnArchivace.Enabled = True
            End If
        End If
        rsU.Close()
        rsU = Nothing
    End Sub

    ''' <summary>
    ''' Runs only after Validate_Zamek succeeds, so iIDDuvod already holds the reason picked in the
    ''' dialog. The date comes from the server rather than the local clock. If no row matches,
    ''' nothing is written.
    ''' </summary>
    Public Sub Ulozit_Zamek()
        Dim rsU As New ADODB.Recordset

        rsU.Open("SELECT * from UZIVATELE where ID=" & Me.iIDUzivatel, _
                 CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsU.EOF Then

            rsU("Archivace").Value = 1
            rsU("Archivace_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID
            rsU("Archivace_Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
            rsU("Archivace_IDDuvod").Value = Me.iIDDuvod

            rsU.Update()
        End If
        rsU.Close()
        rsU = Nothing
    End Sub

    ''' <summary>
    ''' Resets the four archive fields to the same values a never-archived record is treated as
    ''' having: flag 0, user -1, no date, reason -1.
    ''' </summary>
    Public Sub Ulozit_Odemk()
        Dim rsU As New ADODB.Recordset

        rsU.Open("SELECT * from UZIVATELE where ID=" & Me.iIDUzivatel, _
                 CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsU.EOF Then

            rsU("Archivace").Value = 0
            rsU("Archivace_IDUzivatel").Value = -1
            rsU("Archivace_Datum").Value = Nothing
            rsU("Archivace_IDDuvod").Value = -1

            rsU.Update()
        End If
        rsU.Close()
        rsU = Nothing
    End Sub

    Public Function Validate_Zamek() As Boolean
        ' Exit Function returns the default False, so the Closing handler cancels and the form
        ' stays open without any message from here.
        If Not Uzivatele.Opravneni.OveritOpravneni(150) Then
            Exit Function
        End If

        Dim f As New FrmArchivaceDuvod()
        f.Nacist("")
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The reason is stored and shown before the password check. If that check then fails,
            ' the label keeps the new reason while nothing is saved.
            Me.iIDDuvod = Archivace.DuvodArchivace.IDDuvodu(f.Tag)
            Me.LblDuvodArchivace.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(Me.iIDDuvod, NETCore.Ciselniky.Table.UZIVATELE_ARCH_DUVODY)
        Else
            Return False
        End If

        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Return False

        Return True
    End Function

    Public Function Validate_Odemk() As Boolean
        ' A non-supervisor gets a message, and the bare Exit Function returns False.
        If Not CurrentConnection.mdCurrent.User.IsSupervisor Then MsgBox(Translator.LocalizedStringByKey("<LS:1971#>"), MsgBoxStyle.Information) : Exit Function

        'Pokud neprojde heslem, pak nedovolim
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Return False

        Return True
    End Function

    ''' <summary>
    ''' OK means archive and Yes means activate, as set by the two buttons. Cancel and any other
    ''' result close the form without saving.
    ''' </summary>
    Private Sub FrmZamek_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                'Zamknu Uzivatele a zavřu
                If Me.Validate_Zamek Then
                    Me.Ulozit_Zamek()
                Else
                    ' Keeps the form open so the user can retry or press Storno.
                    e.Cancel = True
                End If

            Case Windows.Forms.DialogResult.Yes
                'Odemknu Uzivatele a zavřu
                If Me.Validate_Odemk Then
                    Me.Ulozit_Odemk()
                Else
                    e.Cancel = True
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Saving is deferred to the Closing handler, so closing the form by any route with
    ''' DialogResult OK goes through the same validation.
    ''' </summary>
    Private Sub BtnZamk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchivace.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnOdemk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAktivace.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
