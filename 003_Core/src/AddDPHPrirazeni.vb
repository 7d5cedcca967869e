''' <summary>
''' Dialog that edits one UCTO_SET_DPH row by ID: the constructor loads the row, showing its
''' Description and passing cboCleneni with the stored DPHID to Seznam_CleneniDPH. Nothing is
''' written until the form closes with OK, when the selected DataValue is saved as DPHID.
''' </summary>
Public Class AddDPHPrirazeni

    ''' <summary>
    ''' Stays -1 until the constructor sets it, and both queries select the row by this value.
    ''' </summary>
    Dim iID As Integer = -1

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean
        ValidateForm = True
    End Function

    Public Sub New(ByVal ID As Integer)
        MyBase.New()

        'Tento hovor je vyžadován Návrhářem.
        InitializeComponent()
        iID = ID ' je to edit
        ' Must follow InitializeComponent, because Nacist writes into the form's controls.
        Nacist()

    End Sub

    Private Sub Nacist()
        Dim VCmd As New SqlClient.SqlCommand("SELECT * FROM UCTO_SET_DPH WHERE ID=" & iID, Core.NETCore.Database.Connection)
        Dim VR As SqlClient.SqlDataReader = VCmd.ExecuteReader

        If VR.Read Then
            lblTypPolozky.Text = VR("Description") & ""
            Ucto.DPH.UI.DefaultInstance.Seznam_CleneniDPH(cboCleneni, Val(VR("DPHID") & ""))
        End If
        ' If no row matches, the label and combo keep their designer state.
        Core.NETCore.Database.Close(VR, VCmd)
    End Sub

    Private Sub Ulozit()
        Dim VCmd As New SqlClient.SqlCommand("UPDATE UCTO_SET_DPH SET DPHID=@DPHID WHERE ID=" & iID, Core.NETCore.Database.Connection)
        ' Needs an item selected in cboCleneni when saving.
        VCmd.Parameters.AddWithValue("@DPHID", cboCleneni.SelectedItem.DataValue)
        VCmd.ExecuteNonQuery()
        Core.NETCore.Database.Close(VCmd)
    End Sub

    Private Sub AddDPHPrirazeni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancel closes without saving; a False from ValidateForm keeps the dialog open.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
            Else
                e.Cancel = True
            End If
        End If
    End Sub


End Class
