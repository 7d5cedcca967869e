''' <summary>
''' Dialog that loads the bookkeeping templates control, pre-filtered by the passed account's
''' analytic value when it has one, and turns the chosen row into an account string. OK builds the
''' string, stores it for UcetToString, returns DialogResult.OK and closes.
''' </summary>
Public Class GetPredkontace
    Public iUcet As New AX_Predkontace.ClassUcet

    'Zobrazuje Predkontace a zaoskluje uzivateli zmenu ucet v predkontacich znovu
    '

    Public Sub New(ByVal Ucet As AX_Predkontace.ClassUcet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        iUcet = Ucet
        ' Add any initialization after the InitializeComponent() call.
        If Ucet.SynteticAnylytic <> Nothing Then
            Ucto_Predkontace1.TxtFind.Text = Ucet.SynteticAnylytic
            Ucto_Predkontace1.Nacist(Ucet.SynteticAnylytic)
        Else
            Ucto_Predkontace1.Nacist()
        End If

        Me.Text = iUcet.Ucet

    End Sub
    ''' <summary>
    ''' Stays empty until OK is clicked, so UcetToString returns "" if the dialog is closed any
    ''' other way.
    ''' </summary>
    Dim StrUcet As String = ""
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Public ReadOnly Property UcetToString As String
        Get
            Return StrUcet
        End Get
    End Property

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Dim d As String = ""
        d = "000"
        d += "-"
        d += "000"
        d += "-"
        ' Only the first selected row counts; Cislo 42 gives "000042" and the result
        ' "000-000-000042-000", while an empty cell gives Val 0 and "000000".
        If Ucto_Predkontace1.Grd.Selected.Rows.Count > 0 Then d += Format(Val(Ucto_Predkontace1.Grd.Selected.Rows(0).Cells("Cislo").Value & ""), "#000000") 'Leading zero for cislo
        If Ucto_Predkontace1.Grd.Selected.Rows.Count = 0 Then d += "000000"

        d += "-"
        d += "000"
        StrUcet = d

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub GetPredkontace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any exception from focusing is ignored; Activated repeats this so the search box
            ' regains focus whenever the form is reactivated.
            Ucto_Predkontace1.TxtFind.Focus()
        Catch
        End Try
    End Sub

    Private Sub GetPredkontace_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            Ucto_Predkontace1.TxtFind.Focus()
        Catch
        End Try
    End Sub
End Class
