' A user control for choosing a product group: the user types a code, searches for it, adds a
' group, clears it, or browses a full list, and the control shows the group's name, brand and
' supplier abbreviation. Its state sits in private IDs for stock, group, subproduct and supplier.
' Setting IDSkupina or IDPodprodukt refills the labels through DoplnInformace, and the setters
' that change the selection or mode end in SetLayout, which enables buttons and toolbar tools
' according to read-only mode and whether a group is set. Hledat resolves the typed code to a
' group and possibly a subproduct, then raises OnIDCahnge with the group ID; Delete resets the IDs
' and raises OnClear.
Imports Core.NETCore
Imports Core.NETCore.Produkty
Imports Core.NETCore.Partneri
Imports Core.NETCore.Produkty.Enums
Imports Core.Enums
Public Class ctlProductGroup
    Public Event OnIDCahnge(ByVal NewID As Integer)
    Public Event OnClear()

    ''' <summary>
    ''' DoplnInformace sets this while it writes txtGroupCode.Text, so txtGroupCode_ValueChanged
    ''' ignores that change; without it, filling in the code would reset iIDSkupina and
    ''' iIDPodprodukt to -1 straight after they were set.
    ''' </summary>
    Dim IsWorking As Boolean = False 'zamezuje opakovaným událostem
    ''' <summary>
    ''' -1 means no stock is set. Hledej passes it to the search dialog, and UpresnitPodprodukt uses
    ''' the current connection's stock instead whenever it is below 1.
    ''' </summary>
    Private iIDSklad As Integer = -1
    Private iIDSkupina As Integer = -1
    Private iIDPodprodukt As Integer = -1
    ''' <summary>
    ''' -1 means no supplier. It decides whether the supplier label is filled, how Hledat picks a
    ''' subproduct, and the supplier flag passed by Add.
    ''' </summary>
    Private iIDDodavatel As Integer = -1
    Private iGetPodprodukt As Boolean = False
    ''' <summary>
    ''' Cycled by btnSearchMode_Click (button or F2) through four modes, and passed to the search
    ''' dialog in Hledej.
    ''' </summary>
    Private iSearchOptions As MetodaHledani = Enums.MetodaHledani.ZacatekPole

    Public Property IDSklad() As Integer
        Get
            Return iIDSklad
        End Get
        Set(ByVal value As Integer)
            iIDSklad = value
        End Set
    End Property
    Public Property ViewFindButton() As Boolean
        Get
            Return btnSearch.Visible
        End Get
        Set(value As Boolean)
            btnSearch.Visible = value
        End Set
    End Property
    Public Property ViewEditButton() As Boolean
        Get
            Return btnShow.Visible
        End Get
        Set(value As Boolean)
            btnShow.Visible = value
        End Set
    End Property
    Public Property ViewAddButton() As Boolean
        Get
            Return btnAdd.Visible
        End Get
        Set(value As Boolean)
            btnAdd.Visible = value
        End Set
    End Property
    Public Property isReadOnly() As Boolean
        Get
            ' The read-only flag is stored only on the text box, so SetLayout and Hledat read it
            ' from there.
            Return txtGroupCode.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtGroupCode.ReadOnly = value
            SetLayout()
        End Set
    End Property
    ''' <summary>
    ''' Pro natvení nového ID spusťte Hledat
    ''' </summary>
    Public Property IDSkupina() As Integer
        Get
            Return iIDSkupina
        End Get
        Set(ByVal value As Integer)
            ' Only the group changes here; the stored subproduct and supplier are kept, and
            ' DoplnInformace shows whatever supplier is stored. No event is raised, so callers
            ' raise OnIDCahnge themselves.
            iIDSkupina = value
            DoplnInformace(value)

            SetLayout()
        End Set
    End Property
    Public Property IDPodprodukt() As Integer
        Get
            Return iIDPodprodukt
        End Get
        Set(ByVal value As Integer)
            iIDPodprodukt = value

            ' In the designer only the field is stored; the lookups below would need the database.
            If Me.DesignMode Then Exit Property
            ' The supplier and group are derived from the subproduct. A value below 1 sets the
            ' group to -1, so DoplnInformace blanks all labels.
            iIDDodavatel = Produkt.IDDodavatel(value)
            If value < 1 Then
                iIDSkupina = -1
            Else
                iIDSkupina = Produkt.IDSkupina(value)
            End If
            DoplnInformace(iIDSkupina)

            SetLayout()
        End Set
    End Property
    Public Property IDDodavatel() As Integer
        Get
            Return iIDDodavatel
        End Get
        Set(ByVal value As Integer)
            iIDDodavatel = value
        End Set
    End Property
    ''' <summary>
    ''' Pokud se bude získávat další podčíslo do značek.
    ''' </summary>
    Public Property GetPodprodukt() As Boolean
        Get
            Return iGetPodprodukt
        End Get
        Set(ByVal value As Boolean)
            iGetPodprodukt = value
            SetLayout()
        End Set
    End Property

    '''<summary>Doplní informace o produktu. Do tohoto úkonu by se mělo vkládat ID Podproduktu aby šli vzít správné ceny dané podvariantě.</summary>
    Private Sub DoplnInformace(ByVal IDSkupina As Integer)
        ' Returns before IsWorking is set, so the designer never leaves the guard on.
        If Me.DesignMode Then Exit Sub
        IsWorking = True
        ' Removes the warning icon that a failed Hledej may have put on the name label.
        lblName.Appearance.Image = Nothing

        ' Only -1 counts as empty; any other value, 0 included, is looked up.
        If IDSkupina <> -1 Then
            txtGroupCode.Text = Produkty.Skupina.KodSkupiny(IDSkupina)
            lblName.Text = Produkty.Skupina.Nazev(IDSkupina)
            lblBrand.Text = Produkty.Skupina.Znacka(IDSkupina)
            lblSupplier.Text = IIf(iIDDodavatel = -1, "", Partner.ZkratkaDodavatele(iIDDodavatel))
        Else
            txtGroupCode.Text = ""
            lblName.Text = ""
            lblBrand.Text = ""
            lblSupplier.Text = ""
        End If

        SetLayout()
        IsWorking = False
    End Sub

    ''' <summary>
    ''' Does nothing in read-only mode. Hledej returns -1 when the search found nothing or was
    ''' ambiguous, and then no event is raised.
    ''' </summary>
    Public Sub Hledat()
        If isReadOnly Then Exit Sub
        Dim ID As Integer = Hledej(txtGroupCode.Text)
        SetLayout()
        If ID <> -1 Then
            ' The found ID may be a group or a subproduct, and Produkt.IDSkupina maps it to its
            ' group. For example, if the search returns 512 and its group is 500, the group
            ' becomes 500 and 512 is then stored as the subproduct, which also loads its supplier.
            IDSkupina = Produkt.IDSkupina(ID)

            If ID <> IDSkupina Then
                IDPodprodukt = ID
            Else
                ' The found ID is the group itself. With no supplier, the user is asked for a
                ' subproduct only when GetPodprodukt is on; with a supplier, Produkt.GetID picks
                ' the subproduct for that group and supplier.
                If iIDDodavatel = -1 Then
                    If iGetPodprodukt = True Then
                        Dim NewId As Integer = UpresnitPodprodukt(ID)
                        If NewId > 0 Then IDPodprodukt = NewId
                    End If
                Else
                    IDPodprodukt = Produkt.GetID(IDSkupina, IDDodavatel, True)
                End If
            End If

            ' The event carries the group ID, not the subproduct ID.
            RaiseEvent OnIDCahnge(IDSkupina)
        End If
    End Sub

    Private Function Hledej(ByVal Cislo As String) As Integer
        Dim ActiveXForm As New Produkty.ActiveXForms.Frm_Upresnit_Produkt

        ' The result is assigned to the function name, so it is returned unless the -2 case below
        ' replaces it.
        Hledej = ActiveXForm.GetID(Cislo, iSearchOptions, Produkty.Enums.FindOptions.ProductCode, True, False, iIDSklad)
        ' The dialog's -2 (no match or several matches) becomes -1 for callers, and a warning text
        ' and icon are shown in the name label.
        If Hledej = -2 Then
            lblName.Text = "Číslo nenalezeno nebo existuje více výsledků..."
            lblName.Appearance.Image = My.Resources.Warning_16
            Hledej = -1
        End If
    End Function

    ''' <summary>
    ''' Reads the level-2 children of the given product. No child gives -1; exactly one child is
    ''' returned without asking; two or more open a dialog whose Tag holds the chosen ID on OK, and
    ''' cancelling gives -1. Also returns -1 when GetPodprodukt is off.
    ''' </summary>
    Private Function UpresnitPodprodukt(ByVal IDProdukt As Integer) As Integer
        If iGetPodprodukt = False Then Return -1
        Dim SQL1 As New SqlClient.SqlCommand
        Dim Reader As SqlClient.SqlDataReader = Nothing
        Try

            SQL1.CommandText = "SELECT     ID from SKLAD_Produkty with (nolock) " & _
                               "WHERE       ID_Parent=" & IDProdukt & " AND" & _
                               "                    ID_Level=2 "
            SQL1.Connection = Database.Connection
            Reader = SQL1.ExecuteReader

            If Reader.Read Then
                ' Appending "" turns a DBNull into an empty string, which Val turns into 0.
                Dim ID As Integer = Val(Reader("ID") & "")
                ' A second successful Read means there is more than one child, so the user must
                ' choose.
                If Reader.Read Then
                    Using frmUpresnitProdukt As New Produkty.ActiveXForms.Frm_Upresnit_Podprodukt(IDProdukt, IIf(iIDSklad < 1, CurrentConnection.mdCurrent.IDSklad, iIDSklad))
                        If frmUpresnitProdukt.ShowDialog = DialogResult.OK Then
                            Return Val(frmUpresnitProdukt.Tag & "")
                        Else
                            Return -1
                        End If
                    End Using
                Else
                    Return ID
                End If
            Else
                Return -1
            End If

        Catch ex As Exception
            ' Errors go to the event list or a message box, depending on the user's interface
            ' type, and -1 is returned.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        Finally
            ' Runs on every Return above as well, so the reader and command are closed on all
            ' paths.
            Database.Close(Reader, SQL1)
        End Try
    End Function

    Private Sub txtGroupCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtGroupCode.KeyDown
        ' F2 cycles the search mode, just as the button does.
        If e.KeyCode = Keys.F2 Then btnSearchMode_Click(sender, New EventArgs)
    End Sub

    Private Sub txt_KodZbozi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGroupCode.KeyPress
        ' Enter runs the search and Escape clears the control.
        If Asc(e.KeyChar) = Keys.Enter Then Hledat()
        If Asc(e.KeyChar) = Keys.Escape Then Delete()
    End Sub

    Public Sub Add()
        ' Creates a group using the typed text as both code and name. The supplier flag is True
        ' only when a supplier ID above 0 is set.
        Dim IDProstredne As Integer = Produkty.Skupina.GetNew.AddGroupFastMode(txtGroupCode.Text, "", txtGroupCode.Text, iIDDodavatel, "", 0, IIf(iIDDodavatel > 0, True, False), False, False)
        If IDProstredne > 0 Then
            IDSkupina = IDProstredne
            RaiseEvent OnIDCahnge(iIDSkupina)
        End If
    End Sub

    Public Sub Edit()
        Produkty.Skupina.GetNew.Open(IDSkupina)
    End Sub

    Public Sub Delete()
        ' IDPodprodukt = -1 runs last and sets the group back to -1 again, blanking the labels
        ' through DoplnInformace.
        IDSkupina = -1
        IDDodavatel = -1
        IDPodprodukt = -1
        RaiseEvent OnClear()
    End Sub


    Private Sub ctlProductGroup_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        txtGroupCode.Focus()
    End Sub


    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Add()
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Hledat()
    End Sub

    Private Sub btnShow_Click(sender As System.Object, e As System.EventArgs) Handles btnShow.Click
        Edit()
    End Sub

    Private Sub lblName_Click(sender As System.Object, e As System.EventArgs) Handles lblName.Click
        txtGroupCode.Focus()
    End Sub

    Private Sub lblBrand_Click(sender As System.Object, e As System.EventArgs) Handles lblBrand.Click
        txtGroupCode.Focus()
    End Sub

    Private Sub lblSupplier_Click(sender As System.Object, e As System.EventArgs) Handles lblSupplier.Click
        ' Lets the user pick the subproduct of the current group again. Nothing changes when
        ' GetPodprodukt is off or the dialog is cancelled.
        Dim NewId As Integer = UpresnitPodprodukt(iIDSkupina)
        If NewId > 0 Then
            IDPodprodukt = NewId
            RaiseEvent OnIDCahnge(IDSkupina)
        End If
        txtGroupCode.Focus()
    End Sub

    Private Sub ctlProductGroup_PaddingChanged(sender As Object, e As System.EventArgs) Handles Me.PaddingChanged
        ' The height is fixed at 50 plus the vertical padding. The Resize handler below enforces
        ' the same height, so it cannot be resized.
        Me.Height = 50 + Me.Padding.Top + Me.Padding.Bottom
    End Sub

    Private Sub Me_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.Height = 50 + Me.Padding.Top + Me.Padding.Bottom
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "AddGroup"
                Add()
            Case "Clear"
                Delete()
            Case "ViewFullList"
                ' The ID from the full list is treated as a group ID by both UpresnitPodprodukt
                ' and Produkt.GetID.
                Dim IDSkupinaOrProdukt As Integer = Produkty.UI.GetNew.GetProductFullForm
                If IDSkupinaOrProdukt > 0 Then
                    If iGetPodprodukt Then
                        Dim NewID As Integer = UpresnitPodprodukt(IDSkupinaOrProdukt)
                        If NewID > 0 Then
                            IDPodprodukt = NewID
                            RaiseEvent OnIDCahnge(IDSkupina)
                        Else
                            ' On cancel the handler leaves early, so the focus is not moved.
                            Exit Sub
                        End If
                    Else
                        ' Without GetPodprodukt, the subproduct is picked from the chosen group
                        ' and the current supplier.
                        IDPodprodukt = Produkt.GetID(IDSkupinaOrProdukt, IDDodavatel, True)
                        RaiseEvent OnIDCahnge(IDSkupina)
                    End If
                End If
                txtGroupCode.Focus()
        End Select


    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        Delete()
    End Sub

    Private Sub SetLayout()
        ' In editable mode, a set group disables Search and Add, so the user must clear it before
        ' searching for another.
        If isReadOnly = False Then
            lblSupplier.Enabled = True
            txtGroupCode.Appearance.Image = Nothing
            txtGroupCode.Enabled = True
            UltraPanel1.Appearance.BackColor = Color.White
            UltraPanel1.Appearance.BackColor2 = Color.White
            UltraToolbarsManager1.Tools("ViewFullList").SharedProps.Enabled = True

            If IDSkupina > 0 Then
                btnSearch.Enabled = False
                btnAdd.Enabled = False
                btnShow.Enabled = True
                btnClear.Enabled = True
                UltraToolbarsManager1.Tools("AddGroup").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Clear").SharedProps.Enabled = True
            Else
                btnSearch.Enabled = True
                btnAdd.Enabled = True
                btnShow.Enabled = False
                btnClear.Enabled = False
                UltraToolbarsManager1.Tools("AddGroup").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Clear").SharedProps.Enabled = False
            End If
            btnSearchMode.Enabled = True
        Else
            lblSupplier.Enabled = False
            txtGroupCode.Appearance.Image = My.Resources.Secure
            txtGroupCode.Enabled = False
            UltraPanel1.Appearance.BackColor = Color.WhiteSmoke
            UltraPanel1.Appearance.BackColor2 = Color.Gainsboro
            btnSearch.Enabled = False
            btnAdd.Enabled = False
            UltraToolbarsManager1.Tools("ViewFullList").SharedProps.Enabled = False

            ' In read-only mode only Show stays usable, and only when a group is set.
            If iIDSkupina > 0 Then
                btnShow.Enabled = True
            Else
                btnShow.Enabled = False
            End If

            btnClear.Enabled = False
            UltraToolbarsManager1.Tools("AddGroup").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Clear").SharedProps.Enabled = False
            btnSearchMode.Enabled = False
        End If

        If GetPodprodukt Then
            lblSupplier.Visible = True
            lblSupplierSeparator.Visible = True
            ' This overrides the line above, so the separator appears only when supplier text
            ' exists.
            If lblSupplier.Text.Length > 0 Then lblSupplierSeparator.Visible = True Else lblSupplierSeparator.Visible = False
        Else
            lblSupplier.Visible = False
            lblSupplierSeparator.Visible = False
        End If

        ' Whitespace-only brand text counts as empty here.
        If lblBrand.Text.Trim.Length > 0 Then
            lblBrandSeparator.Visible = True
        Else
            lblBrandSeparator.Visible = False
        End If

        If txtGroupCode.Text.Length > 0 Then
            btnCopy.Enabled = True
        Else
            btnCopy.Enabled = False
        End If
    End Sub

    Private Sub txtGroupCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupCode.ValueChanged
        ' Typing by the user invalidates the selected group and subproduct. The supplier ID is
        ' kept, and no event is raised until a new search succeeds.
        If IsWorking = True Then Exit Sub
        iIDSkupina = -1
        iIDPodprodukt = -1
        lblSupplier.Text = ""
        lblBrand.Text = ""
        lblName.Text = ""
        SetLayout()
    End Sub

    Private Sub btnSearchMode_Click(sender As System.Object, e As System.EventArgs) Handles btnSearchMode.Click
        ' The button text names the mode just selected: starts with, contains, ends with, exact,
        ' then back to starts with.
        Select Case iSearchOptions
            Case Enums.MetodaHledani.ZacatekPole
                btnSearchMode.Text = "Číslo obsahuje (F2)"
                iSearchOptions = Enums.MetodaHledani.Kdekoli
            Case Enums.MetodaHledani.Kdekoli
                btnSearchMode.Text = "Číslo končí (F2)"
                iSearchOptions = Enums.MetodaHledani.KonecPole
            Case Enums.MetodaHledani.KonecPole
                btnSearchMode.Text = "Číslo přesně (F2)"
                iSearchOptions = Enums.MetodaHledani.PresnaHodnota
            Case Enums.MetodaHledani.PresnaHodnota
                btnSearchMode.Text = "Číslo začíná (F2)"
                iSearchOptions = Enums.MetodaHledani.ZacatekPole
        End Select

    End Sub

    Private Sub btnCopy_Click(sender As Object, e As System.EventArgs) Handles btnCopy.Click
        Try
            ' Passing True keeps the copied text on the clipboard after the application exits.
            Clipboard.SetDataObject(txtGroupCode.Text, True)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
End Class
