' A user control that shows one order as a short text label, with buttons to pick, open and clear
' it. Setting IDObjednavka, or IDPolozka (which first finds the order owning that item row), calls
' nacist. nacist reads the OBJEDNAVKY row, builds the label text according to Format and enables
' or disables the buttons. Format and IsReadOnly are only applied inside nacist, so set them
' before the ID. BtnEdit opens the loaded order through the customer or supplier module, chosen by
' IDTypSeznamu.
Imports System.Windows.Forms
Imports System.Drawing
Imports Core.DateTime
Imports Core.NETCore.Objednavky
Imports Core.NETCore.UserInterface

Namespace NETCore.Objednavky.ActiveXControls
Public Class ctlShortCutObjednavka

    ''' <summary>
    ''' -1 marks "no order loaded"; nacist then shows the empty-state text and leaves only the get
    ''' button enabled.
    ''' </summary>
    Private iIDObjednavka As Integer = -1
    Private iIDPolozka As Integer = -1

    Private iIDOdberatel As Integer = -1
    Private iIDDodavatel As Integer = -1

    Private iIDProdukt As Integer = -1

    ''' <summary>
    ''' Chooses which module BtnEdit_Click opens the order in; with _NA, Edit does nothing.
    ''' </summary>
    Private iIDTypSeznamu As Enums.TypObjednavky = Enums.TypObjednavky._NA

    Private iReadOnly As Boolean = False

    Private iFormat As AXFormat = AXFormat.Cislo

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property IDOdberatel() As Integer
        Get
            Return Me.iIDOdberatel
        End Get
        Set(ByVal value As Integer)
            Me.iIDOdberatel = value
        End Set
    End Property
    Public Property IDDodavatel() As Integer
        Get
            Return Me.iIDDodavatel
        End Get
        Set(ByVal value As Integer)
            Me.iIDDodavatel = value
        End Set
    End Property
    Public Property IDProdukt() As Integer
        Get
            Return Me.iIDProdukt
        End Get
        Set(ByVal value As Integer)
            Me.iIDProdukt = value
        End Set
    End Property

    Public Property IDTypSeznamu() As Enums.TypObjednavky
        Get
            Return Me.iIDTypSeznamu
        End Get
        Set(ByVal value As Enums.TypObjednavky)
            Me.iIDTypSeznamu = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True disables get and clear at once. Setting False re-enables nothing until the next
    ''' nacist call.
    ''' </summary>
    Public Property IsReadOnly() As Boolean
        Get
            Return iReadOnly
        End Get
        Set(ByVal value As Boolean)
            iReadOnly = value
            If iReadOnly Then
                BtnGet.Enabled = False
                btnClear.Enabled = False
            End If
        End Set
    End Property

    Public Property View_GetButton() As Boolean
        Get
            Return BtnGet.Visible
        End Get
        Set(ByVal value As Boolean)
            BtnGet.Visible = value
        End Set
    End Property
    Public Property View_EditButton() As Boolean
        Get
            Return BtnEdit.Visible
        End Get
        Set(ByVal value As Boolean)
            BtnEdit.Visible = value
        End Set
    End Property
    Public Property View_ClearButton() As Boolean
        Get
            Return btnClear.Visible
        End Get
        Set(ByVal value As Boolean)
            btnClear.Visible = value
        End Set
    End Property

    Public Property BackColor_Label() As System.Drawing.Color
        Get
            Return Me.LblDoklad.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.LblDoklad.BackColor = value
        End Set
    End Property

    Public Property ForeColor_Label() As System.Drawing.Color
        Get
            Return Me.LblDoklad.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.LblDoklad.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' For example, with ID_Typ 1 and no item bound, Typ_Cislo gives "P-" followed by the order
    ''' number, and Cislo gives the number alone.
    ''' </summary>
    Public Enum AXFormat
        Cislo = 1
        Cislo_Datum = 2
        Typ_Cislo = 3
        Typ_Cislo_Datum = 4
    End Enum

    ''' <summary>
    ''' Changing the format does not redraw the label; it takes effect on the next IDObjednavka or
    ''' IDPolozka assignment.
    ''' </summary>
    Public Property Format() As AXFormat
        Get
            Return iFormat
        End Get
        Set(ByVal value As AXFormat)
            iFormat = value
        End Set
    End Property

    Public Property IDPolozka() As Integer
        Get
            Return iIDPolozka
        End Get
        Set(ByVal value As Integer)
            ' Looks up the item row. If found, its ID_Objednavka becomes the current order.
            ' Otherwise both IDs reset to -1 and nacist shows the empty state.
            Dim rsPolozka As New ADODB.Recordset
            rsPolozka.Open("SELECT * FROM OBJEDNAVKY_Polozky WHERE ID=" & value, CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsPolozka.EOF = False Then
                ' Appending "" before Val turns a Null field into 0 instead of raising an error.
                iIDObjednavka = Val(rsPolozka.Fields("ID_Objednavka").Value & "")
                iIDPolozka = value
                nacist()

            Else
                iIDObjednavka = -1
                iIDPolozka = -1
                nacist()
            End If
            rsPolozka.Close()
            rsPolozka = Nothing
        End Set
    End Property

    Public Property IDObjednavka() As Integer
        Get
            Return iIDObjednavka
        End Get
        Set(ByVal value As Integer)
            ' Zero is ignored and the current order is kept, but -1 is stored and clears the
            ' display through nacist.
            If Not value = 0 Then
                iIDObjednavka = value
                nacist()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the label and button states from iIDObjednavka, iIDPolozka, iFormat and iReadOnly.
    ''' Any error closes the recordset and is passed to UI.RaiseErr.
    ''' </summary>
    Private Sub nacist()

        Dim rs As ADODB.Recordset = Nothing
        Try
            If iIDObjednavka = -1 Then
                LblDoklad.Text = Translator.LocalizedStringByKey("<LS:2591#>")
                btnClear.Enabled = False
                BtnEdit.Enabled = False
                BtnGet.Enabled = True
                Exit Sub
            End If
            rs = New ADODB.Recordset
            rs.Open("SELECT         ID,ID_Typ, Datum,Cislo_Objednavky " & _
                                    "FROM           OBJEDNAVKY WHERE          OBJEDNAVKY.ID=" & iIDObjednavka, _
                CurrentConnection.mdCurrent.ADO, _
                ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF = False Then


                Dim Cislo As String = Trim(rs.Fields("Cislo_Objednavky").Value & "")
                ' The stored date string is parsed and shown as day.month.year, e.g. 05.03.2021.
                Dim Datum As String = Strings.Format(mdDateTime.DateTimeFromString(rs.Fields("Datum").Value & ""), "dd.MM.yyyy")
                Dim Typ As String = ""
                ' An order reached through an item gets a localized prefix before P or V. ID_Typ 1
                ' maps to P, and any other value, Null included, maps to V.
                If iIDPolozka > 0 Then
                    If Val(rs.Fields("ID_Typ").Value & "") = 1 Then
                        Typ = Translator.LocalizedStringByKey("<LS:2992#>") & " P"
                    Else
                        Typ = Translator.LocalizedStringByKey("<LS:2992#>") & " V"
                    End If
                Else
                    If Val(rs.Fields("ID_Typ").Value & "") = 1 Then
                        Typ = "P"
                    Else
                        Typ = "V"
                    End If
                End If
                LblDoklad.Text = ""
                Select Case iFormat
                    Case AXFormat.Cislo
                        LblDoklad.Text = Cislo
                    Case AXFormat.Cislo_Datum
                        LblDoklad.Text = Cislo & " " & Translator.LocalizedStringByKey("<LS:2593#>") & " " & Datum
                    Case AXFormat.Typ_Cislo
                        LblDoklad.Text = Typ & "-" & Cislo
                    Case AXFormat.Typ_Cislo_Datum
                        LblDoklad.Text = Typ & "-" & Cislo & " ze dne " & Datum
                End Select
                btnClear.Enabled = True
                BtnEdit.Enabled = True
                BtnGet.Enabled = False

            Else
                ' The ID points to no existing row, so the control falls back to the empty state
                ' with a fixed placeholder label.
                iIDObjednavka = -1
                LblDoklad.Text = "<--->"
                btnClear.Enabled = False
                BtnEdit.Enabled = False
                BtnGet.Enabled = True
            End If
            rs.Close()
            rs = Nothing
            ' Read-only mode overrides the states set above but keeps Edit enabled whenever an
            ' order is loaded, so it can still be opened.
            If iReadOnly Then
                BtnGet.Enabled = False
                btnClear.Enabled = False
                If iIDObjednavka <> -1 Then
                    BtnEdit.Enabled = True
                End If
            End If

        Catch ex As Exception
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            Global.Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    Private Sub BtnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGet.Click

    End Sub

    ''' <summary>
    ''' Runs the get-button handler from code, but only when the control is not read-only.
    ''' </summary>
    Public Sub GetDoklad()
        If Not iReadOnly Then
            BtnGet_Click(New Object, New System.EventArgs)
        End If
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Select Case Me.IDTypSeznamu
            Case Enums.TypObjednavky.Odberatele
                Odberatele.Objednavka.GetInterface.Open(Me.iIDObjednavka)
            Case Enums.TypObjednavky.uDodavatele
                Dodavatele.Objednavka.GetInterface.Open(Me.iIDObjednavka)
        End Select
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Routed through the IDPolozka setter so that both IDs reset and nacist redraws the empty
        ' state.
        IDPolozka = -1
    End Sub
End Class
End Namespace
