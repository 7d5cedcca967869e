''' <summary>
''' Shows a customer's signed monthly sums for the twelve months before the current month as pairs
''' of bars, one for negative and one for positive amounts, plus a grand total. The constructor
''' stores the partner ID and loads everything at once through Nacist, which labels the months from
''' the server date and then has NacistObraty ask GetObrat for each month back, from 1 to 12.
''' GetObrat runs one SQL sum per month, widens the common bar maximum through SetMaxVal and adds
''' the signed amount to ObratCelkem before NacistObraty assigns the bar value. SetMaxVal keeps all
''' 24 bars on one shared Maximum, so they end up on the scale of the largest absolute monthly sum.
''' </summary>
Public Class FrmObratZakaznika

    Private iIDPartner As Integer = -1

    Public Sub New(ByVal IDPartner As Integer)

        InitializeComponent()
        ' The ID must be set before Nacist, because Nacist and the GetObrat calls it triggers read
        ' it. Loading happens in the constructor after InitializeComponent, so the controls exist
        ' when written and all queries run before the form is shown.
        iIDPartner = IDPartner
        Nacist()

    End Sub

    ''' <summary>
    ''' Resets the running total, sets the localized title and caption with the customer name, fills
    ''' the month labels and the bars, then writes the total. The form and the main form both show a
    ''' wait cursor while the queries run on the UI thread.
    ''' </summary>
    Private Sub Nacist()
        ' DoEvents around each cursor change lets pending window messages be processed, so the new
        ' cursor appears before the blocking work starts and after it ends.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        ' Must be reset before NacistObraty, because each GetObrat call adds its month into this
        ' field; LblCelkem is written only afterwards, once all 12 months are summed.
        ObratCelkem = 0

        Dim sCustomerName As String = NETCore.Partneri.Partner.Nazev(iIDPartner)

        Me.Text = Translator.LocalizedStringByKey("<LS:3004#>") & " " & sCustomerName
        AxCaption2.Description = Translator.LocalizedStringByKey("<LS:3005#>") & " " & sCustomerName
        NacistDatumy()
        NacistObraty()
        LblCelkem.Text = Format(ObratCelkem, "# ### ##0.00")

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew().SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Labels LblDatum_1 to LblDatum_12 with the month N months before the server date's month, as
    ''' month name and year. DateSerial accepts a month of zero or below and rolls back into the
    ''' previous year: if the server month is 3, Month - 5 is -2, which gives October of the year
    ''' before. Label N belongs to the bar pair that NacistObraty fills from GetObrat(N).
    ''' </summary>
    Private Sub NacistDatumy()

        LblDatum_1.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 1, 1), "MMMM - yyyy")
        LblDatum_2.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 2, 1), "MMMM - yyyy")
        LblDatum_3.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 3, 1), "MMMM - yyyy")
        LblDatum_4.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 4, 1), "MMMM - yyyy")
        LblDatum_5.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 5, 1), "MMMM - yyyy")
        LblDatum_6.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 6, 1), "MMMM - yyyy")
        LblDatum_7.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 7, 1), "MMMM - yyyy")
        LblDatum_8.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 8, 1), "MMMM - yyyy")
        LblDatum_9.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 9, 1), "MMMM - yyyy")
        LblDatum_10.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 10, 1), "MMMM - yyyy")
        LblDatum_11.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 11, 1), "MMMM - yyyy")
        LblDatum_12.Text = Format(DateSerial(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Year, Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime().Month - 12, 1), "MMMM - yyyy")

    End Sub

    ''' <summary>
    ''' Fills bar pair i and its two amount labels from GetObrat(i) for i from 1 to 12, reporting
    ''' progress to the main form before each month. A negative sum goes to the Minus bar and label
    ''' as its absolute value, a positive one to the Plus side, and the other side of the pair is
    ''' set to zero; a sum of -1250.4 shows 1250.40 in LblCastka_Minus_i and 0.00 in
    ''' LblCastka_Plus_i.
    ''' </summary>
    Private Sub NacistObraty()

        Dim ObratS As Double = 0

        ' The first RaiseProgress argument stays 14 while the second counts 1 to 13, one step per
        ' month plus one before the bar texts are cleared; the call with no arguments comes after
        ' the last step.
        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 1, Translator.LocalizedStringByKey("<LS:3006#>"))
        ' GetObrat has already raised the shared Maximum to at least CInt of this month's absolute
        ' value, so the Value set below stays within the bar's range.
        ObratS = GetObrat(1)
        If ObratS < 0 Then
            PG_Minus_1.Value = Math.Abs(ObratS)
            PG_Plus_1.Value = 0
            LblCastka_Minus_1.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_1.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_1.Value = 0
            PG_Plus_1.Value = Math.Abs(ObratS)
            LblCastka_Minus_1.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_1.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_1.Value = 0
            PG_Plus_1.Value = 0
            LblCastka_Minus_1.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_1.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 2, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(2)
        If ObratS < 0 Then
            PG_Minus_2.Value = Math.Abs(ObratS)
            PG_Plus_2.Value = 0
            LblCastka_Minus_2.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_2.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_2.Value = 0
            PG_Plus_2.Value = Math.Abs(ObratS)
            LblCastka_Minus_2.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_2.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_2.Value = 0
            PG_Plus_2.Value = 0
            LblCastka_Minus_2.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_2.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 3, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(3)
        If ObratS < 0 Then
            PG_Minus_3.Value = Math.Abs(ObratS)
            PG_Plus_3.Value = 0
            LblCastka_Minus_3.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_3.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_3.Value = 0
            PG_Plus_3.Value = Math.Abs(ObratS)
            LblCastka_Minus_3.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_3.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_3.Value = 0
            PG_Plus_3.Value = 0
            LblCastka_Minus_3.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_3.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 4, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(4)
        If ObratS < 0 Then
            PG_Minus_4.Value = Math.Abs(ObratS)
            PG_Plus_4.Value = 0
            LblCastka_Minus_4.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_4.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_4.Value = 0
            PG_Plus_4.Value = Math.Abs(ObratS)
            LblCastka_Minus_4.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_4.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_4.Value = 0
            PG_Plus_4.Value = 0
            LblCastka_Minus_4.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_4.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 5, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(5)
        If ObratS < 0 Then
            PG_Minus_5.Value = Math.Abs(ObratS)
            PG_Plus_5.Value = 0
            LblCastka_Minus_5.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_5.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_5.Value = 0
            PG_Plus_5.Value = Math.Abs(ObratS)
            LblCastka_Minus_5.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_5.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_5.Value = 0
            PG_Plus_5.Value = 0
            LblCastka_Minus_5.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_5.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 6, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(6)
        If ObratS < 0 Then
            PG_Minus_6.Value = Math.Abs(ObratS)
            PG_Plus_6.Value = 0
            LblCastka_Minus_6.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_6.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_6.Value = 0
            PG_Plus_6.Value = Math.Abs(ObratS)
            LblCastka_Minus_6.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_6.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_6.Value = 0
            PG_Plus_6.Value = 0
            LblCastka_Minus_6.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_6.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 7, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(7)
        If ObratS < 0 Then
            PG_Minus_7.Value = Math.Abs(ObratS)
            PG_Plus_7.Value = 0
            LblCastka_Minus_7.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_7.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_7.Value = 0
            PG_Plus_7.Value = Math.Abs(ObratS)
            LblCastka_Minus_7.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_7.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_7.Value = 0
            PG_Plus_7.Value = 0
            LblCastka_Minus_7.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_7.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 8, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(8)
        If ObratS < 0 Then
            PG_Minus_8.Value = Math.Abs(ObratS)
            PG_Plus_8.Value = 0
            LblCastka_Minus_8.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_8.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_8.Value = 0
            PG_Plus_8.Value = Math.Abs(ObratS)
            LblCastka_Minus_8.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_8.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_8.Value = 0
            PG_Plus_8.Value = 0
            LblCastka_Minus_8.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_8.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 9, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(9)
        If ObratS < 0 Then
            PG_Minus_9.Value = Math.Abs(ObratS)
            PG_Plus_9.Value = 0
            LblCastka_Minus_9.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_9.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_9.Value = 0
            PG_Plus_9.Value = Math.Abs(ObratS)
            LblCastka_Minus_9.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_9.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_9.Value = 0
            PG_Plus_9.Value = 0
            LblCastka_Minus_9.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_9.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 10, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(10)
        If ObratS < 0 Then
            PG_Minus_10.Value = Math.Abs(ObratS)
            PG_Plus_10.Value = 0
            LblCastka_Minus_10.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_10.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_10.Value = 0
            PG_Plus_10.Value = Math.Abs(ObratS)
            LblCastka_Minus_10.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_10.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_10.Value = 0
            PG_Plus_10.Value = 0
            LblCastka_Minus_10.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_10.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 11, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(11)
        If ObratS < 0 Then
            PG_Minus_11.Value = Math.Abs(ObratS)
            PG_Plus_11.Value = 0
            LblCastka_Minus_11.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_11.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_11.Value = 0
            PG_Plus_11.Value = Math.Abs(ObratS)
            LblCastka_Minus_11.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_11.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_11.Value = 0
            PG_Plus_11.Value = 0
            LblCastka_Minus_11.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_11.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 12, Translator.LocalizedStringByKey("<LS:3006#>"))
        ObratS = GetObrat(12)
        If ObratS < 0 Then
            PG_Minus_12.Value = Math.Abs(ObratS)
            PG_Plus_12.Value = 0
            LblCastka_Minus_12.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
            LblCastka_Plus_12.Text = Format(0, "# ### ##0.00")
        ElseIf ObratS > 0 Then
            PG_Minus_12.Value = 0
            PG_Plus_12.Value = Math.Abs(ObratS)
            LblCastka_Minus_12.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_12.Text = Format(Math.Abs(ObratS), "# ### ##0.00")
        ElseIf ObratS = 0 Then
            PG_Minus_12.Value = 0
            PG_Plus_12.Value = 0
            LblCastka_Minus_12.Text = Format(0, "# ### ##0.00")
            LblCastka_Plus_12.Text = Format(0, "# ### ##0.00")
        End If

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress(14, 13, Translator.LocalizedStringByKey("<LS:3006#>"))

        ' Blanks the Text of all 24 bars once their values are set.
        PG_Minus_1.Text = ""
        PG_Minus_2.Text = ""
        PG_Minus_3.Text = ""
        PG_Minus_4.Text = ""
        PG_Minus_5.Text = ""
        PG_Minus_6.Text = ""
        PG_Minus_7.Text = ""
        PG_Minus_8.Text = ""
        PG_Minus_9.Text = ""
        PG_Minus_10.Text = ""
        PG_Minus_11.Text = ""
        PG_Minus_12.Text = ""

        PG_Plus_1.Text = ""
        PG_Plus_2.Text = ""
        PG_Plus_3.Text = ""
        PG_Plus_4.Text = ""
        PG_Plus_5.Text = ""
        PG_Plus_6.Text = ""
        PG_Plus_7.Text = ""
        PG_Plus_8.Text = ""
        PG_Plus_9.Text = ""
        PG_Plus_10.Text = ""
        PG_Plus_11.Text = ""
        PG_Plus_12.Text = ""

        NETCore.UserInterface.MainForm.GetNew().RaiseProgress()

    End Sub

    ''' <summary>
    ''' Signed sum of every month fetched since Nacist last reset it; positive and negative months
    ''' offset each other, so months of +1000 and -300 give 700 in LblCelkem.
    ''' </summary>
    Private ObratCelkem As Double = 0

    ''' <summary>
    ''' Returns the signed sum for the month that lies MesiceNazpet months before the database
    ''' server's current date; as side effects it widens the shared bar scale and adds the sum to
    ''' ObratCelkem.
    ''' </summary>
    Private Function GetObrat(ByVal MesiceNazpet As Integer) As Double

        ' The inner query keeps documents of ID_TypDokladu 2 for this contact that are not
        ' cancelled (a NULL Je_Storno counts as 0) and whose date falls in the target month,
        ' joined to their items; the outer join fetches each of those items again by its own ID
        ' and keeps only items with ID_Typ 1, whose Cena_Celkem_PoSleve values are summed. Month
        ' and year are both compared, so the same month of another year is not counted. The target
        ' month comes from GetDate on the database server, not from the server time used for the
        ' labels.
        Dim Cnt As New SqlClient.SqlCommand("SELECT     SUM(Cena_Celkem_PoSleve) AS Castka " & _
                                            "FROM         (SELECT       DTBL.ID_Vydejka, " & _
                                            "                            DOKLADY_Polozky.ID_Produkt, " & _
                                            "                            DOKLADY_Polozky.ID_SkladKarta, " & _
                                            "                            DOKLADY_Polozky.Cena_Celkem_PoSleve , " & _
                                            "                            DOKLADY_Polozky.ID_Typ " & _
                                            "FROM         (SELECT       DOKLADY_Polozky.ID AS ID_Vydejka, " & _
                                            "                            DOKLADY.ID, " & _
                                            "                            DOKLADY.ID_Kontakt, " & _
                                            "                            DOKLADY.Datum " & _
                                            "FROM                       (SELECT * FROM DOKLADY with (nolock) WHERE ID_TypDokladu=2) DOKLADY INNER JOIN " & _
                                            "                            DOKLADY_Polozky with (nolock) ON " & _
                                            "                            DOKLADY.ID = DOKLADY_Polozky.ID_Doklad WHERE " & _
                                            "                      DOKLADY.ID_Kontakt = @IDKontakt AND " & _
                                            "                            month(DOKLADY.Datum)= month(DATEADD (month,@MesiceZpet, GetDate()))  AND " & _
                                            "                            year(DOKLADY.Datum)= year(DATEADD (month,@MesiceZpet, GetDate()))  AND " & _
                                            "                             ISNULL(DOKLADY.Je_Storno, 0) = 0 " & _
                                            "                          ) DTBL  JOIN " & _
                                            "                           DOKLADY_Polozky ON DTBL.ID_Vydejka = DOKLADY_Polozky.ID WHERE " & _
                                            "                      DOKLADY_Polozky.ID_Typ = 1) DTBLFINAL", Core.NETCore.Database.Connection)
        Cnt.Parameters.AddWithValue("@IDKontakt", iIDPartner)
        ' The count is negated so DATEADD steps backwards: MesiceNazpet 3 becomes -3, and a
        ' current date in May selects documents dated in February of the same year.
        Cnt.Parameters.AddWithValue("@MesiceZpet", MesiceNazpet * -1)
        Dim Val As Double = 0

        ' SUM over no matching rows gives NULL; concatenating the scalar with an empty string
        ' turns whatever comes back into a string before cSysnum converts it to the Double.
        Val = NETCore.Database.cSysnum(Cnt.ExecuteScalar & "")

        NETCore.Database.Close(Cnt)
        ' Must run before the caller assigns the bar Value; it gets the absolute value because the
        ' Minus bars show negative sums as positive lengths.
        SetMaxVal(Math.Abs(Val))

        Dim Val2 As Double = Val
        ' The signed value is added, so negative months reduce the total.
        ObratCelkem += Val

        Return Val2
    End Function

    ''' <summary>
    ''' Raises the Maximum of all 24 bars to CInt(Val) when Val exceeds the current one; because
    ''' this method sets every bar to the same value, checking PG_Minus_1 alone stands for all. The
    ''' maximum only grows, so after the 12 calls it is at least the largest absolute monthly sum.
    ''' CInt rounds to the nearest integer, with halves going to the even one, and throws
    ''' OverflowException for values beyond the Integer range.
    ''' </summary>
    Private Sub SetMaxVal(ByVal Val As Double)

        If Val > PG_Minus_1.Maximum Then

            PG_Minus_1.Maximum = CInt(Val)
            PG_Minus_2.Maximum = CInt(Val)
            PG_Minus_3.Maximum = CInt(Val)
            PG_Minus_4.Maximum = CInt(Val)
            PG_Minus_5.Maximum = CInt(Val)
            PG_Minus_6.Maximum = CInt(Val)
            PG_Minus_7.Maximum = CInt(Val)
            PG_Minus_8.Maximum = CInt(Val)
            PG_Minus_9.Maximum = CInt(Val)
            PG_Minus_10.Maximum = CInt(Val)
            PG_Minus_11.Maximum = CInt(Val)
            PG_Minus_12.Maximum = CInt(Val)

            PG_Plus_1.Maximum = CInt(Val)
            PG_Plus_2.Maximum = CInt(Val)
            PG_Plus_3.Maximum = CInt(Val)
            PG_Plus_4.Maximum = CInt(Val)
            PG_Plus_5.Maximum = CInt(Val)
            PG_Plus_6.Maximum = CInt(Val)
            PG_Plus_7.Maximum = CInt(Val)
            PG_Plus_8.Maximum = CInt(Val)
            PG_Plus_9.Maximum = CInt(Val)
            PG_Plus_10.Maximum = CInt(Val)
            PG_Plus_11.Maximum = CInt(Val)
            PG_Plus_12.Maximum = CInt(Val)

        End If

    End Sub


    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

    Private Function ShowObrat() As Double

    End Function

    Private Function GetObratNaDatum(ByVal Rok As Integer, ByVal Mesic As Integer) As Double

        For i As Integer = 0 To ListView1.Items.Count - 1

            If ListView1.Items(i).Tag = Val(Rok) & "." & Val(Mesic) Then

                Return NETCore.Database.cSysnum(ListView1.Items(i).Text & "")

            End If

        Next

        Return 0
    End Function

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ShowObrat()
    End Sub

End Class
