Imports System.Data.SqlClient
''' <summary>
''' Used by its caller (Setting sctlSetFT4000): assigns the FT4000 module's payment kind to one
''' payment method (DOKLADY_CIS_FormyUhrady.FiskalFormaUhrady). OK saves and closes with OK.
''' </summary>
Public Class FT4000EditFormaUhrady
    Inherits System.Windows.Forms.Form

    Private ReadOnly iID As Integer
    Friend WithEvents lblFormaUhrady As System.Windows.Forms.Label
    Friend WithEvents cboFiskalForma As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnStorno As System.Windows.Forms.Button

    ''' <summary>
    ''' Pairs a fiscal payment kind with its Czech caption. ToString returns the caption, which is
    ''' what the ComboBox shows for each item.
    ''' </summary>
    Private Class Volba
        Public Hodnota As hardware.FT4000Control.FormaUhrady
        Public Text As String
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>
    ''' The controls are built in code and the choices added before Nacist runs, because Nacist
    ''' selects among those items.
    ''' </summary>
    Public Sub New(ByVal IDFormaUhrady As Integer)
        iID = IDFormaUhrady
        lblFormaUhrady = New System.Windows.Forms.Label With {.Location = New Point(12, 12), .Size = New Size(300, 20)}
        cboFiskalForma = New System.Windows.Forms.ComboBox With {.Location = New Point(12, 40), .Size = New Size(300, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .Name = "cboFiskalForma"}
        btnOK = New System.Windows.Forms.Button With {.Text = "OK", .Location = New Point(156, 76), .Size = New Size(75, 23), .Name = "btnOK"}
        ' Storno closes the dialog with Cancel through its DialogResult alone, so nothing is
        ' written.
        btnStorno = New System.Windows.Forms.Button With {.Text = "Storno", .Location = New Point(237, 76), .Size = New Size(75, 23), .DialogResult = DialogResult.Cancel}
        Me.Controls.AddRange(New Control() {lblFormaUhrady, cboFiskalForma, btnOK, btnStorno})
        Me.ClientSize = New Size(324, 111)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' Enter goes to btnOK. Since btnOK has no DialogResult of its own, its Click handler sets
        ' OK after saving.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnStorno
        Me.Text = "Forma úhrady fiskálního modulu"
        ' Není nastaveno comes first, so it is index 0, which Nacist selects before applying the
        ' stored value.
        For Each v In New Volba() {
            New Volba With {.Hodnota = hardware.FT4000Control.FormaUhrady.NeniNastaveno, .Text = "Není nastaveno"},
            New Volba With {.Hodnota = hardware.FT4000Control.FormaUhrady.Hotove, .Text = "Hotově"},
            New Volba With {.Hodnota = hardware.FT4000Control.FormaUhrady.KreditniKarta, .Text = "Platební karta"},
            New Volba With {.Hodnota = hardware.FT4000Control.FormaUhrady.Stravenky, .Text = "Stravenky"},
            New Volba With {.Hodnota = hardware.FT4000Control.FormaUhrady.Seky, .Text = "Šeky"}}
            cboFiskalForma.Items.Add(v)
        Next
        Nacist()
    End Sub

    Public ReadOnly Property IDFormaUhrady As Integer
        Get
            Return iID
        End Get
    End Property

    Public Property FiskalForma As hardware.FT4000Control.FormaUhrady
        Get
            Return CType(cboFiskalForma.SelectedItem, Volba).Hodnota
        End Get
        Set(value As hardware.FT4000Control.FormaUhrady)
            ' Every item is compared, and a value that no item carries leaves the current
            ' selection as it was.
            For Each v As Volba In cboFiskalForma.Items
                If v.Hodnota = value Then cboFiskalForma.SelectedItem = v
            Next
        End Set
    End Property

    Private Sub Nacist()
        ' isnull turns a NULL column into -1, so CInt below gets a number rather than DBNull.
        Dim cm As New SqlCommand("SELECT FormaUhrady, isnull(FiskalFormaUhrady,-1) as FiskalFormaUhrady FROM DOKLADY_CIS_FormyUhrady WHERE ID=@ID", NETCore.Database.Connection)
        cm.Parameters.AddWithValue("@ID", iID)
        Dim rd As SqlDataReader = cm.ExecuteReader
        Dim Nalezeno As Boolean = rd.Read
        If Nalezeno Then
            lblFormaUhrady.Text = rd("FormaUhrady").ToString
            Dim f As Integer = CInt(rd("FiskalFormaUhrady"))
            ' Index 0 is set first, so when no choice carries the stored number, Není nastaveno
            ' stays selected.
            cboFiskalForma.SelectedIndex = 0
            FiskalForma = CType(f, hardware.FT4000Control.FormaUhrady)
        End If
        NETCore.Database.Close(rd, cm)
        ' When the ID has no row, the combo keeps no selection. OK is disabled so that the save,
        ' which reads FiskalForma, is not offered.
        If Not Nalezeno Then
            lblFormaUhrady.Text = "Forma úhrady nebyla nalezena."
            cboFiskalForma.Enabled = False
            btnOK.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim cm As New SqlCommand("UPDATE DOKLADY_CIS_FormyUhrady SET FiskalFormaUhrady=@Forma WHERE ID=@ID", NETCore.Database.Connection)
        cm.Parameters.AddWithValue("@ID", iID)
        ' Není nastaveno is written as NULL, which Nacist later reads back as -1, and every other
        ' choice is stored as its enum number.
        If FiskalForma = hardware.FT4000Control.FormaUhrady.NeniNastaveno Then
            cm.Parameters.AddWithValue("@Forma", DBNull.Value)
        Else
            cm.Parameters.AddWithValue("@Forma", CInt(FiskalForma))
        End If
        cm.ExecuteNonQuery()
        NETCore.Database.Close(cm)
        ' Setting DialogResult before Close makes ShowDialog in the caller return OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
