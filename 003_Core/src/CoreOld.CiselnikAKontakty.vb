' Fills list controls from database tables and reads or writes contact attributes. Each method
' opens its own ADODB recordset on the shared connection CurrentConnection.mdCurrent.ADO, reads or
' updates it, then closes it. The combo fillers follow one pattern: clear the control, optionally
' add a placeholder valued -1, add one item per row with the row's ID as value, then select the
' item matching a requested ID. Contact lookups query SYSTEM_Kontakty and its related tables by
' contact ID and return -1, False or an empty string when no row is found. The row with ID 0 in
' SYSTEM_Kontakty is the reference for the home-country checks, and KONTAKTY_GetTelefon falls back
' to the mobile and fax lookups.
Imports System.Web.UI
Imports System.Web.UI.Design
Imports System.Web.UI.WebControls
Imports Core.CurrentConnection.mdCurrent
Imports System.Data.SqlClient
Imports MdCore.df
Imports System.Runtime.InteropServices
Imports System.Math

Partial Public Class CoreOld


    ''' <summary>
    ''' Fills an HTML select with the a_Ciselnik rows whose CiselnikID equals cCiselnik. Item text
    ''' comes from column Val_&lt;cSloupec&gt; and the value from ID, so cSloupec = 2 reads Val_2.
    ''' Sorting is by SortIndex, or by the VAL_ column that SortType picks.
    ''' </summary>
    Sub CISELNIK_GetCiselnik(ByVal cCiselnik As Integer, ByVal cBox As System.Web.UI.HtmlControls.HtmlSelect, _
Optional ByVal cSloupec As Integer = 1, Optional ByVal SelectedItem As Integer = -1, Optional ByVal cAddNullValue As Boolean = False, _
Optional ByVal cNullText As String = " ", _
Optional ByVal SortType As CoreOld.enums_CntrSortType = enums_CntrSortType.OrderBy_SortIndex, _
Optional ByVal SortOrder As enums_CntrSortOrder = enums_CntrSortOrder.Order_Asc)

        Dim rst As New ADODB.Recordset
        Dim pom As Integer
        Dim cOrderText As String
        Dim cSortText As String

        If SortOrder = enums_CntrSortOrder.Order_Asc Then
            cSortText = " Asc"
        Else
            cSortText = " Desc"
        End If

        If SortType = enums_CntrSortType.OrderBy_SortIndex Then
            cOrderText = " ORDER BY SortIndex " & cSortText
        Else
            ' Any SortType other than OrderBy_SortIndex is turned into a column name by appending
            ' its value after VAL_. The enum values must therefore line up with existing VAL_
            ' columns.
            cOrderText = " ORDER BY " & "VAL_" & CStr(SortType) & " " & cSortText
        End If

        rst.Open("SELECT * from a_Ciselnik where CiselnikID=" & CStr(cCiselnik) & cOrderText, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        cBox.Items.Clear()
        ' The placeholder gets value -1, the same as the SelectedItem default, so with no explicit
        ' selection the placeholder is the one picked.
        If cAddNullValue = True Then
            Dim li As New System.Web.UI.WebControls.ListItem
            li.Text = cNullText
            li.Value = CStr(-1)
            cBox.Items.Add(li)
        End If
        While Not rst.EOF
            Dim li As New System.Web.UI.WebControls.ListItem
            li.Text = Trim(rst.Fields("Val_" & cSloupec).Value & "")
            li.Value = CStr(rst.Fields("ID").Value)
            cBox.Items.Add(li)
            rst.MoveNext()
        End While
        rst.Close()

        ' The first item whose value, read as a Double, equals SelectedItem is selected and the
        ' method exits. Without a match, the first item is selected, which is the placeholder when
        ' cAddNullValue is set.
        For pom = 0 To cBox.Items.Count - 1
            If CDbl(cBox.Items(pom).Value) = SelectedItem Then
                cBox.SelectedIndex = pom
                Exit Sub
            End If
        Next
        If cBox.Items.Count > 0 Then
            cBox.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills an Infragistics combo from any table. The display text comes from the column at
    ''' ordinal position cSloupec and the value from the table's ID column, which must exist.
    ''' </summary>
    Sub dg_DB_Seznam(ByVal cTable As String, ByVal cBoxInfrag As Infragistics.Win.UltraWinEditors.UltraComboEditor, _
    Optional ByVal cSloupec As Integer = 1, Optional ByVal SelectedItem As Integer = -1, Optional ByVal cAddNullValue As Boolean = False, _
    Optional ByVal cNullText As String = " ", Optional ByVal OrderBy As Boolean = True)

        Dim rst As New ADODB.Recordset
        Dim pom As Integer
        Dim cOrderText As String

        cOrderText = ""
        ' The display column's name is not known in advance. One row is read only to get the name
        ' of field cSloupec for the ORDER BY clause. ADO field ordinals start at 0, so the default
        ' 1 is the second column.
        If OrderBy Then
            ' The table name is wrapped in brackets, and any closing bracket inside it is doubled
            ' so the name stays one identifier.
            rst.Open("SELECT TOP 1 * from [" & Replace(cTable, "]", "]]") & "] ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            cOrderText = "order by " & rst.Fields(cSloupec).Name
            rst.Close()
        End If

        rst.Open("SELECT * from [" & Replace(cTable, "]", "]]") & "]  " & cOrderText, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        cBoxInfrag.Items.Clear()
        If cAddNullValue = True Then
            Dim li As New Infragistics.Win.ValueListItem
            li.DisplayText = cNullText
            li.DataValue = -1
            li.Tag = -1
            cBoxInfrag.Items.Add(li)
        End If
        While Not rst.EOF
            Dim li As New Infragistics.Win.ValueListItem
            li.DisplayText = Trim(rst.Fields(cSloupec).Value & "")
            ' DataValue and Tag both hold the row ID. Selection code here and in
            ' internal_SetCboIndex compares against DataValue.
            li.DataValue = rst.Fields("ID").Value
            li.Tag = rst.Fields("ID").Value
            cBoxInfrag.Items.Add(li)
            rst.MoveNext()
        End While
        rst.Close()

        ' The selection rule is the same as in CISELNIK_GetCiselnik: the first DataValue equal to
        ' SelectedItem wins, otherwise the first item is selected.
        For pom = 0 To cBoxInfrag.Items.Count - 1
            If cBoxInfrag.Items(pom).DataValue = SelectedItem Then
                cBoxInfrag.SelectedIndex = pom
                Exit Sub
            End If
        Next
        If cBoxInfrag.Items.Count > 0 Then
            cBoxInfrag.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Selects the first item whose DataValue equals ID, stopping the scan at that match. If
    ''' nothing matches, index 0 is selected.
    ''' </summary>
    Sub internal_SetCboIndex(ByRef ComboBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal ID As Integer)
        Dim i As Integer
        Dim SselectedIndex As Integer = -1
        i = 0
        While SselectedIndex = -1 AndAlso i < ComboBox.Items.Count
            If ComboBox.Items(i).DataValue = ID Then
                SselectedIndex = i
            End If
            i = i + 1
        End While
        ComboBox.SelectedIndex = IIf(SselectedIndex = -1, 0, SselectedIndex)
    End Sub

    ''' <summary>
    ''' Returns the ID of an a_Ciselnik row in list ID_Ciselnik whose VAL_&lt;Sloupec&gt; column
    ''' matches HledanyText, or -1 if none does. With no ORDER BY, the database decides which row
    ''' comes first when several match.
    ''' </summary>
    Function CISELNIK_FindItem(ByVal ID_Ciselnik As Integer, ByVal HledanyText As String, _
    Optional ByVal Metoda As Enums.MetodaHledani = Enums.MetodaHledani.ZacatekPole, Optional ByVal Sloupec As Integer = 1) As Integer

        Dim rst As New ADODB.Recordset
        ' The wildcard placement follows Metoda. Text "abc" becomes "%abc%" for Kdekoli, "abc%"
        ' for ZacatekPole and "%abc" for KonecPole. PresnaHodnota leaves it unchanged, so LIKE
        ' compares the whole value.
        Select Case Metoda
            Case Enums.MetodaHledani.Kdekoli : HledanyText = "%" & HledanyText & "%"
            Case Enums.MetodaHledani.ZacatekPole : HledanyText = HledanyText & "%"
            Case Enums.MetodaHledani.KonecPole : HledanyText = "%" & HledanyText
            Case Enums.MetodaHledani.PresnaHodnota
        End Select
        ' Single quotes in the search text are doubled so they stay inside the SQL string literal.
        rst.Open("SELECT * from a_Ciselnik where VAL_" & CStr(Sloupec) & " like '" & Replace(HledanyText, "'", "''") & "' AND CiselnikID=" & CStr(ID_Ciselnik), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            CISELNIK_FindItem = Val(rst.Fields("ID").Value & "")
        Else
            CISELNIK_FindItem = -1
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Compares the contact's Stat with the Stat of the row with ID 0. It is False only when both
    ''' rows exist and the two values are numerically equal. A missing row on either side gives
    ''' True. Val turns empty or null into 0, so two empty values count as equal.
    ''' </summary>
    Public ReadOnly Property KONTAKTY_JeZahranicni(ByVal IDKontakt As Integer) As Boolean
        Get
            Dim rst As New ADODB.Recordset
            Dim rstDB0 As New ADODB.Recordset
            rst.Open("SELECT Stat from SYSTEM_Kontakty where ID=" & CStr(IDKontakt), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rstDB0.Open("SELECT Stat from SYSTEM_Kontakty where ID=0", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rst.EOF AndAlso Not rstDB0.EOF Then
                If Val(rst.Fields("Stat").Value & "") = Val(rstDB0.Fields("Stat").Value & "") Then
                    KONTAKTY_JeZahranicni = False
                Else
                    KONTAKTY_JeZahranicni = True
                End If
            Else
                KONTAKTY_JeZahranicni = True
            End If
            rst.Close()
            rstDB0.Close()
            rst = Nothing
            rstDB0 = Nothing
        End Get
    End Property

    ''' <summary>
    ''' True only when the row with ID 0 exists and its Stat, read by Val, equals StatID. A missing
    ''' row gives False.
    ''' </summary>
    Function KONTAKTY_JeStatStatemSidla(ByVal StatID As Integer) As Boolean
        Dim rstDB0 As New ADODB.Recordset
        rstDB0.Open("SELECT Stat from SYSTEM_Kontakty where ID=0", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rstDB0.EOF Then
            If Val(rstDB0.Fields("Stat").Value & "") = StatID Then
                KONTAKTY_JeStatStatemSidla = True
            Else
                KONTAKTY_JeStatStatemSidla = False
            End If
        Else
            KONTAKTY_JeStatStatemSidla = False
        End If
        rstDB0.Close()
        rstDB0 = Nothing
    End Function

    ''' <summary>
    ''' True only when JeDodavatel_IndivObjednavky reads as 1 through Val. A null or missing value
    ''' becomes 0 and a missing contact also gives False.
    ''' </summary>
    Function KONTAKTY_DodavatelIndividualniObjednavky(ByVal ID_Kontakt As Integer) As Boolean
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT JeDodavatel_IndivObjednavky from SYSTEM_Kontakty where ID=" & CStr(ID_Kontakt), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            If Val(rst.Fields("JeDodavatel_IndivObjednavky").Value & "") = 1 Then
                KONTAKTY_DodavatelIndividualniObjednavky = True
            Else
                KONTAKTY_DodavatelIndividualniObjednavky = False
            End If
        Else
            KONTAKTY_DodavatelIndividualniObjednavky = False
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Reads the contact entry flagged Je_Hlavni = 1 for the contact, trims it and passes it
    ''' through the pattern "### ### ###". It returns an empty string when the contact has no main
    ''' entry.
    ''' </summary>
    Function KONTAKTY_GetAdresaHlavniKontakt(ByVal cZakaznikID As Integer) As String
        Dim rst As New ADODB.Recordset

        rst.Open("SELECT ObsahKontaktu from SYSTEM_Kontakty_SeznamKontaktu where Je_Hlavni=1 and KontaktID=" & CStr(cZakaznikID), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_GetAdresaHlavniKontakt = Format(Trim("" & rst.Fields("ObsahKontaktu").Value), "### ### ###")
        Else
            KONTAKTY_GetAdresaHlavniKontakt = ""
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Returns the contact's entry of type 421. The ORDER BY on isnull(Je_Hlavni,0) desc lists the
    ''' main entry (1) before entries with 0 or null, so the main one is preferred.
    ''' </summary>
    Function KONTAKTY_GetTelefon(ByVal cKontaktID As Integer, Optional ByVal OstatniTypy As Boolean = True) As String
        Try
            Dim cTyp As Integer
            Dim rst As New ADODB.Recordset
            cTyp = 421
            rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu where KontaktID=" & cKontaktID & " and TypKontaktuID=" & cTyp & " ORDER by isnull(Je_Hlavni,0) desc", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rst.EOF Then
                KONTAKTY_GetTelefon = Trim(rst.Fields("ObsahKontaktu").Value & "")
            Else
                KONTAKTY_GetTelefon = ""
            End If
            rst.Close()
            ' The fallback order is this type first, then KONTAKTY_GetMobil, then KONTAKTY_GetFax.
            ' A later lookup runs only while the result is still empty.
            If OstatniTypy = True Then
                If KONTAKTY_GetTelefon = "" Then
                    KONTAKTY_GetTelefon = KONTAKTY_GetMobil(cKontaktID)
                End If
                If KONTAKTY_GetTelefon = "" Then
                    KONTAKTY_GetTelefon = KONTAKTY_GetFax(cKontaktID)
                End If
            End If
            rst = Nothing
        Catch
            KONTAKTY_GetTelefon = Translator.LocalizedStringByKey("<LS:884#>")
        End Try
    End Function

    ''' <summary>
    ''' Uses the same query and main-entry preference as KONTAKTY_GetTelefon, for type 422. There is
    ''' no fallback and no exception handling, so errors reach the caller.
    ''' </summary>
    Function KONTAKTY_GetFax(ByVal cKontaktID As Integer) As String
        Dim cTyp As Integer
        Dim rst As New ADODB.Recordset

        cTyp = 422
        rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu where KontaktID=" & cKontaktID & " and TypKontaktuID=" & cTyp & " ORDER by isnull(Je_Hlavni,0) desc", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_GetFax = Trim(rst.Fields("ObsahKontaktu").Value & "")
        Else
            KONTAKTY_GetFax = ""
        End If
        rst.Close()
        rst = Nothing
    End Function


    ''' <summary>
    ''' Uses the same query and main-entry preference as KONTAKTY_GetTelefon, for type 423. It also
    ''' serves as the first fallback of KONTAKTY_GetTelefon.
    ''' </summary>
    Function KONTAKTY_GetMobil(ByVal cKontaktID As Integer) As String
        Dim cTyp As Integer
        Dim rst As New ADODB.Recordset

        cTyp = 423
        rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu where KontaktID=" & cKontaktID & " and TypKontaktuID=" & cTyp & " ORDER by isnull(Je_Hlavni,0) desc", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_GetMobil = Trim(rst.Fields("ObsahKontaktu").Value & "")
        Else
            KONTAKTY_GetMobil = ""
        End If
        rst.Close()
        rst = Nothing
    End Function


    ''' <summary>
    ''' Uses the same query and main-entry preference as KONTAKTY_GetTelefon, for type 424. It
    ''' returns an empty string when the contact has no such entry.
    ''' </summary>
    Function KONTAKTY_GetEmail(ByVal cKontaktID As Integer) As String
        Dim cTyp As Integer
        Dim rst As New ADODB.Recordset

        cTyp = 424
        rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu where KontaktID=" & cKontaktID & " and TypKontaktuID=" & cTyp & " ORDER by isnull(Je_Hlavni,0) desc", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_GetEmail = Trim(rst.Fields("ObsahKontaktu").Value & "")
        Else
            KONTAKTY_GetEmail = ""
        End If
        rst.Close()
        rst = Nothing
    End Function


    ''' <summary>
    ''' Uses the same query and main-entry preference as KONTAKTY_GetTelefon, for type 426. It
    ''' returns an empty string when the contact has no such entry.
    ''' </summary>
    Function KONTAKTY_GetWww(ByVal cKontaktID As Integer) As String
        Dim cTyp As Integer
        Dim rst As New ADODB.Recordset
        cTyp = 426
        rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu where KontaktID=" & cKontaktID & " and TypKontaktuID=" & cTyp & " ORDER by isnull(Je_Hlavni,0) desc", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_GetWww = Trim(rst.Fields("ObsahKontaktu").Value & "")
        Else
            KONTAKTY_GetWww = ""
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Finds the contact owning a bank account number and returns its KontaktID, or -1.
    ''' </summary>
    Function KONTAKTY_FindByUcet(ByVal Ucet As String, Optional ByVal Metoda As Enums.MetodaHledani = Enums.MetodaHledani.Kdekoli) As Integer
        ' A blank value, text whose leading number is 0 (such as "0000" or "abc12"), or text
        ' shorter than 4 characters returns -1 without querying.
        If Trim(Ucet) = "" Then KONTAKTY_FindByUcet = -1 : Exit Function
        If Val(Ucet) = 0 Then KONTAKTY_FindByUcet = -1 : Exit Function
        If Len(Ucet) < 4 Then KONTAKTY_FindByUcet = -1 : Exit Function
        Ucet = STRING_UnicodeFormat(Ucet, False)
        ' After STRING_UnicodeFormat, Val keeps only the leading number. This drops leading zeros,
        ' so "00123" becomes "123" before the wildcards are added.
        Ucet = Val(Ucet).ToString
        Select Case Metoda
            Case Enums.MetodaHledani.Kdekoli : Ucet = "%" & Ucet & "%"
            Case Enums.MetodaHledani.ZacatekPole : Ucet = Ucet & "%"
            Case Enums.MetodaHledani.KonecPole : Ucet = "%" & Ucet
            Case Enums.MetodaHledani.PresnaHodnota
        End Select
        Dim rst As New ADODB.Recordset
        ' Rows with a nonzero Je_Provozovna are excluded, and isnull makes a null count as 0, so
        ' it passes. When several rows match, the first returned is used, and its KontaktID string
        ' converts to the Integer result.
        rst.Open("SELECT * from SYSTEM_Kontakty_CislaUctu INNER JOIN SYSTEM_Kontakty ON SYSTEM_Kontakty_CislaUctu.KontaktID=SYSTEM_Kontakty.ID where SYSTEM_Kontakty_CislaUctu.CisloUctu_Text like '" & Ucet & "' AND isnull(SYSTEM_Kontakty.Je_Provozovna,0)=0 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rst.EOF Then
            KONTAKTY_FindByUcet = Trim(rst.Fields("KontaktID").Value & "")
        Else
            KONTAKTY_FindByUcet = -1
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Rewrites ObsahKontaktu_Unicode for every row of SYSTEM_Kontakty_SeznamKontaktu from the
    ''' trimmed ObsahKontaktu passed through STRING_UnicodeFormat. Each row is saved with its own
    ''' Update call.
    ''' </summary>
    Function internal_Kontakty_SeznamKontaktuToUnicode() As Integer
        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * from SYSTEM_Kontakty_SeznamKontaktu", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rst.EOF
            rst.Fields("ObsahKontaktu_Unicode").Value = STRING_UnicodeFormat(Trim("" & rst.Fields("ObsahKontaktu").Value), False)
            rst.Update()
            rst.MoveNext()
        End While
        rst.Close()
        rst = Nothing
    End Function

#Region "Kontakty - ShowPrehledObratu"
    ''' <summary>
    ''' Opens FrmObratZakaznika for the contact with Show, so the call returns immediately.
    ''' </summary>
    Sub KONTAKTY_ShowPrehledObratu(ByVal IDKontakt As Integer)
        Dim Frm As New FrmObratZakaznika(IDKontakt)
        Frm.Show()
    End Sub
#End Region


#Region "Kontakty - FormularPrijmu"
    ''' <summary>
    ''' Get reads ID_FormularPrijmu as a Doklady.Enums.TypPolozky value. A null field becomes 0
    ''' through Val. A missing contact or any error gives Zbozi.
    ''' </summary>
    Public Property KONTAKTY_FormularPrijmu(ByVal ID_Kontakt As Integer) As Doklady.Enums.TypPolozky
        Get
            Try
                Dim rst As New ADODB.Recordset
                rst.Open("SELECT * from SYSTEM_Kontakty where ID=" & CStr(ID_Kontakt), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rst.EOF Then
                    KONTAKTY_FormularPrijmu = CInt(Val(rst.Fields("ID_FormularPrijmu").Value & ""))
                Else
                    KONTAKTY_FormularPrijmu = Doklady.Enums.TypPolozky.Zbozi
                End If
                rst.Close()
                rst = Nothing
            Catch
                KONTAKTY_FormularPrijmu = Doklady.Enums.TypPolozky.Zbozi
            End Try
        End Get
        Set(ByVal Value As Doklady.Enums.TypPolozky)
            ' Set writes the value only when the contact row exists; a missing contact is silently
            ' ignored. Errors are passed to RaiseErr with Err.Description and the current method.
            Try
                Dim rst As New ADODB.Recordset
                rst.Open("SELECT * from SYSTEM_Kontakty where ID=" & CStr(ID_Kontakt), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rst.EOF Then
                    rst.Fields("ID_FormularPrijmu").Value = Value
                    rst.Update()
                End If
                rst.Close()
                rst = Nothing
            Catch
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
            End Try
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Fills the combo with the people of contact ID_Kontakt, sorted by Jmeno, after a blank item
    ''' valued -1. Each item shows TitulPred, Jmeno, Prijmeni and TitulZa joined by spaces, with the
    ''' row ID as value.
    ''' </summary>
    Sub KONTAKTY_GetSeznamOsobVeFirme(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal ID_Kontakt As Integer, Optional ByVal Selected As Integer = -1, Optional ByVal AddNullValue As Boolean = True)
        Dim rst As New ADODB.Recordset
        Dim pom2 As Integer

        cBox.Clear()
        cBox.Items.Clear()
        cBox.ResetText()
        cBox.Refresh()
        cBox.Items.Add(-1, " ")
        rst.Open("SELECT * from SYSTEM_Kontakty_Osoby where ID_Kontakt=" & CStr(ID_Kontakt) & " order by Jmeno ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rst.EOF
            cBox.Items.Add(rst.Fields("ID").Value, Trim(Trim(rst.Fields("TitulPred").Value & "") & " " & Trim(rst.Fields("Jmeno").Value & "") & " " & Trim(rst.Fields("Prijmeni").Value & "") & " " & Trim(rst.Fields("TitulZa").Value & "")))
            rst.MoveNext()
        End While
        rst.Close()
        rst = Nothing

        ' Selects the first item whose DataValue equals Selected. Unlike the other fillers, there
        ' is no fallback to index 0 when nothing matches.
        For pom2 = 0 To cBox.Items.Count - 1
            If cBox.Items(pom2).DataValue = Selected Then
                cBox.SelectedIndex = pom2
                Exit Sub
            End If
        Next
    End Sub


End Class
