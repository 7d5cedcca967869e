' Dialog for choosing a product group, subgroup and assortment, starting from an existing
' classification passed to the constructor. The constructor first fills all three combo boxes
' unnarrowed and then sets Loaded. From then on, choices cascade: picking a group reloads the
' subgroups for that group, and picking a subgroup reloads the assortments for that subgroup.
Imports ADODB
Imports System.Reflection

Public Class GetZarazeni

#Region " Deklarace "

    ''' <summary>
    ''' Stays False until Nacist has filled the combo boxes, so the ValueChanged handlers do not
    ''' re-filter lists during the first load.
    ''' </summary>
    Private Loaded As Boolean

#End Region

#Region " Zarucena funkcnost "

    Private Sub Nacist()
        Try
            ' No parent ID is passed here, so no list is narrowed yet; the handlers below pass the
            ' parent ID as a third argument.
            NETCore.Produkty.Struktura.GetList_Sortimenty(Me.CboSortiment, -1)

            NETCore.Produkty.Struktura.GetList_Podskupiny(Me.cboProduktovaPodskupina, _
                                                            -1)

            NETCore.Produkty.Struktura.GetList_Skupiny(Me.cboProduktovaSkupina, _
                                                            -1)


            cboProduktovaSkupina.Focus()

            ' Set last, so if any loader throws, Loaded stays False and later selection changes
            ' never re-filter.
            Me.Loaded = True

        Catch ex As Exception
            ' Users of the Events interface get the error as a private event, others a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region

#Region " Buttony OK a Cancel "

    ' OK button
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' Storno button
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Nacist prodejni sklady "

    Private Sub NacistProdSkupiny(ByVal SelectedItem As Integer)

        Dim i As Integer
        Dim rs As Recordset

        CboSortiment.Items.Clear()
        ' The -1 entry sits at index 0 and is the fallback selection.
        CboSortiment.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2711#>"))

        rs = New Recordset
        rs.Open("SELECT * from SKLAD_CIS_Sortimenty order by Nazev", CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        While Not rs.EOF
            CboSortiment.Items.Add(rs.Fields("ID").Value, Trim(rs.Fields("Nazev").Value & ""))
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        ' Example: with SelectedItem 7 and no assortment whose ID is 7, the loop finishes and
        ' index 0, the -1 entry, is selected.
        For i = 0 To CboSortiment.Items.Count - 1
            If CboSortiment.Items(i).DataValue = SelectedItem Then
                CboSortiment.SelectedIndex = i
                Exit Sub
            End If
        Next

        CboSortiment.SelectedIndex = 0


    End Sub

#End Region

    Private Function ValidateForm() As Boolean

        Return True

    End Function

    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Validation runs only when closing with OK; a failed check cancels the close, so the
        ' dialog stays open.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = False Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub cboProduktovaSkupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduktovaSkupina.ValueChanged

        ' Can chain: reloading the subgroup list may raise the subgroup handler, which narrows the
        ' assortments.
        If Loaded = False Then Exit Sub

        If Not (Me.cboProduktovaSkupina.SelectedItem Is Nothing) Then
            NETCore.Produkty.Struktura.GetList_Podskupiny(Me.cboProduktovaPodskupina, -1, CInt(Me.cboProduktovaSkupina.SelectedItem.DataValue))
        End If

    End Sub

    Private Sub cboProduktovaPodskupina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduktovaPodskupina.ValueChanged

        If Loaded = False Then Exit Sub

        If Not (Me.cboProduktovaPodskupina.SelectedItem Is Nothing) Then
            NETCore.Produkty.Struktura.GetList_Sortimenty(Me.CboSortiment, -1, CInt(Me.cboProduktovaPodskupina.SelectedItem.DataValue))
        End If

    End Sub

    Public Sub New(ByVal IDZarazeniPuvodni As NETCore.Produkty.Skupina.ZarazeniSkupiny)

        ' This call is required by the Windows Form Designer.
        Loaded = False
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()

        ' Loaded is already True here, so a value change re-filters the lists below; group, then
        ' subgroup, then assortment follow the cascade order.
        Me.cboProduktovaSkupina.Text = IDZarazeniPuvodni.TextPSkupina
        Me.cboProduktovaPodskupina.Text = IDZarazeniPuvodni.TextPPodskupina
        Me.CboSortiment.Text = IDZarazeniPuvodni.TextSortiment


    End Sub

    Private Sub ChkPrepocetPultCen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrepocetPultCen.CheckedChanged
        ' Checking this box forces chkPrepocetProdejnichCen on and locks it; unchecking clears and
        ' unlocks it.
        If ChkPrepocetPultCen.Checked = True Then
            chkPrepocetProdejnichCen.Checked = True
            chkPrepocetProdejnichCen.Enabled = False
        Else
            chkPrepocetProdejnichCen.Checked = False
            chkPrepocetProdejnichCen.Enabled = True
        End If
    End Sub
End Class
