''' <summary>
''' Shows one record from the PRIPADY table as a single-line label and lets the user pick, create,
''' edit or clear it through four buttons. Setting IDPripad stores the id and calls nacist, which
''' reads Cislo and Datum, builds the label according to Format, and sets the buttons by whether a
''' record was found and by the read-only flag. The pick and create buttons pass the contact id to
''' outside dialogs. A returned positive id is fed back through IDPripad and announced with
''' SelectPripad, and clearing announces -1. Format only takes effect on the next load, so set it
''' before IDPripad.
''' </summary>
Public Class AX_ObchodniPripad
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' -1 means no record is selected; nacist also resets it to -1 when the id is not found in the
    ''' table.
    ''' </summary>
    Private iIDPripad As Integer = -1

    ''' <summary>
    ''' Raised with the new id after a pick or create and with -1 after clear; setting IDPripad from
    ''' code does not raise it.
    ''' </summary>
    Public Event SelectPripad(ByVal ID As Integer)
    ''' <summary>
    ''' Contact id handed to the create and pick dialogs; it is not checked here.
    ''' </summary>
    Private iIDKontakt As Integer = -1
    Private iReadOnly As Boolean = False
    Private iFormat As AXFormat = AXFormat.Label_Cislo_Datum

    Property IDKontakt() As Integer
        Set(ByVal value As Integer)
            iIDKontakt = value
        End Set
        Get
            IDKontakt = iIDKontakt
        End Get
    End Property

    Property IsReadOnly() As Boolean
        Set(ByVal value As Boolean)
            iReadOnly = value
            ' With a record loaded, Edit keeps its state, so a read-only control can still open
            ' the record; with none loaded, Edit is disabled too. Setting False changes no button
            ' until the next nacist.
            If Value = True And iIDPripad > 0 Then
                BtnGet.Enabled = False
                btnClear.Enabled = False
                BtnNew.Enabled = False
            ElseIf Value = True And iIDPripad < 1 Then
                BtnGet.Enabled = False
                btnClear.Enabled = False
                BtnNew.Enabled = False
                BtnEdit.Enabled = False
            End If
        End Set
        Get
            IsReadOnly = iReadOnly
        End Get
    End Property

    Property View_AddButton() As Boolean
        Set(ByVal value As Boolean)
            BtnNew.Visible = value
        End Set
        Get
            View_AddButton = BtnNew.Visible
        End Get
    End Property

    Property View_GetButton() As Boolean
        Set(ByVal value As Boolean)
            BtnGet.Visible = value
        End Set
        Get
            View_GetButton = BtnGet.Visible
        End Get
    End Property

    Property View_EditButton() As Boolean
        Set(ByVal value As Boolean)
            BtnEdit.Visible = value
        End Set
        Get
            View_EditButton = BtnEdit.Visible
        End Get
    End Property

    Property View_ClearButton() As Boolean
        Set(ByVal value As Boolean)
            btnClear.Visible = value
        End Set
        Get
            View_ClearButton = btnClear.Visible
        End Get
    End Property


    Property BackColor_Label() As Drawing.Color
        Get
            BackColor_Label = LblDoklad.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            LblDoklad.BackColor = value
        End Set
    End Property

    Property ForeColor_Label() As Drawing.Color
        Get
            ForeColor_Label = LblDoklad.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            LblDoklad.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the label layout in nacist: number only, number and date, or a localized prefix
    ''' followed by number and date.
    ''' </summary>
    Enum AXFormat
        Cislo = 1
        Cislo_Datum = 2
        Label_Cislo_Datum = 3
    End Enum

    Public Property Format() As AXFormat
        Get
            Format = iFormat
        End Get
        Set(ByVal value As AXFormat)
            iFormat = value

        End Set
    End Property

    Public Property IDPripad() As Integer
        Get
            IDPripad = iIDPripad
        End Get

        Set(ByVal value As Integer)
            ' Zero is ignored and leaves the current id and label unchanged; any other value,
            ' negatives included, reloads, so -1 is the way to clear.
            If value = 0 Then Exit Property
            iIDPripad = value
            nacist()
        End Set
    End Property

    Private Sub nacist()
        Dim nRs As ADODB.Recordset = Nothing
        Try
            ' Ids below 1 skip the query: the label shows a localized placeholder, and only pick
            ' and create may be enabled, depending on read-only.
            If iIDPripad < 1 Then
                LblDoklad.Text = Translator.LocalizedStringByKey("<LS:2309#>")
                btnClear.Enabled = False
                BtnEdit.Enabled = False
                BtnGet.Enabled = Not iReadOnly
                BtnNew.Enabled = Not iReadOnly
                Exit Sub
            End If
            nRs = New ADODB.Recordset()
            nRs.Open("SELECT     PRIPADY.Cislo, " & _
                          "           PRIPADY.Datum " & _
                         " FROM       PRIPADY WHERE      ID=" & iIDPripad, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If nRs.EOF = False Then
                ' Appending "" turns a null field into an empty string; e.g. " 123 " trims to
                ' "123", and the date is shown as dd.MM.yyyy.
                Dim sCis As String = Trim(nRs!Cislo & "")
                Dim sDat As String = Strings.Format(DateTime.DateTimeFromString(nRs!Datum & ""), "dd.MM.yyyy")

                LblDoklad.Text = ""
                Select Case iFormat
                    Case AXFormat.Cislo
                        LblDoklad.Text = sCis
                    Case AXFormat.Cislo_Datum
                        LblDoklad.Text = sCis & " " & Translator.LocalizedStringByKey("<LS:2311#>") & " " & sDat
                    Case AXFormat.Label_Cislo_Datum
                        LblDoklad.Text = Translator.LocalizedStringByKey("<LS:2310#>") & sCis & " " & Translator.LocalizedStringByKey("<LS:2311#>") & " " & sDat
                End Select
                btnClear.Enabled = True
                BtnEdit.Enabled = True
                BtnGet.Enabled = False
                BtnNew.Enabled = False
            Else
                ' Not found: the id falls back to -1 so IDPripad reports no selection, and pick
                ' and create are offered.
                iIDPripad = -1
                LblDoklad.Text = "<--->"
                btnClear.Enabled = False
                BtnEdit.Enabled = False
                BtnGet.Enabled = True
                BtnNew.Enabled = True
            End If
            nRs.Close()
            nRs = Nothing
            ' Read-only overrides the state set above: only Edit can stay enabled, and only when a
            ' record was found.
            If iReadOnly = True Then
                BtnGet.Enabled = False
                BtnNew.Enabled = False
                btnClear.Enabled = False
                If iIDPripad <> -1 Then
                    BtnEdit.Enabled = True
                End If

            End If
        Catch
            ' Errors go to the shared UI error handler; the label and buttons keep whatever state
            ' they had reached.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        Finally
            ' Closes the recordset if an exception left it open.
            If Not nRs Is Nothing AndAlso (nRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                nRs.Close()
            End If
        End Try
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Dim idnew As Integer = -1
        ' Positive means a record was created; anything else leaves the control unchanged and
        ' raises nothing.
        idnew = ObchodniPripady.UI.Add(iIDKontakt)
        If idnew > 0 Then
            IDPripad = idnew
            RaiseEvent SelectPripad(idnew)
        End If
    End Sub

    Private Sub BtnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGet.Click
        Dim idnew As Integer = -1
        idnew = ObchodniPripady.UI.List(iIDKontakt)
        If idnew > 0 Then
            IDPripad = idnew
            RaiseEvent SelectPripad(idnew)
        End If
    End Sub

    ''' <summary>
    ''' Lets the host open the pick dialog from code; ignored when read-only, just as the Get button
    ''' is disabled then.
    ''' </summary>
    Sub GetPripad()
        If iReadOnly = True Then Exit Sub
        BtnGet_Click(New Object, New EventArgs)
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' The label is not reloaded afterwards, so edits to number or date appear only once
        ' IDPripad is set again.
        ObchodniPripady.UI.Edit((IDPripad))
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Going through the property runs nacist with -1, showing the placeholder and re-enabling
        ' pick and create unless read-only.
        IDPripad = -1
        RaiseEvent SelectPripad(-1)
    End Sub

    Private Sub AX_ObchodniPripad_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Keeps the control one row high whatever height the designer or layout asks for.
            Me.Height = 22
        Catch
        End Try
    End Sub
End Class
