' Provides a Windows Forms control for picking one catalog item (an SKLAD_Produkty row with ID_Typ
' 2) by its code, showing the item's code and name, and passing the choice and a price to the host
' through events. Pressing Enter in the code box, or clicking the find button, counts the matches.
' A single match is selected directly, and several matches open a list form. Assigning IDSluzba
' reloads the display, raises OnKartaChange and refreshes the buttons. Get_Ceny then takes a price
' either from a price-list dialog or from the partner's price level, so the host should set
' IDPartner before a search.
Imports System.Windows.Forms
Imports Core.ModulFunctions
Imports Database
Imports Core.CurrentConnection
Imports ADODB
Imports InterfaceDefinition
Namespace NETCore.Produkty.ActiveXControls
Public Class Polozka_Sluzba
    Public Delegate Sub OnKartaChangeEventHandler(ByVal cSluzbaID As Integer)
    Public Delegate Sub event_OnCenaChangeEventHandler(ByVal NovaCena As RALMETEC.CatalogItemPrice)

    Public Event OnKartaChange As OnKartaChangeEventHandler
    Public Event event_OnCenaChange As event_OnCenaChangeEventHandler

    ''' <summary>
    ''' A value of -1 means no item is selected. Upresnit and Set_Tlacitka test for exactly -1,
    ''' while Nacist treats any value below 1 as empty.
    ''' </summary>
    Private iIDSluzba As Integer = -1
    ''' <summary>
    ''' Passed to the price-level lookup in Get_Ceny. It stays -1 unless the host assigns it.
    ''' </summary>
    Private iIDPartner As Integer = -1

    ''' <summary>
    ''' Get_Ceny overwrites this with the price source it actually used, so p_VypocetCeny reports
    ''' the last lookup rather than choosing the next one.
    ''' </summary>
    Private iTypVypoctuCeny As TypCeny

    ''' <summary>
    ''' These values are compared with the numeric Cena_IndividualniNastaveni column: 0 selects the
    ''' partner's price level and 1 selects the price-list dialog. Any other number matches neither
    ''' Case, so no price event is raised.
    ''' </summary>
    Public Enum TypCeny
        zHladiny = 0
        zCeniku = 1
    End Enum

    Property ViewFindButton() As Boolean
        Get
            ViewFindButton = BtnFind.Visible
        End Get
        Set(ByVal Value As Boolean)
            BtnFind.Visible = Value
        End Set
    End Property
    Property ViewClearButton() As Boolean
        Get
            ViewClearButton = BtnZrusit.Visible
        End Get
        Set(ByVal Value As Boolean)
            BtnZrusit.Visible = Value
        End Set
    End Property
    Property ViewEditButton() As Boolean
        Get
            ViewEditButton = BtnOpenAK.Visible
        End Get
        Set(ByVal Value As Boolean)
            BtnOpenAK.Visible = Value

        End Set
    End Property
    ''' <summary>
    ''' Read-only mode also disables the add, open and clear buttons through Set_Tlacitka. The find
    ''' button's visibility is left unchanged.
    ''' </summary>
    Property isReadOnly() As Boolean
        Get
            isReadOnly = TxtKodZbozi.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            TxtKodZbozi.ReadOnly = Value

            Set_Tlacitka()
        End Set
    End Property

    Property IDPartner() As Integer
        Get
            IDPartner = iIDPartner
        End Get
        Set(ByVal Value As Integer)
            iIDPartner = Value
        End Set
    End Property
    Public Property IDSluzba() As Integer
        Get
            IDSluzba = iIDSluzba
        End Get
        Set(ByVal Value As Integer)

            ' The field is stored first so that Nacist reads the new id, and the event is raised
            ' after the display is loaded. Assigning the same id again still reloads the display
            ' and raises the event, and assigning -1 clears the display and reports -1.
            iIDSluzba = Value
            Nacist()
            RaiseEvent OnKartaChange(Value)
            Set_Tlacitka()
        End Set
    End Property

    Public Property p_VypocetCeny() As TypCeny
        Get
            Return iTypVypoctuCeny
        End Get
        Set(ByVal Value As TypCeny)
            iTypVypoctuCeny = Value
        End Set
    End Property
    Private Sub Nacist()
        Try
            ' When the id is below 1, or the system is not online, both display fields are cleared
            ' without any query.
            If (IDSluzba < 1) Or CoreProperties.CoreState.State <> Core.Enums.SystemState.SystemOnline Then
                Me.LblNazev.Text = ""
                Me.TxtKodZbozi.Text = ""
                Exit Sub
            End If
            Dim RsNacteni As New RecordsetClass
            RsNacteni.Open("SELECT * from SKLAD_Produkty where ID=" & iIDSluzba, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not RsNacteni.EOF Then
                Me.TxtKodZbozi.Text = Trim(RsNacteni.Fields("Kod_Zbozi").Value & "")
                ' The label joins the name looked up through ID_Nazev with Nazev_2, and the whole
                ' string is trimmed. For example, name "A" with an empty Nazev_2 gives "A " and
                ' then "A".
                Me.LblNazev.Text = Trim(GetNazevZTabulky("SKLAD_CIS_Nazvy", Val(RsNacteni.Fields("ID_Nazev").Value & "")) & " " & Trim(RsNacteni.Fields("Nazev_2").Value & ""))
            Else
                Me.TxtKodZbozi.Text = ""
                Me.LblNazev.Text = ""
            End If

            RsNacteni.Close()
            RsNacteni = Nothing


        Catch
            ' On an error the message is shown, and the fields keep whatever text they already
            ' held.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The price-list branch reads the field iIDSluzba instead of the parameter. Both callers pass
    ''' IDSluzba right after assigning it, so the two values are equal.
    ''' </summary>
    Private Sub Get_Ceny(ByVal IDSluzba As Integer, ByVal Typ As TypCeny)
        Try
            Select Case Typ
                Case TypCeny.zCeniku
                    iTypVypoctuCeny = TypCeny.zCeniku
                    Dim f As New ActiveXForms.Sluzba_Polozky_Ceniku
                    f.i_ID_Produkt = iIDSluzba
                    f.Nacist()
                    ' The price event is raised only when the dialog closes with OK. Cancelling
                    ' leaves the host's price unchanged.
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        RaiseEvent event_OnCenaChange(f.i_Cena)
                    End If
                    f.Dispose()
                Case TypCeny.zHladiny
                    iTypVypoctuCeny = TypCeny.zHladiny
                    Dim NovaCena As RALMETEC.CatalogItemPrice
                    ' If the host never set IDPartner, the lookup receives -1.
                    NovaCena = Ceny.Prodejni.Zakaznika.Cena(Me.iIDPartner, IDSluzba)
                    RaiseEvent event_OnCenaChange(NovaCena)
            End Select
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Public Function GetNazevZTabulky(ByVal cTabulka As String, ByVal cID As Integer) As String
        GetNazevZTabulky = ""
        Try
            Dim Rs As New RecordsetClass
            ' The table name is wrapped in brackets and each ] is doubled, so the name stays a
            ' single identifier. The function returns "" when no row matches or an error occurs.
            Rs.Open("SELECT * from [" & Replace(cTabulka, "]", "]]") & "] where ID=" & cID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not Rs.EOF Then
                GetNazevZTabulky = Trim(Rs.Fields("Nazev").Value & "")
            Else
                GetNazevZTabulky = ""
            End If

            Rs.Close()
            Rs = Nothing


        Catch
            MsgBox(Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Searches with the current text only when nothing is selected yet, so an existing choice is
    ''' never replaced.
    ''' </summary>
    Public Sub Upresnit()
        If iIDSluzba = -1 Then
            BtnFind_Click(New Object, New EventArgs)
        End If

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Try
            If CoreProperties.CoreState.State <> Core.Enums.SystemState.SystemOnline Then Exit Sub
            Dim cmd As SqlClient.SqlCommand
            ' The count decides the path: 0 shows a message, 1 selects the item directly, and more
            ' opens the list form. An empty text box drops the code condition, so every type-2
            ' product is counted. Otherwise the code matches as a substring through a parameter.
            cmd = New SqlClient.SqlCommand("SELECT Count(ID) as Pocet from SKLAD_Produkty with (nolock) where " & _
            "ID_Typ=" & 2 & " " & _
            IIf(Me.TxtKodZbozi.TextLength > 0, " AND Kod_Zbozi like '%' + @KodZbozi + '%'  ", ""), Database.Connection)
            cmd.Parameters.AddWithValue("@KodZbozi", TxtKodZbozi.Text)
            Dim pocet As Integer = Val(cmd.ExecuteScalar & "")
            Close(cmd)
            If pocet > 0 Then
                If pocet = 1 Then
                    cmd = New SqlClient.SqlCommand("SELECT ID,Cena_IndividualniNastaveni  from SKLAD_Produkty with (nolock) where " & _
                    "ID_Typ=" & 2 & " " & _
                    IIf(Me.TxtKodZbozi.TextLength > 0, " AND Kod_Zbozi like '%' + @KodZbozi + '%'  ", ""), Database.Connection)
                    cmd.Parameters.AddWithValue("@KodZbozi", TxtKodZbozi.Text)
                    Dim Dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If Dr.Read Then
                        ' Assigning the property loads the display and raises OnKartaChange before
                        ' the price lookup runs.
                        IDSluzba = Val(Dr("ID"))
                        ' The item's own setting chooses the price source. For example, 1 opens
                        ' the price-list dialog and 0 uses the partner's price level.
                        Get_Ceny(IDSluzba, Val(Dr("Cena_IndividualniNastaveni") & ""))
                    End If
                    Close(Dr, cmd)
                Else
                    Dim f As New ActiveXForms.Sluzba_Seznam_Sluzeb
                    f.Nacist(TxtKodZbozi.Text)
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The chosen id arrives through the form's Tag.
                        IDSluzba = Val(f.Tag)
                        ' Je_Sluzba from the selected row decides how the price is found: 1 uses
                        ' that row's own price setting, and 2 always uses the price level. Any
                        ' other value selects the item without raising a price event.
                        Select Case Val(f.Grd.Selected.Rows(0).Cells("Je_Sluzba").Value & "")
                            Case 1
                                Get_Ceny(IDSluzba, Val(f.Grd.Selected.Rows(0).Cells("Cena_IndividualniNastaveni").Value & ""))
                            Case 2
                                Get_Ceny(IDSluzba, TypCeny.zHladiny)
                        End Select
                    End If
                    f.Dispose()
                End If
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:2748#>"), MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' The Events interface has no one to dismiss a message box, so the error is logged as
            ' an event there.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub

    Private Sub TxtKodZbozi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKodZbozi.KeyPress
        ' Enter runs the same search as the find button. Escape only clears the text and keeps the
        ' current selection.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.BtnFind_Click(sender, New EventArgs)
        End If
        If (Asc(e.KeyChar) = Keys.Escape) Then
            Me.TxtKodZbozi.Text = ""
        End If
    End Sub

    Private Sub BtnOpenAK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenAK.Click
        Skupina.GetNew.Open(iIDSluzba)
    End Sub

    Private Sub BtnZrusit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZrusit.Click
        ' Clearing goes through the property, so the display, the OnKartaChange event with -1 and
        ' the button states all update together.
        IDSluzba = -1
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Skupina.GetNew.Add()

    End Sub
    ''' <summary>
    ''' Add is enabled whenever the control is editable. Open and clear are enabled only while an
    ''' item is selected, and read-only mode disables all three.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Not TxtKodZbozi.ReadOnly Then
            Me.BtnAdd.Enabled = True
            If iIDSluzba <> -1 Then
                BtnOpenAK.Enabled = True
                BtnZrusit.Enabled = True
            Else
                Me.BtnOpenAK.Enabled = False
                Me.BtnZrusit.Enabled = False

            End If
        Else
            Me.BtnOpenAK.Enabled = False
            Me.BtnZrusit.Enabled = False
            Me.BtnAdd.Enabled = False
        End If
    End Sub


    Private Sub clt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try


            ' The height is forced back to 22 on every resize, so the control always stays one row
            ' tall.
            Me.Height = 22

        Catch

        End Try
    End Sub


End Class
End Namespace
