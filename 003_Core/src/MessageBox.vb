' Message dialog with a heading, a text and two buttons, which records the clicked button in the
' public Resp field. The constructor stores the button mode, fills the labels and sets the
' localized button captions. Each click handler turns its button into an Enums.MSGResponse value
' based on that stored mode, then closes the form. Callers read Resp after the form closes.
Imports Infragistics.Win

Public Class MessageBox

    Private Typ As Enums.MSGType
    Private Tlacitka As Enums.MSGButon
    Public Resp As Enums.MSGResponse

    Public Sub New(ByVal TypZpravy As Enums.MSGType, ByVal Tlacitka As Enums.MSGButon, ByVal Nadpis As String, ByVal Text As String)

        MyBase.New()
        ' Toto vyžaduje návrhář formulářů Windows.
        InitializeComponent()

        Typ = TypZpravy
        Me.Tlacitka = Tlacitka
        Label1.Text = Nadpis
        LblZprava.Text = Text

        Select Case TypZpravy

            Case Enums.MSGType.Chyba

            Case Enums.MSGType.Informace

            Case Enums.MSGType.Otazka

        End Select

        ' Both modes show the same two buttons with the same captions, so only the click handlers
        ' tell the modes apart.
        Select Case Tlacitka

            Case Enums.MSGButon.AnoNe

                Me.BtnCancel.Visible = True
                Me.BtnOK.Visible = True
                Me.BtnCancel.Text = Translator.LocalizedStringByKey("<LS:2377#>")
                Me.BtnOK.Text = Translator.LocalizedStringByKey("<LS:2376#>")

            Case Enums.MSGButon.Zavrit

                Me.BtnCancel.Visible = True
                Me.BtnOK.Visible = True
                Me.BtnCancel.Text = Translator.LocalizedStringByKey("<LS:2377#>")
                Me.BtnOK.Text = Translator.LocalizedStringByKey("<LS:2376#>")

        End Select

        ' Resp starts as Nic, so closing the form without clicking a button leaves Nic.
        Me.Resp = Enums.MSGResponse.Nic
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Select Case Tlacitka

            Case Enums.MSGButon.AnoNe
                Me.Resp = Enums.MSGResponse.Ano

            Case Enums.MSGButon.Zavrit
                Me.Resp = Enums.MSGResponse.Nic

        End Select
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        ' For AnoNe, Cancel means Ne; for Zavrit it means Zavrit. Any other mode leaves Resp
        ' unchanged.
        Select Case Tlacitka

            Case Enums.MSGButon.AnoNe
                Me.Resp = Enums.MSGResponse.Ne

            Case Enums.MSGButon.Zavrit
                Me.Resp = Enums.MSGResponse.Zavrit

        End Select
        Me.Close()

    End Sub
End Class
