''' <summary>
''' Dialog that edits one existing row of the UCTO_Denik journal table, picked by the ID given to
''' the constructor, and links it to a parent record. The constructor stores the IDs and the mode,
''' then loads the row into the controls. Rows with a GUID or a lock flag limit what can be edited.
''' Closing with OK writes the controls back to the same row. Any other close in add mode deletes
''' the row, so the caller must insert the row before opening the dialog in add mode. The link type
''' decides which foreign key column gets the parent ID and whether the two liquidation checkboxes
''' are usable.
''' </summary>
Public Class AddUctoLikvidace

    Dim iID As Integer = -1
    ''' <summary>
    ''' ID of the parent record. Ulozit writes it into the link column that iIDTypVazby selects.
    ''' </summary>
    Dim iIDPrvDoklad As Integer = -1
    Dim iIDTypVazby As Ucto.Enums.TypVazbyDeniku = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
    ''' <summary>
    ''' True when the row was just created for this dialog: Nacist fills in defaults instead of
    ''' stored values, Ulozit records the creating user, and a cancel deletes the row.
    ''' </summary>
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Ucto.Enums.TypVazbyDeniku, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        iID = ID
        iIDPrvDoklad = IDPrvDoklad
        iIDTypVazby = IDTypVazby
        Me.AddNewMode = AddNewMode
        ' Must come after InitializeComponent, because Nacist writes straight into the designer
        ' controls.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim rspt As ADODB.Recordset
        rspt = New ADODB.Recordset
        rspt.Open("SELECT * FROM UCTO_Denik where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If no row has this ID, the controls keep their designer values, but the link-type
        ' enabling at the end still runs.
        If Not rspt.EOF Then
            ' Appending "" turns a database Null into an empty string before Trim, so an empty
            ' account column does not throw.
            UCT_MD.Init(Trim(rspt.Fields("UCT_MD").Value & ""))
            UCT_DL.Init(Trim(rspt.Fields("UCT_DL").Value & ""))
            If AddNewMode Then

                TxtCastka.Text = 0

                ' Passing -1 selects the placeholder entry that NacistTypy always adds at index 0.
                NacistTypy(-1)

                DT_Operace.Value = Core.DateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                LBlMena.Text = NETCore.Ciselniky.Ciselnik.GetItem(Setting.SettingForMenaKurz.HlavniObchodniMena, 2)
                NETCore.Strediska.UI.LoadList_Strediska(cboStredisko, CurrentConnection.mdCurrent.IDStredisko)
                lblVytvoril.Text = CurrentConnection.mdCurrent.User.UserName
                chkPocitatvLikvidaci.Checked = True
                chkTiskVZakladniLikvidaci.Checked = True
            Else
                TxtCastka.Text = NETCore.Database.cSysnum(rspt.Fields("UCT_MD_Castka").Value & "")
                Call NacistTypy(Val(rspt.Fields("ID_Typ").Value & ""))
                DT_Operace.Value = rspt.Fields("Datum").Value
                LBlMena.Text = NETCore.Ciselniky.Ciselnik.GetItem(Setting.SettingForMenaKurz.HlavniObchodniMena, 2)
                NETCore.Strediska.UI.LoadList_Strediska(cboStredisko, Val(rspt.Fields("ID_Stredisko").Value & ""))
                ' A stored user ID of zero or less, or Null (Val gives 0), shows a localized
                ' fallback text instead of a name.
                If Val(rspt.Fields("UD_Uzivatel").Value & "") > 0 Then
                    lblVytvoril.Text = Uzivatele.Uzivatel.JmenoUzivatele(Val(rspt.Fields("UD_Uzivatel").Value & ""), "")
                Else
                    lblVytvoril.Text = Translator.LocalizedStringByKey("<LS:487#>")
                End If

                ' Only a stored value of exactly 1 checks the box. Null, 0 or any other number
                ' leaves it unchecked.
                chkPocitatvLikvidaci.Checked = IIf(Val(rspt.Fields("PocitatDoZustakuDokladu").Value & "") = 1, True, False)
                chkTiskVZakladniLikvidaci.Checked = IIf(Val(rspt.Fields("TisknoutvZakladniLikvidaci").Value & "") = 1, True, False)
                chkPocitatJakoPocatecniStav.Checked = IIf(Val(rspt.Fields("PocitatvPocatecnimStavu").Value & "") = 1, True, False)
            End If

            ' A row with a GUID keeps its type fixed but still lets the amount change.
            If Trim(rspt.Fields("GUID").Value & "") <> "" Then
                CboTyp.ReadOnly = True
                TxtCastka.ReadOnly = False
                Call InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:488#>"), Me.Height)
            Else

                TxtCastka.ReadOnly = False
                CboTyp.ReadOnly = False
            End If

            ' A locked row can be viewed but not saved, because the OK button is disabled and
            ' every input becomes read-only.
            If Val(rspt.Fields("Uzamceno").Value & "") = 1 Then

                BtnOK.Enabled = False

                DT_Operace.ReadOnly = True
                UCT_DL.isReadOnly = True
                UCT_MD.isReadOnly = True
                CboTyp.ReadOnly = True
                TxtCastka.ReadOnly = True
                cboStredisko.ReadOnly = True
                Call InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:489#>"), Me.Height)

                chkPocitatJakoPocatecniStav.Enabled = False
                chkPocitatvLikvidaci.Enabled = False
                chkTiskVZakladniLikvidaci.Enabled = False
            Else

                BtnOK.Enabled = True

            End If
        End If
        rspt.Close()
        rspt = Nothing

        ' Only links to a document can use the two liquidation checkboxes. For other links they
        ' stay disabled whatever their stored value.
        If Me.iIDTypVazby = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad Then
            Me.chkTiskVZakladniLikvidaci.Enabled = True
            Me.chkPocitatvLikvidaci.Enabled = True
        Else
            Me.chkTiskVZakladniLikvidaci.Enabled = False
            Me.chkPocitatvLikvidaci.Enabled = False
        End If
    End Sub

    Private Sub Ulozit()
        Dim rspt As ADODB.Recordset
        rspt = New ADODB.Recordset
        ' The row is reopened here rather than kept from Nacist, so the edits are applied to
        ' whatever the row holds at save time.
        rspt.Open("SELECT * FROM UCTO_Denik where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rspt.EOF Then
            rspt.Fields("UCT_MD").Value = UCT_MD.Ucet.Ucet
            rspt.Fields("UCT_DL").Value = UCT_DL.Ucet.Ucet
            ' Debit and credit get the same amount, so the entry always balances.
            rspt.Fields("UCT_MD_Castka").Value = NETCore.Database.cSysnum(TxtCastka.Text)
            rspt.Fields("UCT_DL_Castka").Value = NETCore.Database.cSysnum(TxtCastka.Text)

            ' If the user left the placeholder selected, -1 is stored as the type.
            rspt.Fields("ID_Typ").Value = CboTyp.SelectedItem.DataValue
            rspt.Fields("Datum").Value = DT_Operace.Value

            ' A link type outside these three cases writes no link column.
            Select Case iIDTypVazby
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                    rspt.Fields("ID_Doklad").Value = iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                    rspt.Fields("ID_Uhrada").Value = iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                    rspt.Fields("ID_Prijemka").Value = iIDPrvDoklad
            End Select

            rspt.Fields("ID_Zadani").Value = 2
            ' The creator is recorded only on the first save of a new row, so later edits keep the
            ' original author.
            If Me.AddNewMode Then
                rspt.Fields("UD_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            End If
            rspt.Fields("PocitatDoZustakuDokladu").Value = IIf(chkPocitatvLikvidaci.Checked = True, 1, 0)
            rspt.Fields("TisknoutvZakladniLikvidaci").Value = IIf(chkTiskVZakladniLikvidaci.Checked = True, 1, 0)
            rspt.Fields("PocitatvPocatecnimStavu").Value = IIf(chkPocitatJakoPocatecniStav.Checked = True, 1, 0)

            ' The update runs only if the row still exists. A missing row is skipped without any
            ' error.
            rspt.Update()

        End If
        rspt.Close()
        rspt = Nothing
    End Sub

    Private Sub NacistTypy(ByVal ID As Integer)
        Try

            CboTyp.Items.Clear()
            Dim rspt As ADODB.Recordset
            rspt = New ADODB.Recordset
            rspt.Open("SELECT * from UCTO_Denik_CIS_TypyPolozek ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The placeholder is added before the table rows so it sits at index 0, which the
            ' fallback selection below relies on.
            CboTyp.Items.Add(-1, Translator.LocalizedStringByKey("<LS:490#>"))
            While Not rspt.EOF
                CboTyp.Items.Add(rspt.Fields("ID").Value, rspt.Fields("Nazev").Value)
                rspt.MoveNext()
            End While
            rspt.Close()

            Dim I As Integer
            For I = 0 To CboTyp.Items.Count - 1
                ' The first entry whose value equals ID is selected. For example, ID 5 selects the
                ' row with ID 5, and -1 selects the placeholder.
                If CboTyp.Items.Item(I).DataValue = ID Then
                    CboTyp.SelectedIndex = I
                    Exit Sub
                End If
            Next

            ' Reached when no entry matches, for example a type that has since been removed from
            ' the list table. The placeholder is selected instead.
            CboTyp.SelectedIndex = 0
        Catch
            ' Any failure while loading the list is reported with a localized prefix followed by
            ' the error description.
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:491#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Closing here raises the Closing handler, which does the actual save.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub DeleteOnCancelNew()
        Dim rspt As ADODB.Recordset
        rspt = New ADODB.Recordset
        ' Opening a recordset on a DELETE statement just runs the statement. No rows come back, so
        ' nothing is closed afterward.
        rspt.Open("DELETE FROM UCTO_Denik WHERE ID=" & Me.iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rspt = Nothing
    End Sub

    Private Function ValidateForm() As Boolean
        Return True
    End Function

    Private Sub AddUctoLikvidace_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Only an OK result saves. Cancel, the window close box, or any other result in add mode
        ' removes the pre-inserted row, leaving no empty journal entry behind.
        Select Case Me.DialogResult

            Case System.Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Call Ulozit()
                Else
                    ' Cancelling the close keeps the dialog open so the user can correct the
                    ' input.
                    e.Cancel = True
                End If
            Case Else
                If Me.AddNewMode Then Me.DeleteOnCancelNew()
        End Select

    End Sub

    Private Sub AddUctoLikvidace_Fill_Panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles AddUctoLikvidace_Fill_Panel.Paint

    End Sub
End Class
