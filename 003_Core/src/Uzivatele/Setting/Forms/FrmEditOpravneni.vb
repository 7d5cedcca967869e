' Hosts an embedded editor that loads an account's permissions, optionally with a group, saves
' them when OK is pressed and then closes; Enter runs the editor's search.
Namespace Uzivatele.Setting.Forms
Public Class FrmEditOpravneni
    Dim iIDUcet As Integer = -1
    ''' <summary>
    ''' Stays -1 when the account-only constructor is used.
    ''' </summary>
    Dim iIDSkupina As Integer = -1

    Public Sub New(ByVal IDUcet As Integer, ByVal IDSkupina As Integer)
        MyBase.New()
        InitializeComponent()
        Me.iIDUcet = IDUcet
        Me.iIDSkupina = IDSkupina
        Synaptic_Opravneni_Editor1.Nacist(IDUcet, IDSkupina)
    End Sub

    Public Sub New(ByVal IDUcet As Integer)
        MyBase.New()
        InitializeComponent()
        Me.iIDUcet = IDUcet
        Me.iIDSkupina = -1
        Synaptic_Opravneni_Editor1.Nacist(IDUcet, -1)
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Saving runs before closing, whereas Storno closes without saving.
        Synaptic_Opravneni_Editor1.Ulozit_Opravneni()
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub

    Private Sub FrmEditOpravneni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only Enter triggers a search; other keys are ignored here.
            Synaptic_Opravneni_Editor1.Search()
        End If
    End Sub

End Class
End Namespace
