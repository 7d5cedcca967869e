' A dialog for picking a warehouse position: its constructor loads the embedded position list.
' Pressing OK or Enter stores the selected ID, Storno stores -1, and the caller reads IDPozice
' after the dialog closes, checking DialogResult.
Namespace NETCore.SkladovePozice.Forms
Public Class SeznamPozic

#Region "Declarations"

    Private iIDPozice As Integer = -1

    Public ReadOnly Property IDPozice()
        Get
            Return iIDPozice
        End Get
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        AX_SeznamPozic1.Nacist()

    End Sub

#End Region

#Region "Buttons"

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The ID is taken when OK is pressed; it is -1 if no row or several rows are selected,
        ' even with DialogResult OK.
        iIDPozice = AX_SeznamPozic1.IDPozice
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        iIDPozice = -1
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "Keyboard"

    Private Sub SeznamPozic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter goes through the same path as the OK button.
            btnOK_Click(New Object, EventArgs.Empty)
        End If
    End Sub

#End Region

End Class
End Namespace
