' Shows one document from the DOKLADY table as a single-line label with its payment status, and
' lets the user pick, open or clear it. Assigning IDDoklad calls Nacist, which reads the
' document's type, kind, kind abbreviation, number and date, builds the label text from Format,
' and sets the button states from the result and IsReadOnly. The Get button (or GetDoklad) opens a
' picker list filtered by the View* properties and the contact, stores the chosen ID and raises
' SelectDoklad. Clear resets the ID to -1 and raises SelectDoklad(-1). Set Format, IsReadOnly and
' View_StavUhrady before IDDoklad, because Nacist reads them only while loading.
Imports Core.Doklad
Imports Core.DBCommand
Imports Core.CurrentConnection.mdCurrent
Imports Core.NETCore.Doklady

Public Class AX_Doklad

#Region "properties"

    ''' <summary>
    ''' A value of -1 means no document. Nacist also writes -1 back here when the ID is not found in
    ''' the database.
    ''' </summary>
    Private iIDDoklad As Integer = -1
    ''' <summary>
    ''' Contact filter for the picker. Only values above 0 are passed to ListItem; anything else
    ''' sends -1.
    ''' </summary>
    Private iIDKontakt As Integer = -1
    ''' <summary>
    ''' These filters are passed unchanged to the picker in BtnGet_Click. They have no effect on how
    ''' Nacist loads or displays a document.
    ''' </summary>
    Private iViewPrijateDoklady As Boolean = True
    Private iViewVydaneDoklady As Boolean = True
    Private iViewZapocty As Boolean = True
    Private iViewFactoring As Boolean = True
    Private iViewInterniDoklady As Boolean = True
    Private iViewStavUhrady As Core.Doklady.Enums.StavUhrady = Core.Doklady.Enums.StavUhrady._NA
    Private iViewPrijateDodaciListy As GrmGetDoklady.ZobrazeniDodacichListu = GrmGetDoklady.ZobrazeniDodacichListu._NA

    ''' <summary>
    ''' After each load, Nacist checks this flag to disable Get and Clear. GetDoklad also refuses to
    ''' open the picker while it is set.
    ''' </summary>
    Private iReadOnly As Boolean = False
    ''' <summary>
    ''' Decides whether Nacist asks for the payment status at all. Its setter also shows or hides
    ''' lblUhrada.
    ''' </summary>
    Private iView_StavUhrady As Boolean = True
    Private iFormat As AXFormat = AXFormat.Typ_Druh_Cislo

    ''' <summary>
    ''' Raised with the picked ID after Get, and with -1 after Clear. Assigning IDDoklad from code
    ''' does not raise it.
    ''' </summary>
    Public Event SelectDoklad(ByVal ID As Integer)
    Public Property IDKontakt() As Integer
        Get
            Return iIDKontakt
        End Get
        Set(ByVal value As Integer)
            iIDKontakt = value
        End Set
    End Property
    Public Property VeiwPrijateDoklady() As Boolean
        Get
            Return iViewPrijateDoklady
        End Get
        Set(ByVal value As Boolean)
            iViewPrijateDoklady = value
        End Set
    End Property
    Public Property ViewVydaneDoklady() As Boolean
        Get
            Return iViewVydaneDoklady
        End Get
        Set(ByVal value As Boolean)
            iViewVydaneDoklady = value
        End Set
    End Property
    Public Property ViewZapocty() As Boolean
        Get
            Return iViewZapocty
        End Get
        Set(ByVal value As Boolean)
            iViewZapocty = value
        End Set
    End Property
    Public Property ViewFactoring() As Boolean
        Get
            Return iViewFactoring
        End Get
        Set(ByVal value As Boolean)
            iViewFactoring = value
        End Set
    End Property
    Public Property ViewInterniDoklady() As Boolean
        Get
            Return iViewInterniDoklady
        End Get
        Set(ByVal value As Boolean)
            iViewInterniDoklady = value
        End Set
    End Property
    Public Property ViewStavUhrady() As Core.Doklady.Enums.StavUhrady
        Get
            Return iViewStavUhrady
        End Get
        Set(ByVal value As Core.Doklady.Enums.StavUhrady)
            iViewStavUhrady = value
        End Set
    End Property
    Public Property ViewPrijateDodaciListy() As GrmGetDoklady.ZobrazeniDodacichListu
        Get
            Return iViewPrijateDodaciListy
        End Get
        Set(ByVal value As GrmGetDoklady.ZobrazeniDodacichListu)
            iViewPrijateDodaciListy = value
        End Set
    End Property

    ''' <summary>
    ''' The setter switches Get and Clear at once without reloading. Their state then follows only
    ''' this flag until the next Nacist call works it out again from the loaded document.
    ''' </summary>
    Public Property IsReadOnly() As Boolean
        Get
            Return iReadOnly
        End Get
        Set(ByVal value As Boolean)
            iReadOnly = value
            If value = False Then
                btnGet.Enabled = True
                btnClear.Enabled = True
            Else
                btnGet.Enabled = False
                btnClear.Enabled = False
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' Only hides the label here. The status query itself is skipped on the next Nacist call.
    ''' </summary>
    Public Property View_StavUhrady() As Boolean
        Get
            Return iView_StavUhrady
        End Get
        Set(ByVal value As Boolean)
            iView_StavUhrady = value
            lblUhrada.Visible = value
        End Set
    End Property

    
    ''' <summary>
    ''' The three View_*Button properties change only visibility. Nacist separately manages Enabled,
    ''' so a visible button can still be disabled.
    ''' </summary>
    Public Property View_GetButton() As Boolean
        Get
            Return btnGet.Visible
        End Get
        Set(ByVal value As Boolean)
            btnGet.Visible = value
        End Set
    End Property
    Public Property View_EditButton() As Boolean
        Get
            Return btnEdit.Visible
        End Get
        Set(ByVal value As Boolean)
            btnEdit.Visible = value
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


    Public Property BackColor_Label() As Color
        Get
            Return LblDoklad.BackColor
        End Get
        Set(ByVal value As Color)
            LblDoklad.BackColor = value
        End Set
    End Property
    Public Property ForeColor_Label() As Color
        Get
            Return LblDoklad.ForeColor
        End Get
        Set(ByVal value As Color)
            LblDoklad.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Values 1 to 6 choose the label layout in Nacist. The DruhZ variants show the kind's
    ''' abbreviation in parentheses instead of its full name.
    ''' </summary>
    Enum AXFormat : Cislo = 1 : Cislo_Datum = 2 : Typ_Druh_Cislo = 3 : Typ_Druh_Cislo_Datum = 4 : Typ_DruhZ_Cislo = 5 : Typ_DruhZ_Cislo_Datum = 6 : End Enum
    Public Property Format() As AXFormat
        Get
            Return iFormat
        End Get
        Set(ByVal value As AXFormat)
            iFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Zero is ignored completely: the stored ID stays the same and nothing reloads. Negative
    ''' values are stored and reload into the empty placeholder. Assigning the current ID again
    ''' still queries the database again.
    ''' </summary>
    Public Property IDDoklad() As Integer
        Get
            Return iIDDoklad
        End Get

        Set(ByVal Value As Integer)
            If Value = 0 Then Exit Property
            iIDDoklad = Value
            Nacist()

        End Set
    End Property

#End Region

    ''' <summary>
    ''' Rebuilds the label, payment status and button states from iIDDoklad, with three outcomes: an
    ''' ID below 1 shows the placeholder, a found row is formatted, and a missing row resets the ID
    ''' to -1 and shows "&lt;---&gt;". Errors are reported and not rethrown, so callers of the
    ''' IDDoklad setter never see an exception.
    ''' </summary>
    Private Sub Nacist()
        Dim rsData As SqlClient.SqlDataReader = Nothing
        Dim dCommand As New SqlClient.SqlCommand
        Dim sCisloDokladu As String
        Dim sDatumDokladu As String
        Dim sTypDokladu As String
        Dim sDruhDokladu As String
        Dim sDruhDokladuZ As String

        Try
            ' Any ID below 1 counts as no document. The gray placeholder is shown, and only Get is
            ' left enabled, unless the control is read-only.
            If iIDDoklad < 1 Then
                Me.LblDoklad.Text = Translator.LocalizedStringByKey("<LS:2301#>")
                Me.LblDoklad.Appearance.ForeColor = Color.Gray

                btnClear.Enabled = False
                btnEdit.Enabled = False
                btnGet.Enabled = Not iReadOnly

                Me.lblUhrada.Text = ""
            Else
                Me.LblDoklad.Appearance.ForeColor = Color.Black

                ' The LEFT JOINs still return a row when the type or kind is missing. Those names
                ' then come back as empty strings through the & "" conversion below. The ID is an
                ' Integer, so it is added to the query as a plain number.
                dCommand.CommandText = "SELECT " & _
                                        "        DOKLADY_CIS_Typy.Nazev as TypDokladu , " & _
                                        "               DOKLADY_CIS_Druhy.Nazev as DruhDokladu, " & _
                                        "               DOKLADY_CIS_Druhy.Zkratka as DruhDokladuZ, " & _
                                        "              DOKLADY.Cislo_Dokladu, " & _
                                        "               DOKLADY.Datum " & _
                                        "FROM          DOKLADY with (nolock) " & _
                                        "               LEFT  JOIN " & _
                                        "               DOKLADY_CIS_Druhy with (nolock)  ON DOKLADY.ID_DruhDokladu=DOKLADY_CIS_Druhy.ID " & _
                                        "               LEFT  JOIN " & _
                                        "               DOKLADY_CIS_Typy with (nolock)  ON DOKLADY.ID_TypDokladu=DOKLADY_CIS_Typy.ID " & _
                                        "WHERE          DOKLADY.ID=" & iIDDoklad
                ' Runs on the shared application connection. The Finally block closes the reader
                ' and the command on every path.
                dCommand.Connection = NETCore.Database.Connection
                rsData = dCommand.ExecuteReader

                If rsData.Read = True Then
                    ' Concatenating with "" turns a DBNull column into an empty string before Trim
                    ' runs, so NULL names do not throw.
                    sTypDokladu = Trim(rsData.Item("TypDokladu") & "")
                    sDruhDokladu = Trim(rsData.Item("DruhDokladu") & "")
                    sDruhDokladuZ = Trim(rsData.Item("DruhDokladuZ") & "")
                    sCisloDokladu = Trim(rsData.Item("Cislo_Dokladu") & "")
                    ' The date goes through DateTimeFromString and is then written as two-digit
                    ' day, two-digit month and four-digit year, separated by dots.
                    sDatumDokladu = Strings.Format(DateTime.mdDateTime.DateTimeFromString(rsData.Item("Datum") & ""), "dd.MM.yyyy")
                  

                    Me.LblDoklad.Text = ""
                    ' Example: Typ_DruhZ_Cislo with type "T", abbreviation "K" and number "5"
                    ' gives "T (K) : 5". Any Format value outside 1 to 6 leaves the label empty
                    ' because of the reset just above.
                    Select Case iFormat
                        Case AXFormat.Cislo
                            Me.LblDoklad.Text = sCisloDokladu
                        Case AXFormat.Cislo_Datum
                            Me.LblDoklad.Text = sCisloDokladu & " " & Translator.LocalizedStringByKey("<LS:2302#>") & " " & sDatumDokladu
                        Case AXFormat.Typ_Druh_Cislo
                            Me.LblDoklad.Text = sTypDokladu & " " & sDruhDokladu & " : " & sCisloDokladu
                        Case AXFormat.Typ_Druh_Cislo_Datum
                            Me.LblDoklad.Text = sTypDokladu & " " & sDruhDokladu & " : " & sCisloDokladu & " " & Translator.LocalizedStringByKey("<LS:2302#>") & " " & sDatumDokladu
                        Case AXFormat.Typ_DruhZ_Cislo
                            Me.LblDoklad.Text = sTypDokladu & " (" & sDruhDokladuZ & ") : " & sCisloDokladu
                        Case AXFormat.Typ_DruhZ_Cislo_Datum
                            Me.LblDoklad.Text = sTypDokladu & " (" & sDruhDokladuZ & ") : " & sCisloDokladu & " " & Translator.LocalizedStringByKey("<LS:2302#>") & " " & sDatumDokladu
                    End Select

                 
                    btnClear.Enabled = True
                    btnEdit.Enabled = True
                    btnGet.Enabled = False
                Else
                    ' Resetting to -1 makes the IDDoklad getter, the Edit button and the lblUhrada
                    ' click all treat the control as holding no document.
                    iIDDoklad = -1
                    Me.LblDoklad.Text = "<--->"
                    Me.lblUhrada.Text = ""
                    btnClear.Enabled = False
                    btnEdit.Enabled = False
                    btnGet.Enabled = True

                End If
                ' Read-only mode wins over the states set above. Edit stays enabled for a found
                ' document, so it can still be opened.
                If iReadOnly = True Then
                    btnGet.Enabled = False
                    btnClear.Enabled = False
                    If iIDDoklad <> -1 Then btnEdit.Enabled = True

                End If

                ' When the payment status is hidden, lblUhrada keeps its previous text for a found
                ' document because this block is skipped.
                If View_StavUhrady = True Then
                    ' After a lookup that found nothing, this still runs with iIDDoklad = -1. Any
                    ' status other than the three cases below leaves lblUhrada unchanged.
                    Dim aDokladCastka As NETCore.Doklady.UniversalController.CastkaDokladu = NETCore.Doklady.UniversalController.Castka(iIDDoklad)
                    Select Case aDokladCastka.Uhrada
                        Case NETCore.Doklady.UniversalController.StavDokladu.Neuhrazeno : Me.lblUhrada.Text = "Neuhrazeno" : Me.lblUhrada.Appearance.ForeColor = Color.Crimson
                        Case NETCore.Doklady.UniversalController.StavDokladu.Uhrazeno : Me.lblUhrada.Text = "Uhrazeno" : Me.lblUhrada.Appearance.ForeColor = Color.LimeGreen
                        Case NETCore.Doklady.UniversalController.StavDokladu.CastecneUhrazeno : Me.lblUhrada.Text = "Částečně" : Me.lblUhrada.Appearance.ForeColor = Color.DarkOrange
                    End Select
                End If

            End If
        Catch ex As Exception
            ' The Events interface gets the error in the private event log instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
          
        Finally
            Core.NETCore.Database.Close(rsData, dCommand)
        End Try
    End Sub


    Private Sub BtnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click
        ' -1 stands for "nothing picked", and only other results are applied.
        Dim iID As Integer = -1

        If iIDKontakt > 0 Then
            ' The date range runs from one month ago to now. DateSerial normalises overflow: in
            ' January, month 0 becomes December of the previous year. On the 31st of March,
            ' February 31 rolls forward into early March.
            iID = NETCore.Doklady.UI.ListItem(iIDKontakt, Seznam_Doklady.FiltrKontaktu.vsechno_, iViewPrijateDoklady, iViewVydaneDoklady, iViewZapocty, iViewFactoring, iViewInterniDoklady, True, DateSerial(DateAndTime.Now.Year, DateAndTime.Now.Month - 1, DateAndTime.Now.Day), DateAndTime.Now, iViewStavUhrady, iViewPrijateDodaciListy)
        Else
            iID = NETCore.Doklady.UI.ListItem(-1, Seznam_Doklady.FiltrKontaktu.vsechno_, iViewPrijateDoklady, iViewVydaneDoklady, iViewZapocty, iViewFactoring, iViewInterniDoklady, True, DateSerial(DateAndTime.Now.Year, DateAndTime.Now.Month - 1, DateAndTime.Now.Day), DateAndTime.Now, iViewStavUhrady, iViewPrijateDodaciListy)
        End If

        If iID <> -1 Then
            ' Going through the property reloads the label before listeners receive SelectDoklad.
            Me.IDDoklad = iID
            RaiseEvent SelectDoklad(iID)
        End If

    End Sub
    ''' <summary>
    ''' Public way to open the picker from code. It does nothing in read-only mode, even when the
    ''' Get button is visible.
    ''' </summary>
    Public Sub GetDoklad()

        If iReadOnly = True Then Exit Sub
        Call BtnGet_Click(New Object, New System.EventArgs)

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Opens whatever ID is stored. Nacist disables this button whenever no document is loaded.
        NETCore.Doklady.UniversalController.Open(iIDDoklad)
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' -1 gets past the setter's zero check, so Nacist runs and shows the placeholder before
        ' listeners are told.
        IDDoklad = -1
        RaiseEvent SelectDoklad(-1)
    End Sub
    Private Sub clt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Fixes the height at 26 on every resize, so a designer or docking layout cannot make
            ' the control taller. Any exception from the assignment is swallowed.
            Me.Height = 26
        Catch

        End Try
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    End Sub
    ''' <summary>
    ''' Po kliku na lblUhrada se zobrazí úhrady dokladu (pokud je nějaký doklad vybraný).
    ''' </summary>
    Private Sub lblUhrada_Click(sender As Object, e As EventArgs) Handles lblUhrada.Click
        If iIDDoklad > 0 Then
            Uhrady.Uhrada.UHRADY_Show(iIDDoklad)
        Else
            MsgBox("Není vybrán doklad.", MsgBoxStyle.Information)
        End If
    End Sub
End Class
