''' <summary>
''' Dialog that lets the caller choose between OptOtevrena and OptNova for IDDodavatel. The
''' constructor enables and preselects OptOtevrena only when MdCore.df.ZASILKY_IDOtevrene returns
''' something other than -1; otherwise it disables OptOtevrena and checks OptNova. BtnOK closes the
''' dialog with OK, and BtnStorno closes it with Cancel.
''' </summary>
Public Class FrmZasilkaDodavateliPostup

    Public Sub New(ByVal IDDodavatel As Int32)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If MdCore.df.ZASILKY_IDOtevrene(IDDodavatel) <> -1 Then
            OptOtevrena.Enabled = True
            OptOtevrena.Checked = True
        Else
            OptOtevrena.Enabled = False
            OptNova.Checked = True
        End If

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
