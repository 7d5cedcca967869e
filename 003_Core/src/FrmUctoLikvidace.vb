' Shows the accounting entries booked for one source record, which may be a document, a payment, a
' stock receipt or issue, or an offset, and lets the user lock, re-post and print them. The
' constructor stores the record ID and link type, then calls Nacist, which fills the header from
' the database and loads the three journal controls. The lock button and the re-post button each
' ask for the user's password, change data through the Ucto classes and then call Nacist again, so
' the whole form is redrawn. Both fields must be set before Nacist runs, because every query, lock
' check and child load reads them.
Imports MdCore
Imports Core.Ucto
Public Class FrmUctoLikvidace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ID of the source record in the table chosen by iIDTypVazby; -1 until the constructor sets
    ''' it.
    ''' </summary>
    Dim iIDPrvDoklad As Int32 = -1

    Public Sub New(IDPrvDoklad As Integer, IDTypVazby As Ucto.Enums.TypVazbyDeniku)
        MyBase.New()

        InitializeComponent()
        Me.iIDPrvDoklad = IDPrvDoklad
        ' Must be set before the Select below and before Nacist, which both read it instead of the
        ' field's declared default of VazbaNa_Doklad.
        iIDTypVazby = IDTypVazby
        ' Payments get no print buttons, stock movements and offsets get only single print, and
        ' documents get both; any other value leaves the buttons as the designer set them.
        Select Case iIDTypVazby
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                BtnPrint.Visible = True
                BtnPrintHromadny.Visible = True
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                BtnPrint.Visible = False
                BtnPrintHromadny.Visible = False
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                BtnPrint.Visible = True
                BtnPrintHromadny.Visible = False
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                BtnPrint.Visible = True
                BtnPrintHromadny.Visible = False
        End Select

        Nacist()
    End Sub

    Private Sub Nacist()
        'zabloknutí vstupů pro práci uživatele
        System.Windows.Forms.Application.DoEvents()
        ' The DoEvents calls around the cursor change let pending window messages run, so the wait
        ' cursor shows before the queries block the UI thread.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Windows.Forms.Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()


        Try
            ' Lock state is read first so the label, lock button and re-post button match the
            ' record even if a later query fails.
            NacistZamek()
            Dim RS_Doklad As New ADODB.Recordset
            Select Case iIDTypVazby
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                    ' Each link type reads its own table, joined to its lookup tables so that type
                    ' and kind names are available for the header. The ID is an integer that goes
                    ' straight into the SQL text.
                    RS_Doklad.Open("SELECT DOKLADY.*, DOKLADY_CIS_Typy.Nazev  as TypDokladu ,DOKLADY_CIS_Druhy.Nazev as DruhDokladu " & _
                     "FROM DOKLADY with (nolock)            LEFT OUTER JOIN            DOKLADY_CIS_Typy with (nolock)            ON DOKLADY.ID_TypDokladu=DOKLADY_CIS_Typy.ID            " & _
                     "LEFT OUTER JOIN            DOKLADY_CIS_Druhy with (nolock)            ON DOKLADY.ID_DruhDokladu=DOKLADY_CIS_Druhy.ID " & _
                    "WHERE      DOKLADY.ID=" & iIDPrvDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' With no matching row the caption and description keep their previous values.
                    If Not RS_Doklad.EOF Then
                        ' Appending "" turns a Null field into an empty string before Trim, so a
                        ' missing number or lookup name gives a blank part instead of an error.
                        Me.AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:505#>") & Trim(RS_Doklad.Fields("Cislo_Dokladu").Value & "")
                        Me.AxCaption1.Description = Trim(RS_Doklad.Fields("TypDokladu").Value & "") & " - " & Trim(RS_Doklad.Fields("DruhDokladu").Value & "") & _
                        Translator.LocalizedStringByKey("<LS:506#>") & Trim(RS_Doklad.Fields("Datum").Value & "")

                    End If
                    RS_Doklad.Close()
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                    RS_Doklad.Open("SELECT DOKLADY_Uhrady.*, DOKLADY_Uhrady_Typy.Nazev  as TypUhrady " & _
                     "FROM DOKLADY_Uhrady with (nolock)            LEFT OUTER JOIN            DOKLADY_Uhrady_Typy with (nolock)            ON DOKLADY_Uhrady.ID_Uhrada_Typ=DOKLADY_Uhrady_Typy.ID " & _
                    "WHERE      DOKLADY_Uhrady.ID=" & iIDPrvDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS_Doklad.EOF Then
                        Me.AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:507#>") & Trim(RS_Doklad.Fields("Cislo").Value & "")
                        Me.AxCaption1.Description = Trim(RS_Doklad.Fields("TypUhrady").Value & "") & _
                                                    Translator.LocalizedStringByKey("<LS:506#>") & Trim(RS_Doklad.Fields("Datum").Value & "")

                    End If
                    RS_Doklad.Close()
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                    RS_Doklad.Open("SELECT DOKLADY_Prijemky.*, DOKLADY_CIS_DruhPohybu.Nazev  as TypPohybu " & _
                    "FROM DOKLADY_Prijemky with (nolock)            LEFT OUTER JOIN            DOKLADY_CIS_DruhPohybu with (nolock)            ON DOKLADY_Prijemky.ID_Typ=DOKLADY_CIS_DruhPohybu.ID " & _
                    "WHERE      DOKLADY_Prijemky.ID=" & iIDPrvDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS_Doklad.EOF Then
                        Me.AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:508#>") & Trim(RS_Doklad.Fields("Cislo").Value & "")
                        Me.AxCaption1.Description = Trim(RS_Doklad.Fields("TypPohybu").Value & "") & _
                        Translator.LocalizedStringByKey("<LS:506#>") & Trim(RS_Doklad.Fields("Datum").Value & "")

                    End If
                    RS_Doklad.Close()
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                    ' Offsets are stored in the same DOKLADY table as documents and use the same
                    ' query; only the caption texts differ.
                    RS_Doklad.Open("SELECT DOKLADY.*, DOKLADY_CIS_Typy.Nazev  as TypDokladu ,DOKLADY_CIS_Druhy.Nazev as DruhDokladu " & _
                    "FROM DOKLADY with (nolock)            LEFT OUTER JOIN            DOKLADY_CIS_Typy with (nolock)            ON DOKLADY.ID_TypDokladu=DOKLADY_CIS_Typy.ID            " & _
                    "LEFT OUTER JOIN            DOKLADY_CIS_Druhy with (nolock)            ON DOKLADY.ID_DruhDokladu=DOKLADY_CIS_Druhy.ID " & _
                    "WHERE      DOKLADY.ID=" & iIDPrvDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS_Doklad.EOF Then
                        Me.AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:509#>") & Trim(RS_Doklad.Fields("Cislo_Dokladu").Value & "")
                        ' The description uses a fixed localized label where the document case
                        ' uses the type and kind names.
                        Me.AxCaption1.Description = Translator.LocalizedStringByKey("<LS:510#>") & Translator.LocalizedStringByKey("<LS:506#>") & Trim(RS_Doklad.Fields("Datum").Value & "")

                    End If
                    RS_Doklad.Close()
            End Select


            RS_Doklad = Nothing

            ' Progress is reported as steps 2, 3 and 4 of 4 before each journal control loads. All
            ' three controls get the same record ID and link type.
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress(4, 2, Translator.LocalizedStringByKey("<LS:511#>"))
            Ucto_Denik_Likvidace1.Nacist(iIDPrvDoklad, Me.iIDTypVazby)
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress(4, 3, Translator.LocalizedStringByKey("<LS:512#>"))
            Ucto_Denik_Zustatky1.Nacist(iIDPrvDoklad, Me.iIDTypVazby)
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress(4, 4, Translator.LocalizedStringByKey("<LS:513#>"))
            Ucto_Denik_DPH1.Nacist(iIDPrvDoklad, Me.iIDTypVazby)
            ' Called with no arguments after the last load.
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress()

        Catch ex As Exception
            ' With the Events interface, the error is logged as an event instead of showing a
            ' modal box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The method name and full exception text go into the message, so the stack trace
                ' is kept in both the event and the message box.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
        'odblokování vstupů pro práci uživatele
        System.Windows.Forms.Application.DoEvents()
        ' Runs after the Try block whether it failed or not, because the Catch handles every
        ' Exception, so the wait cursor is always reset here.
        Me.Cursor = Windows.Forms.Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Windows.Forms.Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Declared default, replaced in the constructor before any use.
    ''' </summary>
    Private iIDTypVazby As Ucto.Enums.TypVazbyDeniku = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad

    ''' <summary>
    ''' Asks Ucto.Zamek whether the record is locked and, if so, who locked it and when, then sets
    ''' the label, its icon and the lock button to match.
    ''' </summary>
    Private Sub NacistZamek()
        If Ucto.Zamek.DefaultInstance.Uzamceno(iIDPrvDoklad, iIDTypVazby) = Ucto.Enums.StavZamku.Uzamceno Then
            lblZamek.Text = Translator.LocalizedStringByKey("<LS:514#>") & _
                Uzivatele.Uzivatel.JmenoUzivatele(Ucto.Zamek.DefaultInstance.IDUzamknul(iIDPrvDoklad, iIDTypVazby), "") & _
                Translator.LocalizedStringByKey("<LS:515#>") & Ucto.Zamek.DefaultInstance.DatumUzamceni(iIDPrvDoklad, iIDTypVazby) & "."
            btnZamek.Text = Translator.LocalizedStringByKey("<LS:516#>")
            ' The Tag stores the current lock state; btnZamek_Click reads it to decide whether to
            ' lock or unlock.
            btnZamek.Tag = Ucto.Enums.StavZamku.Uzamceno
            ' A locked record cannot be re-posted, so the re-post button is enabled only in the
            ' unlocked branch.
            BtnPreuctovat.Enabled = False
            lblZamek.Appearance.Image = My.Resources.Secure
        Else
            lblZamek.Text = Translator.LocalizedStringByKey("<LS:517#>")
            btnZamek.Text = Translator.LocalizedStringByKey("<LS:518#>")
            btnZamek.Tag = Ucto.Enums.StavZamku.Odemceno
            BtnPreuctovat.Enabled = True
            lblZamek.Appearance.Image = My.Resources.Secure1
        End If
    End Sub

    Private Sub btnZamek_Click(sender As System.Object, e As System.EventArgs) Handles btnZamek.Click
        ' Toggles the lock according to the state stored in the Tag by NacistZamek. If the
        ' password check fails, nothing changes.
        Select Case CInt(btnZamek.Tag)
            Case Ucto.Enums.StavZamku.Odemceno
                If df.UZIVATELE_PotvrzeniHeslem() = True Then
                    Select Case iIDTypVazby
                        ' Documents and offsets share UzamknoutDoklad because both are rows of
                        ' DOKLADY.
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad, Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                            Ucto.Zamek.DefaultInstance.UzamknoutDoklad(iIDPrvDoklad)
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                            Ucto.Zamek.DefaultInstance.UzamknoutPrijemku(iIDPrvDoklad)
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                            Ucto.Zamek.DefaultInstance.UzamknoutUhradu(iIDPrvDoklad)
                    End Select
                    ' Reloading reads the new lock state, so the Tag and button text flip for the
                    ' next click.
                    Me.Nacist()
                End If
            Case Ucto.Enums.StavZamku.Uzamceno
                If df.UZIVATELE_PotvrzeniHeslem() = True Then
                    Select Case iIDTypVazby
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad, Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                            Ucto.Zamek.DefaultInstance.OdemknoutDoklad(iIDPrvDoklad)
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                            Ucto.Zamek.DefaultInstance.OdemknoutPrijemku(iIDPrvDoklad)
                        Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                            Ucto.Zamek.DefaultInstance.OdemknoutUhradu(iIDPrvDoklad)
                    End Select
                    Me.Nacist()
                End If
        End Select
    End Sub

    Private Sub BtnPreuctovat_Click(sender As System.Object, e As System.EventArgs) Handles BtnPreuctovat.Click
        ' A failed password check leaves the entries untouched and skips the reload.
        If df.UZIVATELE_PotvrzeniHeslem() = False Then Exit Sub
        Select Case iIDTypVazby
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad, Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                ' Issued and received documents are re-posted first, and the VAT entries are
                ' re-posted only if the user answers Yes. Any other document type is handled by
                ' its kind.
                Select Case df.DOKLADY_TypDokladu(iIDPrvDoklad)
                    Case Doklady.Enums.Typy.Vydany
                        Ucto.Uctovani.PreuctovatDoklad(iIDPrvDoklad)
                        If MsgBox(Translator.LocalizedStringByKey("<LS:519#>"), vbYesNo) = vbYes Then
                            Ucto.DPH.UctovaniDPH.PreuctovatDoklad(iIDPrvDoklad)
                        End If
                    Case Doklady.Enums.Typy.Prijaty
                        Ucto.Uctovani.PreuctovatDoklad(iIDPrvDoklad)
                        If MsgBox(Translator.LocalizedStringByKey("<LS:519#>"), vbYesNo) = vbYes Then
                            Ucto.DPH.UctovaniDPH.PreuctovatDoklad(iIDPrvDoklad)
                        End If
                    Case Else
                        Select Case df.DOKLADY_DruhDokladu(iIDPrvDoklad)
                            Case Doklady.Enums.Druhy.Zapocet
                                Ucto.Uctovani.DefaultInstance.PreuctovatZapocet(iIDPrvDoklad)
                            Case Doklady.Enums.Druhy.Zapocet
                                Ucto.Uctovani.DefaultInstance.PreuctovatZapocet(iIDPrvDoklad)
                        End Select
                End Select
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                Ucto.Uctovani.DefaultInstance.PreuctovatUhradu(iIDPrvDoklad)
            Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                ' The movement kind decides the branch. Receipts and issues both call
                ' PreuctovatPrijemku, and the two transfer kinds do nothing.
                Select Case Sklad.UI.DefaultInstance.PrijemkaNeboVydejka(iIDPrvDoklad)
                    Case Sklad.Enums.DruhPohybu.PrevodZeSkladu
                        'To se nikdy nestane 
                    Case Sklad.Enums.DruhPohybu.PrevodNaSklad
                        'To se nikdy nestane 
                    Case Sklad.Enums.DruhPohybu.Prijem
                        Ucto.Uctovani.PreuctovatPrijemku(iIDPrvDoklad)
                    Case Sklad.Enums.DruhPohybu.Vydej
                        Ucto.Uctovani.PreuctovatPrijemku(iIDPrvDoklad)
                End Select
        End Select

        ' Reloads the header, lock state and all three journal controls so the new entries appear.
        Me.Nacist()
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click

        ' The third argument is True only for offsets.
        Dim Tisk As New Tisk_UctoLikvidace(iIDPrvDoklad, iIDTypVazby, CBool(IIf(iIDTypVazby = Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet, True, False)))

        ' Shown modeless and owned by this form.
        Tisk.Show(Me)

    End Sub

    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub

    Private Sub UltraButton1_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrintHromadny.Click
        ' The bulk print form gets no record ID or link type from this form.
        Dim Tisk As New Tisk_UctoLikvidace_Hromadna
        Tisk.Show(Me)
    End Sub
End Class
