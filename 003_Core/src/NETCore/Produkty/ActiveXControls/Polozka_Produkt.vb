' Provides a product picker control with a product-code box and a name box whose right-side
' buttons find, create, open or clear the selection. The selection is held as a group ID and,
' optionally, a subproduct ID. Setting IDPodprodukt derives and sets IDSkupina, and setting
' IDSkupina reloads the code and name from SKLAD_Produkty and resets the button states. Hledat,
' reached by Enter in the code box or by the Find button, runs a search dialog, resolves the hit
' to a group or subproduct according to IDDodavatel and GetPodprodukt, then raises ev_IDCahnge.
' The warehouse in IDSklad narrows both search dialogs.
Imports Infragistics.Win.UltraWinEditors

Namespace NETCore.Produkty.ActiveXControls
Public Class Polozka_Produkt

    ''' <summary>
    ''' Calls Delete after the designer setup so the control starts with no selection, empty boxes
    ''' and the button states of an empty selection.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Delete()

    End Sub

    ''' <summary>
    ''' Warehouse ID passed to the search dialogs; -1 means none is set, and UpresnitPodprodukt
    ''' falls back to the connection's warehouse for any value below 1.
    ''' </summary>
    Private iIDSklad As Integer = -1
    Property IDSklad() As Integer
        Get
            Return iIDSklad
        End Get
        Set(ByVal Value As Integer)
            iIDSklad = Value
        End Set
    End Property

    'Public Label co definuje o jaky produkt jde ve format„Ät .
    Public Property ProductLabel() As String
        Get
            Return Me.lblProductLabel.Text
        End Get
        Set(ByVal Value As String)
            Me.lblProductLabel.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Raised only by Hledat after a successful search, carrying the group ID even when a
    ''' subproduct was chosen.
    ''' </summary>
    Public Delegate Sub ev_IDCahngeEventHandler(ByVal NewID As Integer)
    Public Event ev_IDCahnge As ev_IDCahngeEventHandler


    ''' <summary>
    ''' The View properties toggle each name-box button's visibility by key; whether a button is
    ''' enabled is managed separately by IDSkupina and isReadOnly.
    ''' </summary>
    Public Property ViewFindButton() As Boolean
        Get
            Return Me.txt_Nazev.ButtonsRight("Find").Visible
        End Get
        Set(ByVal Val As Boolean)
            Me.txt_Nazev.ButtonsRight("Find").Visible = Val
        End Set
    End Property

    Public Property ViewClearButton() As Boolean
        Get
            Return Me.txt_Nazev.ButtonsRight("Clear").Visible
        End Get
        Set(ByVal Val As Boolean)
            Me.txt_Nazev.ButtonsRight("Clear").Visible = Val
        End Set
    End Property

    Public Property ViewEditButton() As Boolean
        Get
            Return Me.txt_Nazev.ButtonsRight("Open").Visible
        End Get
        Set(ByVal Val As Boolean)
            Me.txt_Nazev.ButtonsRight("Open").Visible = Val
        End Set
    End Property

    Public Property ViewAddButton() As Boolean
        Get
            Return Me.txt_Nazev.ButtonsRight("New").Visible
        End Get
        Set(ByVal Val As Boolean)
            Me.txt_Nazev.ButtonsRight("New").Visible = Val
        End Set
    End Property

    ''' <summary>
    ''' The getter reads only the code box, so it reflects the last value set here; Hledat and the
    ''' Esc key check this flag before acting.
    ''' </summary>
    Public Property isReadOnly() As Boolean
        Get
            Return Me.txt_KodZbozi.ReadOnly
        End Get
        Set(ByVal Val As Boolean)
            Me.txt_KodZbozi.ReadOnly = Val
            Me.txt_Nazev.ReadOnly = Val
            If Val Then
                Me.txt_Nazev.ButtonsRight("Clear").Enabled = False
                Me.txt_Nazev.ButtonsRight("Find").Enabled = False
            Else
                Me.txt_Nazev.ButtonsRight("Clear").Enabled = True
                Me.txt_Nazev.ButtonsRight("Find").Enabled = True
            End If
        End Set
    End Property

    Private iIDSkupina As Integer = -1
    ''' <summary>
    ''' The group ID is the selection itself; -1 means empty.
    ''' </summary>
    Public Property IDSkupina() As Integer
        Get
            Return iIDSkupina
        End Get
        Set(ByVal Val As Integer)
            iIDSkupina = Val
            ' Reloads the code and name boxes; when a supplier is set, this also replaces
            ' iIDPodprodukt directly, bypassing the IDPodprodukt setter.
            DoplnInformace(Val)
            ' A chosen product disables Find, so Clear must come first. While isReadOnly is set,
            ' Find and Clear stay disabled.
            If iIDSkupina <> -1 Then
                Me.txt_Nazev.ButtonsRight("Open").Enabled = True
                Me.txt_Nazev.ButtonsRight("Clear").Enabled = Not Me.isReadOnly
                Me.txt_Nazev.ButtonsRight("Find").Enabled = False
            Else
                Me.txt_Nazev.ButtonsRight("Open").Enabled = False
                Me.txt_Nazev.ButtonsRight("Clear").Enabled = False
                Me.txt_Nazev.ButtonsRight("Find").Enabled = Not Me.isReadOnly
            End If
        End Set
    End Property

    Private iIDPodprodukt As Integer = -1
    Public Property IDPodprodukt() As Integer
        Get
            Return iIDPodprodukt
        End Get
        Set(ByVal Val As Integer)
            iIDPodprodukt = Val
            ' Values below 1 clear the whole selection through IDSkupina; otherwise the owning
            ' group is looked up and assigned, which refreshes the boxes, and the supplier code
            ' label is filled.
            If Val < 1 Then
                IDSkupina = -1
                Me.LblKodDodavatele.Text = ""
            Else
                ' The field was stored before this call, so if IDDodavatel is set, DoplnInformace
                ' may replace it with the subproduct Produkt.GetID returns for that group and
                ' supplier.
                IDSkupina = Produkt.IDSkupina(Val)
                Me.LblKodDodavatele.Text = GetKodDodavatele(Val)
            End If

        End Set
    End Property

    Private iIDDodavatel As Integer = -1
    Public Property IDDodavatel() As Integer
        Get
            Return iIDDodavatel
        End Get
        Set(ByVal Val As Integer)
            iIDDodavatel = Val
        End Set
    End Property

    ''' <summary>
    ''' Resolves a supplier abbreviation in two queries: the SKLAD_Produkty row for the current
    ''' IDPodprodukt gives ID_Dodavatel, then SYSTEM_Kontakty gives JeDodavatel_Zkratka; a missing
    ''' row at either step yields an empty string.
    ''' </summary>
    Private Function GetKodDodavatele(ByVal IDPodrpodukt As Integer) As String
        If IDPodprodukt = -1 Then Return ""
        Dim Rs As New ADODB.Recordset
        Dim IDDod As Integer = -1
        Rs.Open("SELECT * from SKLAD_Produkty WHERE ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not Rs.EOF Then
            ' Appending an empty string turns a database null into an empty string, so Val returns
            ' 0 instead of failing.
            IDDod = Val(Rs("ID_Dodavatel").Value & "")
        Else
            IDDod = -1
            Rs.Close()
            Return ""
        End If
        Rs.Close()

        Dim Kod As String
        Rs.Open("SELECT JeDodavatel_Zkratka from SYSTEM_Kontakty where ID=" & IDDod, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not Rs.EOF Then
            Kod = Trim(Rs("JeDodavatel_Zkratka").Value & "")
        Else
            Kod = ""
        End If
        Rs.Close()
        Rs = Nothing

        Return Kod
    End Function


    Private iGetPodprodukt As Boolean = False
    Public Property GetPodprodukt() As Boolean
        Get
            Return iGetPodprodukt
        End Get
        Set(ByVal Val As Boolean)
            iGetPodprodukt = Val
            If Val Then
                ' Narrows the caption label by the supplier label's width so both fit the same
                ' 96-pixel span; for example, a 30-wide supplier label leaves 66.
                Me.lblcaptNazev.Width = 96 - Me.LblKodDodavatele.Width
                Me.LblKodDodavatele.Visible = True
            Else
                Me.lblcaptNazev.Width = 96
                Me.LblKodDodavatele.Visible = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Fills the code and name boxes for a group ID; IDs below 1 or a missing row blank both boxes.
    ''' </summary>
    Private Sub DoplnInformace(ByVal ID As Integer)
        If ID < 1 Then
            Me.txt_KodZbozi.Text = ""
            Me.txt_Nazev.Text = ""
            Exit Sub
        End If
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * from SKLAD_Produkty where ID=" & ID, CurrentConnection.mdCurrent.ADO)
        If Not Rs.EOF Then
            Me.txt_KodZbozi.Text = Trim(Rs("Kod_Zbozi").Value & "")
            ' The row holds only an ID_Nazev key, which Nazev.Nazev resolves to the displayed
            ' name.
            Me.txt_Nazev.Text = Nazev.Nazev(Val(Rs("ID_Nazev").Value & ""))
            If iIDDodavatel <> -1 Then
                iIDPodprodukt = Produkt.GetID(ID, iIDDodavatel, True)
            End If

        Else
            Me.txt_KodZbozi.Text = ""
            Me.txt_Nazev.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private iHledatProdukty As Boolean = False
    Public Property HledatProdukty() As Boolean
        Get
            Return iHledatProdukty
        End Get
        Set(ByVal Val As Boolean)
            iHledatProdukty = Val
        End Set
    End Property


    ''' <summary>
    ''' Opens the product search dialog, matching the typed text from the start of the product-code
    ''' field within warehouse IDSklad. A result of -2 shows a localized notice and becomes -1, so
    ''' callers only need to test for -1.
    ''' </summary>
    Private Function Hledej(ByVal Cislo As String) As Integer
        Dim Frm As New ActiveXForms.Frm_Upresnit_Produkt
        Dim ProductID As Integer = Frm.GetID(Cislo, Core.Enums.MetodaHledani.ZacatekPole, Enums.FindOptions.ProductCode, True, True, iIDSklad)
        If ProductID = -2 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2745#>"), MsgBoxStyle.Information)
            ProductID = -1
        End If
        Return ProductID
    End Function

    ''' <summary>
    ''' Picks a level-2 child of the given product. It returns -1 when GetPodprodukt is off, when
    ''' there are no children, or when the chooser dialog is cancelled; a single child is taken
    ''' without asking.
    ''' </summary>
    Private Function UpresnitPodprodukt(ByVal IDProdukt As Integer) As Integer
        If Not iGetPodprodukt Then
            Return -1
        End If
        Dim Rs As New ADODB.Recordset
        ' A keyset cursor is used so RecordCount gives a real count for the single-child test.
        Rs.Open("SELECT * from SKLAD_Produkty WHERE      ID_Parent=" & IDProdukt & " AND            ID_Level=2 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Dim ID As Integer
        If Not Rs.EOF Then
            If Rs.RecordCount = 1 Then
                ID = Val(Rs("ID").Value)
            Else
                Dim Frm As New ActiveXForms.Frm_Upresnit_Podprodukt(IDProdukt, IIf(iIDSklad < 1, CurrentConnection.mdCurrent.IDSklad, iIDSklad))
                Dim Res As DialogResult = Frm.ShowDialog()
                If Res = Windows.Forms.DialogResult.OK Then

                    ' The dialog returns the chosen ID through its Tag; an empty Tag gives 0.
                    ID = Val(Frm.Tag & "")
                Else
                    ID = -1

                End If
                Frm.Dispose()
            End If
        Else
            ID = -1
        End If
        Rs.Close()
        Rs = Nothing
        Return ID


    End Function


    Private Sub txt_KodZbozi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_KodZbozi.KeyPress
        ' Enter (13) starts a search; Esc (27) clears the selection unless the control is
        ' read-only.
        If Asc(e.KeyChar) = 13 Then
            Hledat()
        End If
        If Asc(e.KeyChar) = 27 AndAlso Not Me.isReadOnly Then
            Delete()
        End If
    End Sub
    Public Sub Add()
        ' Opens a new product group card; only a positive returned ID becomes the selection.
        Dim Iskupina As Integer = Skupina.GetNew.Add(Enums.TypKarty.Produkt, True)
        If Iskupina > 0 Then
            Me.IDSkupina = Iskupina
        End If
    End Sub
    Public Sub Edit()
        Skupina.GetNew.Open(Me.IDSkupina)
    End Sub
    Public Sub Delete()
        ' Going through the property also blanks the boxes and resets the buttons.
        Me.IDSkupina = -1
    End Sub
    Private Sub clt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Fixes the height at 22 whatever size is requested; any exception from the assignment
            ' is ignored.
            Me.Height = 22
        Catch
        End Try
    End Sub

    Public Sub Hledat()
        If Me.isReadOnly Then
            Exit Sub
        End If
        Dim NewID As Integer = Hledej(Me.txt_KodZbozi.Text)
        ' Every early exit leaves the selection unchanged and raises no event.
        If NewID = -1 Then
            Exit Sub
        End If
        Dim NewIDSkupina As Integer = Produkt.IDSkupina(NewID)
        ' A hit that differs from its own group is a subproduct and is set directly; for example,
        ' hit 57 in group 12 sets IDPodprodukt to 57, and the event carries 12.
        If NewID <> NewIDSkupina Then
            Me.IDPodprodukt = NewID
        Else
            ' A group hit: with no supplier, either ask for a subproduct (aborting with no event
            ' if none is picked) or take the group itself; with a supplier, take that supplier's
            ' subproduct of the group.
            If iIDDodavatel = -1 Then
                If iGetPodprodukt Then
                    Dim NewIDPodprodukt As Integer = UpresnitPodprodukt(NewID)

                    If NewIDPodprodukt <= 0 Then
                        Exit Sub
                    Else
                        IDPodprodukt = NewIDPodprodukt
                    End If
                Else
                    Me.IDSkupina = NewIDSkupina
                End If

            Else
                IDPodprodukt = Produkt.GetID(NewIDSkupina, IDDodavatel, True)
            End If
        End If


        RaiseEvent ev_IDCahnge(NewIDSkupina)
    End Sub

    Private Sub txt_Nazev_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txt_Nazev.EditorButtonClick
        ' Dispatches the name-box buttons by their Key, the same keys the View properties use.
        Select Case e.Button.Key
            Case "Find"
                Me.Hledat()
            Case "New"
                Me.Add()
            Case "Open"
                Me.Edit()
            Case "Clear"
                Me.Delete()
        End Select
    End Sub

    Private Sub txt_KodZbozi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_KodZbozi.ValueChanged

    End Sub

    Private Sub txt_Nazev_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Nazev.ValueChanged

    End Sub
End Class
End Namespace
