''' <summary>
''' Shows whether one warehouse row in PROVOZOVNY_CIS_Sklady is archived and lets the user archive
''' or reactivate it. The constructor loads the row; when it exists, only the button for the
''' opposite state is enabled. Each action button sets a DialogResult and closes the form, and the
''' Closing handler then validates and writes the change, or cancels the close if validation fails.
''' iIDDuvod carries the reason ID read at load time into the archive write.
''' </summary>
Public Class Frm_Archivace_Sklad
    Public iIDSklad As Integer = -1
    ''' <summary>
    ''' Holds -1 unless the loaded row was archived; Ulozit_Zamek writes this value back as the
    ''' reason.
    ''' </summary>
    Private iIDDuvod As Integer = -1
    Public Sub New(ByVal IDSklad As Integer)
        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        iIDSklad = IDSklad
        ' Must run after InitializeComponent because it writes to the labels and buttons.
        Nacist()
        ' Přidat libovolnou inicializaci za volání InitializeComponent().
    End Sub

    Private Sub Nacist()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & iIDSklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            ' Appending "" turns a Null field into "", which Val reads as 0, so a Null Archivace
            ' counts as not archived.
            If Val(rst.Fields("Archivace").Value & "") = 1 Then
                LblText.Text = Translator.LocalizedString(1710) '"Sklad je archivován" 
                LblUzivatel.Text = Uzivatele.Uzivatel.JmenoUzivatele(Val(rst.Fields("Archivace_IDUzivatel").Value & ""))
                LblDatum.Text = Trim(rst.Fields("Archivace_Datum").Value & "")
                iIDDuvod = Val(rst.Fields("Archivace_IDDuvod").Value & "")

                BtnAktivace.Enabled = True
                BtnArchivace.Enabled = False
            Else
                LblText.Text = Translator.LocalizedString(1711) '"Sklad není archivován" 
                LblUzivatel.Text = Translator.LocalizedString(1712) '"---"
                LblDatum.Text = Translator.LocalizedString(1712) '"---"
                iIDDuvod = -1

                BtnAktivace.Enabled = False
                BtnArchivace.Enabled = True
            End If
        End If
        ' If no row matches iIDSklad, the labels and buttons keep their designer state.
        rst.Close()
        rst = Nothing
    End Sub
    Private Sub Ulozit_Zamek()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & iIDSklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            rst.Fields("Archivace").Value = 1
            rst.Fields("Archivace_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID
            ' The timestamp comes from the server clock, not the local machine.
            rst.Fields("Archivace_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
            rst.Fields("Archivace_IDDuvod").Value = iIDDuvod
            rst.Update()

        End If
        rst.Close()
        rst = Nothing
    End Sub
    Private Sub Ulozit_Odemk()
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & iIDSklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            rst.Fields("Archivace").Value = 0
            ' Resets the fields to -1 and a Nothing date, the values Nacist shows as "not
            ' archived".
            rst.Fields("Archivace_IDUzivatel").Value = -1
            rst.Fields("Archivace_Datum").Value = Nothing
            rst.Fields("Archivace_IDDuvod").Value = -1
            rst.Update()
        End If
        rst.Close()
        rst = Nothing
    End Sub


    Public Function Validate_Zamek() As Boolean

        ' Archiving needs only a password confirmation.
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Return False
        Return True

    End Function

    Public Function Validate_Odemk() As Boolean
        ' Reactivating needs a supervisor and then a password confirmation.
        If Not CurrentConnection.mdCurrent.User.IsSupervisor Then
            MsgBox(Translator.LocalizedString(1713)) '"Nemáte oprávnění odemknout tuto položku.	"
            Return False
        End If

        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Return False
        Return True

    End Function

    Private Sub FrmZamek_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' OK means archive and Yes means reactivate. Any other result closes the form without
        ' writing. Setting e.Cancel keeps the dialog open after a failed validation.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If Validate_Zamek() Then Ulozit_Zamek() Else e.Cancel = True

            Case Windows.Forms.DialogResult.Yes
                If Validate_Odemk() Then Ulozit_Odemk() Else e.Cancel = True

        End Select
    End Sub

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
