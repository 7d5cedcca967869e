''' <summary>
''' Edits one row of GLOBAL_KurzyMen_Platne: a currency, two rates and a quantity that apply to one
''' day, month, quarter, year or week. The constructor loads the row through Nacist and, in add
''' mode, then replaces the period controls with the values passed in. SetTlacitka keeps the visible
''' tab and caption matched to whichever period option is checked. When the form closes with OK, the
''' Closing handler runs ValidateForm and then Ulozit, or it cancels the close; any other close in
''' add mode deletes the row. Ulozit only updates an existing row and never inserts one, so in add
''' mode the row with this ID must already exist before the form opens.
''' </summary>
Public Class Add_KurzPlatny
    ''' <summary>
    ''' Key of the edited row. Every query here filters on it, and the duplicate checks exclude it
    ''' so a row never clashes with itself.
    ''' </summary>
    Private iID As Integer = -1
#Region "Nacteni vstupnich parametru formulare a nastaveni fcniho prostredi"
    ''' <summary>
    ''' When True, the constructor presets the period and sets the quantity to 1, and a close
    ''' without OK deletes the row.
    ''' </summary>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Stays False while the constructor fills the controls and becomes True only as its last step.
    ''' </summary>
    Private Loaded As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean, ByVal Obdobi As Periody.Enums.Perioda, Optional Den As Integer = -1, Optional Mesic As Integer = -1, Optional Ctvrtleti As Integer = -1, Optional Rok As Integer = -1, Optional Tyden As Integer = -1)
        Me.InitializeComponent()
        iID = ID
        Me.AddNewMode = AddNewMode
        ' Nacist runs before the add-mode block, so the period values passed in overwrite whatever
        ' it loaded into those controls.
        Nacist()
        If AddNewMode = True Then
            Select Case Obdobi
                Case Periody.Enums.Perioda.Den : OptDenni.Checked = True
                Case Periody.Enums.Perioda.Mesic : OptMesicni.Checked = True
                Case Periody.Enums.Perioda.Ctvrtleti : OptCtvrtletni.Checked = True
                Case Periody.Enums.Perioda.Rok : OptRocni.Checked = True
                Case Periody.Enums.Perioda.Tyden : optTydenni.Checked = True
            End Select
            ' If DateSerial throws for the given parts, for example with the default -1 arguments,
            ' the picker falls back to the current date and time.
            Try
                Datum.Value = DateSerial(Rok, Mesic, Den)
            Catch
                Datum.Value = Now
            End Try
            Periody.UI.SeznamMesicu(Me.Cbo_Mesic, Mesic, True)
            Periody.UI.SeznamCtvrtleti(Me.CboCtvrtleti, Ctvrtleti, True)
            Me.nm_Rok_Ctvrtleti.Value = Rok
            Me.nm_Rok_Mesic.Value = Rok
            Me.nm_Rok_Rok.Value = Rok
            Me.nm_Tyden_Rok.Value = Rok
            Me.nm_Tyden_Tyden.Value = Tyden
        End If
        If AddNewMode = True Then nm_Mnozstvi.Value = 1
        Loaded = True
    End Sub
#End Region

#Region "Nacteni formulare"
    Private Sub Nacist()
        Dim rs As New ADODB.Recordset
        ' When no row has this ID, no field is read and the controls keep their designer values,
        ' but SetTlacitka still runs after the close.
        rs.Open("SELECT * from GLOBAL_KurzyMen_Platne where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            ' The currency list is filled only when the row exists, and it preselects the stored
            ' ID_Mena.
            MdCore.df.CISELNIK_GetCiselnik(19, CboMena, 1, Val(rs.Fields("ID_Mena").Value & ""), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            ' Appending & "" turns a DBNull column into text before conversion, so a null field
            ' does not throw here.
            nm_Kurz_CNB.Value = NETCore.Database.cSysnum(rs.Fields("Kurz").Value & "")
            nm_Kurz_Obchodni.Value = NETCore.Database.cSysnum(rs.Fields("Kurz_Obchodni").Value & "")
            nm_Mnozstvi.Value = NETCore.Database.cSysnum(rs.Fields("Kurz_Mnozstvi").Value & "")
            ' Only the columns that belong to the stored period type are read. For example, a
            ' monthly row fills Cbo_Mesic and nm_Rok_Mesic, and the day, quarter and week controls
            ' are left as they were.
            Dim perioda As Double = Val(rs.Fields("ID_TypObdobi").Value & "")
            If perioda = Periody.Enums.Perioda.Den Then
                OptDenni.Checked = True
                Datum.Value = DateSerial(Val(rs.Fields("R").Value & ""), Val(rs.Fields("M").Value & ""), Val(rs.Fields("D").Value & ""))
            ElseIf perioda = Periody.Enums.Perioda.Mesic Then
                OptMesicni.Checked = True
                Periody.UI.SeznamMesicu(Cbo_Mesic, Val(rs.Fields("M").Value & ""), False)
                nm_Rok_Mesic.Value = Val(rs.Fields("R").Value & "")
            ElseIf perioda = Periody.Enums.Perioda.Ctvrtleti Then
                OptCtvrtletni.Checked = True
                Periody.UI.SeznamCtvrtleti(Me.CboCtvrtleti, Val(rs.Fields("Q").Value & ""), False)
                nm_Rok_Ctvrtleti.Value = Val(rs.Fields("R").Value & "")
            ElseIf perioda = Periody.Enums.Perioda.Rok Then
                OptRocni.Checked = True
                nm_Rok_Rok.Value = Val(rs.Fields("R").Value & "")
            ElseIf perioda = Periody.Enums.Perioda.Tyden Then
                optTydenni.Checked = True
                nm_Tyden_Rok.Value = Val(rs.Fields("R").Value & "")
                nm_Tyden_Tyden.Value = Val(rs.Fields("W").Value & "")
            End If
        End If
        ' SetTlacitka runs after loading so the tab matches the option that Nacist checked.
        rs.Close()
        rs = Nothing
        SetTlacitka()
    End Sub
#End Region
#Region "Ulozeni formulare"
    Public Sub Ulozit()
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from GLOBAL_KurzyMen_Platne where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If the row is missing, nothing is written and no error is raised.
        If rs.EOF = False Then
            rs.Fields("ID_Mena").Value = CboMena.SelectedItem.DataValue
            rs.Fields("Kurz").Value = nm_Kurz_CNB.Value
            rs.Fields("Kurz_Obchodni").Value = nm_Kurz_Obchodni.Value
            rs.Fields("Kurz_Mnozstvi").Value = nm_Mnozstvi.Value
            ' Only the first checked option's branch runs. Columns of the other period types keep
            ' their previous values in the row.
            If OptDenni.Checked = True Then
                rs.Fields("ID_TypObdobi").Value = Periody.Enums.Perioda.Den
                rs.Fields("D").Value = Microsoft.VisualBasic.Day(Datum.Value)
                rs.Fields("M").Value = Month(Datum.Value)
                rs.Fields("R").Value = Year(Datum.Value)
            ElseIf OptMesicni.Checked Then
                rs.Fields("ID_TypObdobi").Value = Periody.Enums.Perioda.Mesic
                rs.Fields("M").Value = Me.Cbo_Mesic.SelectedItem.DataValue
                rs.Fields("R").Value = Me.nm_Rok_Mesic.Value
            ElseIf OptCtvrtletni.Checked Then
                rs.Fields("ID_TypObdobi").Value = Periody.Enums.Perioda.Ctvrtleti
                rs.Fields("Q").Value = Me.CboCtvrtleti.SelectedItem.DataValue
                rs.Fields("R").Value = Me.nm_Rok_Ctvrtleti.Value
            ElseIf OptRocni.Checked Then
                rs.Fields("ID_TypObdobi").Value = Periody.Enums.Perioda.Rok
                rs.Fields("R").Value = Me.nm_Rok_Rok.Value
            ElseIf optTydenni.Checked Then
                rs.Fields("ID_TypObdobi").Value = Periody.Enums.Perioda.Tyden
                rs.Fields("R").Value = Me.nm_Tyden_Rok.Value
                rs.Fields("W").Value = Me.nm_Tyden_Tyden.Value
            End If
            ' Each save overwrites the creation method with 0 and the creation time with the
            ' server's clock, not the local machine's clock.
            rs.Fields("Vznik_Zpusob").Value = 0
            rs.Fields("Vznik_Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub
#End Region
#Region "Validace hodnot"
    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, usually moves focus to the
    ''' offending control and returns False. The currency must be chosen (DataValue of at least 1),
    ''' the three numbers must be nonzero, and no other row may hold the same currency for the same
    ''' period.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim rs As New ADODB.Recordset
        If CboMena.SelectedItem.DataValue < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:614#>"), MsgBoxStyle.Information)
            CboMena.Focus()
            Return False
        End If
        ' Only an exact zero is rejected; any other value the editor allows passes.
        If nm_Kurz_CNB.Value = 0 Then
            MsgBox("Kurz není platný", MsgBoxStyle.Information)
            nm_Kurz_CNB.Focus()
            Return False
        End If
        If nm_Kurz_Obchodni.Value = 0 Then
            MsgBox("Obchodní kurz není platný", MsgBoxStyle.Information)
            nm_Kurz_Obchodni.Focus()
            Return False
        End If
        If nm_Mnozstvi.Value = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:616#>"), MsgBoxStyle.Information)
            nm_Mnozstvi.Focus()
            Return False
        End If

        ' Each duplicate query searches for a different row (ID<>iID) with the same currency,
        ' period type and period parts. Any row found fails validation.
        If OptDenni.Checked = True Then
            rs.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID<>" & Me.iID & " AND  D=" & Microsoft.VisualBasic.Day(Datum.Value) & " AND M=" & Month(Datum.Value) & " AND R=" & Year(Datum.Value) & " AND ID_TypObdobi=" & 1 & " AND ID_Mena=" & CboMena.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:617#>"), MsgBoxStyle.Information)
                Return False
            End If
            rs.Close()
        End If
        If OptMesicni.Checked Then
            rs.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID<>" & Me.iID & " AND  M=" & Cbo_Mesic.SelectedItem.DataValue & " AND R=" & nm_Rok_Mesic.Value & " AND ID_TypObdobi=" & Periody.Enums.Perioda.Mesic & " AND ID_Mena=" & CboMena.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:617#>"), MsgBoxStyle.Information)
                Return False
            End If
            rs.Close()
        End If
        If OptCtvrtletni.Checked Then
            rs.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID<>" & Me.iID & " AND  Q=" & CboCtvrtleti.SelectedItem.DataValue & " AND R=" & nm_Rok_Ctvrtleti.Value & " AND ID_TypObdobi=" & Periody.Enums.Perioda.Ctvrtleti & " AND ID_Mena=" & CboMena.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:617#>"), MsgBoxStyle.Information)
                Return False
            End If
            rs.Close()
        End If
        If OptRocni.Checked Then
            rs.Open("SELECT * FROM GLOBAL_KurzyMen_Platne where ID<>" & Me.iID & " AND R=" & nm_Rok_Rok.Value & " AND ID_TypObdobi=" & 6 & " AND ID_Mena=" & CboMena.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:617#>"), MsgBoxStyle.Information)
                Return False
            End If
            rs.Close()
        End If
        If optTydenni.Checked Then
            ' The weekly check counts matching rows with a parameterized SqlCommand on
            ' NETCore.Database.Connection, not with an ADO recordset.
            Dim cmd As New SqlClient.SqlCommand("SELECT count(ID) FROM GLOBAL_KurzyMen_Platne where ID<>@ID AND W=@W AND R=@R AND ID_TypObdobi=@Typ AND ID_Mena=@Mena", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", Me.iID)
            cmd.Parameters.AddWithValue("@W", CInt(nm_Tyden_Tyden.Value))
            cmd.Parameters.AddWithValue("@R", CInt(nm_Tyden_Rok.Value))
            cmd.Parameters.AddWithValue("@Typ", CInt(Periody.Enums.Perioda.Tyden))
            cmd.Parameters.AddWithValue("@Mena", CInt(CboMena.SelectedItem.DataValue))
            ' ExecuteScalar returns the count. For example, one other row for the same week, year
            ' and currency gives Pocet = 1, so validation fails.
            Dim Pocet As Integer = cmd.ExecuteScalar
            NETCore.Database.Close(cmd)
            If Pocet > 0 Then
                MsgBox(Translator.LocalizedStringByKey("<LS:617#>"), MsgBoxStyle.Information)
                Return False
            End If
        End If
        Return True
    End Function
#End Region
#Region "Vymazani formulare"
    ''' <summary>
    ''' Removes the pre-created row when a new entry is abandoned. It is called only from the
    ''' Closing handler in add mode.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim rs As New ADODB.Recordset
        rs.Open("DELETE GLOBAL_KurzyMen_Platne where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs = Nothing
    End Sub
#End Region
#Region "Vyhodnocovaci udalosti"
    ''' <summary>
    ''' Every way of closing passes through here, including BtnOK, BtnStorno and the window's close
    ''' box.
    ''' </summary>
    Private Sub FrmZapocet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() = True Then
                    Ulozit()
                Else
                    ' Cancelling the close keeps the form open with the user's input, so the
                    ' reported problem can be corrected.
                    e.Cancel = True
                End If
            ' Any result other than OK, such as Cancel or closing by the window box, counts as
            ' abandoning. In add mode that deletes the row.
            Case Else
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

#End Region
#Region "Vyhodnocovani tlacitek formulare"
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' For a modal form, setting DialogResult already closes it. An explicit Close is needed
        ' only when the form is shown non-modally.
        If Not Me.Modal Then Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Closing with Cancel leads the Closing handler to delete the row in add mode.
        Me.Close()
    End Sub
#End Region
#Region "Vyhodnocovani udalosti zmeny hodnoty formulare"
    ''' <summary>
    ''' CheckedChanged fires both for the option losing its check and for the one gaining it.
    ''' SetTlacitka reads the current states, so both calls end on the same tab.
    ''' </summary>
    Private Sub OptDenni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDenni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptMesicni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptMesicni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptCtvrtletni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptCtvrtletni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptRocni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptRocni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optTydenni_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTydenni.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Maps the options to tabs 0 to 4 in the order day, month, quarter, year, week, and sets the
    ''' matching caption. If no option is checked, the tab and caption are left unchanged.
    ''' </summary>
    Private Sub SetTlacitka()
        If OptDenni.Checked = True Then
            UltraTabControl1.Tabs(0).Selected = True
            LblTyp.Text = "Den"
        ElseIf OptMesicni.Checked = True Then
            UltraTabControl1.Tabs(1).Selected = True
            LblTyp.Text = "Měsíc"
        ElseIf OptCtvrtletni.Checked = True Then
            UltraTabControl1.Tabs(2).Selected = True
            LblTyp.Text = "Čtvrtletí"
        ElseIf OptRocni.Checked = True Then
            UltraTabControl1.Tabs(3).Selected = True
            LblTyp.Text = "Rok"
        ElseIf optTydenni.Checked = True Then
            UltraTabControl1.Tabs(4).Selected = True
            LblTyp.Text = "Týden"
        End If
    End Sub
#End Region
End Class
