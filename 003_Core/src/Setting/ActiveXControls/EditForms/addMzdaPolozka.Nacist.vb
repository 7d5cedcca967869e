' Loads one payroll item row from MZDY_CIS_Skupiny_Polozky into this edit form. The constructor
' stores the row ID, group ID and mode, then calls Nacist while Loaded is still False, and sets
' Loaded to True only afterwards. Nacist copies every stored column into its control, filling each
' combo through a helper that receives the combo and the stored numeric value, and ends with
' SetTlacitka.
Imports System.Windows.Forms
Imports Core.Mzdy.Enums
Imports Core.NETCore.Database

Namespace Setting.ActiveXControls.EditForms
Partial Public Class addMzdaPolozka
    Inherits System.Windows.Forms.Form

    Public WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' Row key used by Nacist's query; it keeps -1 only until the constructor overwrites it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDSkupina As Integer = -1
    Dim AddNewMode As Boolean = False
    ''' <summary>
    ''' Stays False for the whole of Nacist, so any code checking it during loading sees the form as
    ''' still loading.
    ''' </summary>
    Dim Loaded As Boolean = False
    Sub New(ByVal ID As Integer, ByVal IDSkupina As Integer, ByVal AddNewMode As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        iID = ID
        iIDSkupina = IDSkupina
        Me.AddNewMode = AddNewMode
        ' Nacist needs iID to be set first, because its query is built from it.
        Nacist()
        Loaded = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Nacist()
        Dim rec As New ADODB.Recordset
        ' iID is an Integer, so the concatenated query contains only its digits; the cursor is
        ' opened read-only because the form only reads here.
        rec.Open("SELECT * from MZDY_CIS_Skupiny_Polozky WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' When no row matches, every control keeps its designer default, but SetTlacitka still
        ' runs below.
        If rec.EOF = False Then
            ' Appending "" turns a DBNull value into an empty string, so Trim and Val never get a
            ' null; a null column reads as "" or 0 throughout this method.
            txtNazev.Text = Trim(rec("Nazev").Value & "")
            txtPopis.Text = Trim(rec("Popis").Value & "")
            ' A null or out-of-range ID_Typ (for example 0) matches no case, so no
            ' calculation-type option is checked.
            Select Case CInt(Val(rec("ID_Typ").Value & ""))
                Case 1
                    Me.optPevnaCastka.Checked = True
                Case 2
                    Me.optPevnyKoeficient.Checked = True
                Case 3
                    Me.optCastkaNadrizeny.Checked = True
                Case 4
                    Me.optKoeficientNadrizeny.Checked = True
                Case 5
                    Me.optCastkaDlePromenne.Checked = True
            End Select

            ' The fields of all five calculation types are loaded, not only those of the type
            ' checked above; column names carry the type number (ID_Typ_1_ for type 1, and so on).
            NacistOperatoryCastky(Me.cboOperator1, Val(rec("ID_Typ_1_Operator").Value & ""))
            Me.nmCastkaPevna.Value = cSysnum(rec("ID_Typ_1_Castka").Value & "")
            NacistOperatoryKoeficientu(Me.cboOperator2, Val(rec("ID_Typ_2_Operator").Value & ""))
            Me.nmKoeficientPevny.Value = cSysnum(rec("ID_Typ_2_Koeficient").Value & "")
            NacistZdrojoveCastky(Me.cboZdrojovaCastka2, Val(rec("ID_Typ_2_ZdrojovaCastka").Value & ""))

            NacistOperatoryCastky(Me.cboOperator3, Val(rec("ID_Typ_3_Operator").Value & ""))

            ' Types 3 and 4 store a minimum and maximum pair instead of a single fixed value.
            Me.nmCastkaNadrizenyMin.Value = cSysnum(rec("ID_Typ_3_MinCastka").Value & "")
            Me.nmCastkaNadrizenyMax.Value = cSysnum(rec("ID_Typ_3_MaxCastka").Value & "")
            NacistOperatoryKoeficientu(Me.cboOperator4, Val(rec("ID_Typ_4_Operator").Value & ""))
            Me.nmKoeficientNadrizenyMin.Value = cSysnum(rec("ID_Typ_4_MinKoeficient").Value & "")
            Me.nmKoeficientNadrizenyMax.Value = cSysnum(rec("ID_Typ_4_MaxKoeficient").Value & "")
            NacistZdrojoveCastky(Me.cboZdrojovaCastka4, Val(rec("ID_Typ_4_ZdrojovaCastka").Value & ""))


            NacistOperatoryCastky(Me.cboOperator5, Val(rec("ID_Typ_5_Operator").Value & ""))
            NacistPromenne(Me.CboPromenna, Val(rec("ID_Typ_5_Promenna").Value & ""))
            NacistOperatoryKoeficientu(Me.CboOperatorVypocetPromenna, Val(rec("ID_Typ_5_PromennaOperator").Value & ""))
            Me.nmKoeficientPromenna.Value = cSysnum(rec("ID_Typ_5_PromennaKoeficient").Value & "")

            ' Only a stored 1 checks the box; 0, null or any other number leaves it cleared.
            If Val(rec("Aplikace_Podminka").Value & "") = 1 Then
                Me.chkPodminka.Checked = True
            Else
                Me.chkPodminka.Checked = False
            End If
            NacistPodminky(Me.cboPodminka, Val(rec("Aplikace_Podminka_Promenna").Value & ""))


            If Val(rec("Aplikace_NarustObratu").Value & "") = 1 Then
                Me.chkPodminkaNarustObratuObdobi.Checked = True
            Else
                Me.chkPodminkaNarustObratuObdobi.Checked = False
            End If
            ' The turnover and profit blocks share the same period and direction helpers, each
            ' with its own combo.
            NacistObdobiNarustuObratuZisku(Me.cboPodminkaNarustObratuObdobi, Val(rec("Aplikace_NarustObratu_Promenna").Value & ""))
            NacistSmerObratuZisku(Me.cboSmerObrat, Val(rec("Aplikace_NarustObratu_Smer").Value & ""))

            Me.nmPodminkaNarustObratuObdobi_Od.Value = cSysnum(rec("Aplikace_NarustObratu_Koeficient_Od").Value & "")
            Me.nmPodminkaNarustObratuObdobi_Do.Value = cSysnum(rec("Aplikace_NarustObratu_Koeficient_Do").Value & "")


            If Val(rec("Aplikace_NarustZisku").Value & "") = 1 Then
                Me.chkPodminkaNarustZiskuObdobi.Checked = True
            Else
                Me.chkPodminkaNarustZiskuObdobi.Checked = False
            End If
            NacistObdobiNarustuObratuZisku(Me.cboPodminkaNarustZiskuObdobi, Val(rec("Aplikace_NarustZisku_Promenna").Value & ""))
            NacistSmerObratuZisku(Me.cboSmerZisk, Val(rec("Aplikace_NarustZisku_Smer").Value & ""))

            Me.nmPodminkaNarustZiskuObdobi_Od.Value = cSysnum(rec("Aplikace_NarustZisku_Koeficient_Od").Value & "")
            Me.nmPodminkaNarustZiskuObdobi_Do.Value = cSysnum(rec("Aplikace_NarustZisku_Koeficient_Do").Value & "")

            If Val(rec("Aplikace_OdpracovanaDoba").Value & "") = 1 Then
                Me.chkPodminkaOdpracovanaDoba.Checked = True
            Else
                Me.chkPodminkaOdpracovanaDoba.Checked = False
            End If
            NacistTypyLimitu(Me.cboTypLimituObdobi, Val(rec("Aplikace_OdpracovanaDoba_TypLimitu").Value & ""))

            ' Val returns a number, which is converted to text, so a null day count shows as "0".
            Me.cboPodminkaDny.Text = Val(rec("Aplikace_OdpracovanaDoba_Dny").Value & "")
            Me.cboPodminkaMesice.Text = Val(rec("Aplikace_OdpracovanaDoba_Mesice").Value & "")
            Me.cboPodminkaRoky.Text = Val(rec("Aplikace_OdpracovanaDoba_Roky").Value & "")


            ' As with ID_Typ, a value outside 1 to 3 checks no payout-period option.
            Select Case CInt(Val(rec("ID_ObdobiVyplaty").Value & ""))
                Case 1
                    Me.optAplikaceMesicni.Checked = True
                Case 2
                    Me.optAplikaceKvartalni.Checked = True
                Case 3
                    Me.optAplikaceRocni.Checked = True
            End Select

            ' Quarterly payout keeps four month settings and yearly payout keeps one; all five are
            ' loaded whatever period is checked.
            Core.Periody.UI.SeznamMesicu(Me.cboAplikaceKvartal_1, Val(rec("ID_ObdobiVyplaty_Q_Mesic1").Value & ""), False)
            Core.Periody.UI.SeznamMesicu(Me.cboAplikaceKvartal_2, Val(rec("ID_ObdobiVyplaty_Q_Mesic2").Value & ""), False)
            Core.Periody.UI.SeznamMesicu(Me.cboAplikaceKvartal_3, Val(rec("ID_ObdobiVyplaty_Q_Mesic3").Value & ""), False)
            Core.Periody.UI.SeznamMesicu(Me.cboAplikaceKvartal_4, Val(rec("ID_ObdobiVyplaty_Q_Mesic4").Value & ""), False)
            Core.Periody.UI.SeznamMesicu(Me.cboAplikaceRok_1, Val(rec("ID_ObdobiVyplaty_R_Mesic").Value & ""), False)

            ' The IIf yields the same result as the comparison itself: True only for a stored 1.
            chkPomerovatPoctemDni.Checked = IIf(Val(rec("Pomerovat").Value & "") = 1, True, False)
        End If
        ' The recordset is closed whether or not a row was found.
        rec.Close()
        rec = Nothing

        ' Called after all controls are filled, so it sees the loaded values, including when no
        ' row was found.
        SetTlacitka()


    End Sub

End Class '{CLASS}
End Namespace
