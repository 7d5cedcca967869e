''' <summary>
''' The access IP addresses of one Solsarel customer licence: lists them from the licence service
''' and deletes the selected ones. When the service refuses, its message is shown instead of a list.
''' </summary>
Public Class ctlSolsarelPristupy
    Inherits System.Windows.Forms.UserControl

    Private ReadOnly lstIP As New System.Windows.Forms.ListView
    Private ReadOnly lblStav As New System.Windows.Forms.Label
    Private ReadOnly btnSmazat As New System.Windows.Forms.Button
    ''' <summary>
    ''' Stays at -1, with a null client, until Nacist is called. Until then the delete handler exits
    ''' at once.
    ''' </summary>
    Private iLicenceID As Integer = -1
    Private iAIS As Solsarel.SolsarelClient
    Private iShopOwnerLicence As String = ""

    Public Sub New()
        lstIP.View = System.Windows.Forms.View.Details
        lstIP.FullRowSelect = True
        lstIP.Dock = System.Windows.Forms.DockStyle.Fill
        lstIP.Columns.Add("IP", 200)
        lstIP.Columns.Add("Vytvořeno", 150)
        lblStav.Dock = System.Windows.Forms.DockStyle.Top
        lblStav.Height = 40
        btnSmazat.Text = "Smazat vybrané"
        btnSmazat.Dock = System.Windows.Forms.DockStyle.Bottom
        ' Docked controls lay out from the last added. So the button takes the bottom, the label
        ' the top, and the list fills the rest.
        Controls.Add(lstIP)
        Controls.Add(lblStav)
        Controls.Add(btnSmazat)
        AddHandler btnSmazat.Click, AddressOf btnSmazat_Click
    End Sub

    Public Sub Nacist(ByVal LicenceID As Integer, ByVal AIS As Solsarel.SolsarelClient, ByVal ShopOwnerLicence As String)
        iLicenceID = LicenceID
        iAIS = AIS
        iShopOwnerLicence = ShopOwnerLicence
        ' The list is cleared before any check. A missing client or a refused request therefore
        ' leaves it empty, showing only the message, with the delete button disabled.
        lstIP.Items.Clear()
        If iAIS Is Nothing Then
            lblStav.Text = "Licenční služba není připojena."
            btnSmazat.Enabled = False
            Exit Sub
        End If
        Dim r = iAIS.GetCustomerAccessIPList(iShopOwnerLicence, iLicenceID)
        If r.Status <> Solsarel.IPListStatus.OK Then
            lblStav.Text = r.Message
            btnSmazat.Enabled = False
            Exit Sub
        End If
        lblStav.Text = ""
        btnSmazat.Enabled = True
        For Each ip In r.IPs
            Dim it = lstIP.Items.Add(ip.IP)
            it.SubItems.Add(ip.Vytvoreno.ToString("dd.MM.yyyy HH:mm"))
            ' The service's access ID is kept in Tag. The delete handler sends these IDs, not the
            ' IP texts.
            it.Tag = ip.ID
        Next
    End Sub

    Private Sub btnSmazat_Click(ByVal sender As Object, ByVal e As EventArgs)
        If iAIS Is Nothing OrElse lstIP.SelectedItems.Count = 0 Then Exit Sub
        ' All selected rows are sent in one delete request.
        Dim ids = lstIP.SelectedItems.Cast(Of System.Windows.Forms.ListViewItem).Select(Function(i) CInt(i.Tag)).ToArray()
        Dim r = iAIS.DeleteCustomerAccessIP(iShopOwnerLicence, ids)
        If r.Status <> Solsarel.DeleteIPStatus.OK Then
            MsgBox(r.Message, MsgBoxStyle.Exclamation)
        End If
        ' Reloaded with the same licence, client and owner licence whether or not the delete
        ' succeeded, so the list shows what the service now holds.
        Nacist(iLicenceID, iAIS, iShopOwnerLicence)
    End Sub
End Class
