' Bulk printing of settlement sheets ("likvidační listy") for accounting documents selected by
' accounting month, year, document kind and optional internal-number range. The constructor fills
' the period and kind combos, then Nacist loads the document, printer, quality and paper-source
' lists. Choosing a document in CboDokument copies its stored print settings into the option
' controls through the Set_* helpers. Print builds a parameterised query with VytvorDotaz and
' sends one print job per matching DOKLADY row.
Imports Core.Enums
Imports Core.Printing.UI
Imports Core.Printing.Print
Imports Core.NETCore.UserInterface.UI

Public Class Tisk_UctoLikvidace_Hromadna
    Public Const PrintGroup As Integer = 51


    Public Sub New()
        InitializeComponent()

        Dim Y As Integer

        ' Offers years 1990 to 2030. The following loop selects the current year, and leaves the
        ' combo unselected if the current year falls outside that range.
        For Y = 1990 To 2030
            CboUCTRok.Items.Add(Y, CStr(Y))
        Next Y
        For Y = 0 To CboUCTRok.Items.Count - 1
            If CboUCTRok.Items(Y).DataValue = Now.Year Then
                CboUCTRok.SelectedIndex = Y
                Exit For
            End If
        Next Y
        Periody.UI.SeznamMesicu(CboUCTMesic, Now.Month, False)
        df.DOKLADY_GetSeznamDruhu(CboDruhDokladu, -1, True, False)

        Nacist()

        SetTlacitka()
    End Sub

#Region "Funkcion and Procedures"
    ''' <summary>
    ''' The printer list must be filled after the document list, because the preferred printer is
    ''' read from the stored setting of the selected document.
    ''' </summary>
    Private Sub Nacist()
        'Vyplnění seznamu s dokumenty
        GetList_AvailableDocs(PrintGroup, CboDokument, -1)

        ' DoEvents between the list fills lets the form repaint while each list loads.
        System.Windows.Forms.Application.DoEvents()
        'Vyplnění seznamu s tiskárnama
        Try
            GetList_Printers(CboTiskarna, Setting.SettingForPrint.DocumentSetting(CInt(CboDokument.SelectedItem.DataValue)).Printer)
            System.Windows.Forms.Application.DoEvents()
        Catch
            GetList_Printers(CboTiskarna)
            System.Windows.Forms.Application.DoEvents()
        End Try
        System.Windows.Forms.Application.DoEvents()
        'Vyplnění seznamu s kvalitama tisku
        GetList_Quality(CboKvalita)
        System.Windows.Forms.Application.DoEvents()
        'Vyplnění seznamu se zdroji papíru
        GetList_PaperSource(CboZdrojPapiru)
    End Sub

    Private Sub Print()
        Dim rs As New ADODB.Recordset

        ' TypDokladu 1 is used for received documents and 2 for issued documents.
        If OptPrijateDoklady.Checked = True Then
            rs.Open(VytvorDotaz(1), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ElseIf OptVydaneDoklady.Checked = True Then
            rs.Open(VytvorDotaz(2), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

        ' The Finally block closes the recordset only if it is still open.
        Try
        Do Until rs.EOF
            ' Each row becomes a separate print job keyed by its ID, using the chosen printer,
            ' copies, quality and paper source. Val turns a non-numeric ID into "0".
            Printing.Print.PrintByServerSetting(CInt(CboDokument.SelectedItem.DataValue), "Tisk likvidačních listů", CStr(Val(rs.Fields("ID").Value)), "", "", "", "", CurrentConnection.mdCurrent.User.UserName, CStr(CboTiskarna.SelectedItem.DataValue), CStr(nm_Kopie.Value), CStr(CboKvalita.SelectedItem.DataValue), CStr(CboZdrojPapiru.SelectedItem.DataValue), PrinterUseTCPServer.uDefault)
            rs.MoveNext()
        Loop
        Finally
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The ? placeholders are positional. Parameters are therefore appended in the same order as
    ''' they appear in the SQL: month, year, kind, then the optional range bounds.
    ''' </summary>
    Private Function VytvorDotaz(ByVal TypDokladu As Integer) As ADODB.Command
        Dim cmd As New ADODB.Command
        Dim sql As String

        cmd.ActiveConnection = CurrentConnection.mdCurrent.ADO
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        ' TypDokladu is concatenated into the SQL rather than bound, and it comes only from the
        ' fixed values 1 or 2 passed by Print.
        sql = "SELECT * FROM DOKLADY WHERE UCT_Mesic=? AND UCT_Rok=? AND ID_TypDokladu=" & TypDokladu & " AND ID_DruhDokladu=?"
        cmd.Parameters.Append(cmd.CreateParameter("UCT_Mesic", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(CboUCTMesic.SelectedItem.DataValue)))
        cmd.Parameters.Append(cmd.CreateParameter("UCT_Rok", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(CboUCTRok.Value)))
        cmd.Parameters.Append(cmd.CreateParameter("ID_DruhDokladu", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(CboDruhDokladu.SelectedItem.DataValue)))
        If ChkInterniCislo.Checked = True Then
            ' The range compares Cislo_Interni as text, so with bounds "9" and "10" the string
            ' comparison may not match a numeric order.
            sql &= " AND Cislo_Interni >= ? AND Cislo_Interni <= ? "
            ' The declared size is the text length but at least 1, so an empty text box gives size
            ' 1 rather than 0.
            cmd.Parameters.Append(cmd.CreateParameter("CisloOd", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(TxtICisloOd.Text)), TxtICisloOd.Text))
            cmd.Parameters.Append(cmd.CreateParameter("CisloDo", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(TxtICisloDo.Text)), TxtICisloDo.Text))
        End If
        cmd.CommandText = sql

        Return cmd
    End Function

#End Region

    Private Sub BtnTisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTisk.Click
        'volame podpurnou proceduru
        Print()
    End Sub

    Private Sub CboDokument_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDokument.ValueChanged
        Try
            Dim Setting As Core.Setting.Structures.PrintDocumentSetting

            ' Any failure here, such as no selected item or a missing setting, is reported through
            ' RaiseErr instead of being raised.
            Setting = Core.Setting.SettingForPrint.DocumentSetting(CInt(CboDokument.SelectedItem.DataValue))
            nm_Kopie.Value = Setting.Copies
            Set_Printer(Setting.Printer)
            ' The stored quality and paper source are strings. Val converts them to numbers before
            ' the cast, so a non-numeric value becomes 0.
            Set_Quality(CType(Val(Setting.Quality), Printing.Enums.Quality))
            Set_PaperSource(CType(Val(Setting.PaperSource), PrintPaperSource))
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
        End Try
    End Sub

#Region "Check Item in Print Options"
    ''' <summary>
    ''' The printer is matched by display name, while quality and paper source are matched by
    ''' DataValue. If nothing matches, the current selection is kept.
    ''' </summary>
    Private Sub Set_Printer(ByVal Printer As String)
        Dim i As Integer

        For i = 0 To CboTiskarna.Items.Count - 1
            If CboTiskarna.Items(i).DisplayText = Printer Then
                CboTiskarna.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Set_PaperSource(ByVal Source As PrintPaperSource)
        Dim i As Integer

        For i = 0 To CboZdrojPapiru.Items.Count - 1
            If CboZdrojPapiru.Items(i).DataValue = Source Then
                CboZdrojPapiru.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Set_Quality(ByVal Source As Printing.Enums.Quality)
        Dim i As Integer

        For i = 0 To CboKvalita.Items.Count - 1
            If CboKvalita.Items(i).DataValue = Source Then
                CboKvalita.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub
#End Region

    Private Sub BtnNahled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNahled.Click
        Try
            Dim cislo As String = ""
            NahledTisk(CInt(CboDokument.SelectedItem.DataValue), cislo, "", "", "", "", CboTiskarna.SelectedItem.DisplayText, Printing.Enums.QryType.Cislo, "Tisk likvidačních listů")
        Catch : RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub

    Private Sub BtnSeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeting.Click
        EditReportSeting(CInt(CboDokument.SelectedItem.DataValue))
    End Sub

    Private Sub OptDen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub OptMesic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
    End Sub

End Class
