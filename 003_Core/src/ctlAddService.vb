' User control that lists service products (ID_Typ 2) in lstSluzby by code, with their description
' and the selling price for the given partner. InitControl stores the partner, then clears and
' refills the list.
Imports System.Data.SqlClient
Public Class ctlAddService
    ''' <summary>
    ''' Stays -1 until IDPartner is set, either directly or through InitControl.
    ''' </summary>
    Private _IDPartner As Integer = -1
    Public Property IDPartner() As Integer
        Get
            Return _IDPartner
        End Get
        Set(ByVal Value As Integer)
            _IDPartner = Value
        End Set
    End Property
    Public Sub InitControl(ByVal IDPartner As Integer)
        Me.IDPartner = IDPartner
        Dim cmd As New SqlCommand
        lstSluzby.Items.Clear()
        ' An empty image size leaves no room for icons in the details view.
        lstSluzby.ViewSettingsDetails.ImageSize = Size.Empty
        Dim dr As SqlDataReader = Nothing

        Try
            ' BeginUpdate is paired with EndUpdate in Finally, so redrawing resumes even when
            ' loading fails partway.
            lstSluzby.BeginUpdate()
            cmd.CommandText = "SELECT ID,Kod_Zbozi,Nazev_2 FROM SKLAD_Produkty with (nolock) WHERE ID_Typ=" & 2 & " ORDER BY Kod_Zbozi "
            cmd.Connection = NETCore.Database.Connection
            dr = cmd.ExecuteReader

            While dr.Read
                ' The item key is the product ID, and the displayed value is the trimmed product
                ' code.
                Dim ObjPoz As New Infragistics.Win.UltraWinListView.UltraListViewItem(dr("ID") & "")
                ObjPoz.Value = Trim(dr("Kod_Zbozi"))
                lstSluzby.Items.Add(ObjPoz)
                ' The sub items are filled after the item is added to the list, by the column keys
                ' "Popis" and "Cena".
                ObjPoz.SubItems("Popis").Value = Trim(dr("Nazev_2") & "")
                ' The price is looked up once per row for the current partner and shown with
                ' thousands separated by spaces and two decimals.
                ObjPoz.SubItems("Cena").Value = Format(NETCore.Ceny.Prodejni.Zakaznika.Cena(IDPartner, dr("ID")).CenaProdejni, "# ### ##0.00")
            End While
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(dr, cmd)
            lstSluzby.EndUpdate()
        End Try
    End Sub
End Class
