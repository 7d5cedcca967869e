' Edits one row of DOCHAZKA_CIS_PracovniSmeny, identified by the ID given to the constructor, and
' recomputes derived times as the inputs change. nacist copies the row into the controls and loads
' the embedded AX_PracovniSmenyPrestavky1 control. It then sets FormLoaded and calls UpdateData.
' UpdateData adds the length to the start to get the end time, subtracts the summed Cas_H/Cas_M
' rows from GetDobaPrestavek to get the working time, and multiplies that by the weekly value.
' btnOK only validates. The save (Ulozit) or, for a cancelled add-new, the delete happens in
' FormClosing.
Option Explicit On
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Public Class Add_PracovniSmena
    ''' <summary>
    ''' Key of the edited row; every query in the form filters on this value, including the delete
    ''' on cancel.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, cancelling deletes the row with iID instead of leaving it.
    ''' </summary>
    Private iAddNewMode As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iAddNewMode = AddNewMode
        ' Runs after the fields are set, because nacist queries by iID.
        nacist()
    End Sub

    Private Sub nacist()
        Dim mrs As New ADODB.Recordset
        ' Cursor type 2 and lock type 3 are the ADO dynamic cursor and optimistic lock. Ulozit
        ' opens the same way so it can update in place.
        mrs.Open("SELECT * from DOCHAZKA_CIS_PracovniSmeny WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
        If mrs.EOF = False Then
            ' Appending "" turns a database Null into an empty string, and Val of that gives 0 in
            ' the numeric lines below.
            txtZkratka.Text = Trim(mrs.Fields("Zkratka").Value & "")
            txtNazev.Text = Trim(mrs.Fields("Nazev").Value & "")
            txtPopis.Text = Trim(mrs.Fields("Popis").Value & "")
            nm_H_Od.Value = Val(mrs.Fields("PocatekH").Value & "")
            nm_M_Od.Value = Val(mrs.Fields("PocatekM").Value & "")
            'nacist konec pr.doby, rozdelit na h a min - vlozit do textboxu
            txtKonecPracH.Text = Trim(mrs.Fields("KonecH").Value & "")
            txtKonecPracDobyM.Value = Trim(mrs.Fields("KonecM").Value & "")
            nm_Delka_Do_H.Value = Val(mrs.Fields("DelkaH").Value & "")
            nm_Delka_Do_M.Value = Val(mrs.Fields("DelkaM").Value & "")

            nm_MinPocet.Value = Val(mrs.Fields("MinPocetPrac").Value & "")
            nm_MaxPocet.Value = Val(mrs.Fields("MaxPocetPrac").Value & "")
            nm_OptPocet.Value = Val(mrs.Fields("OptPocetPrac").Value & "")
            ' Colours are stored as KnownColor enum numbers. A value of 0 or less, or a
            ' non-numeric one, falls back to the picker's default colour.
            If Val(mrs.Fields("Barvatextu").Value & "") > 0 Then
                ucpBarvaTextu.Color = System.Drawing.Color.FromKnownColor(CInt(Val(mrs.Fields("Barvatextu").Value & "")))
            Else
                ucpBarvaTextu.Color = ucpBarvaTextu.DefaultColor
            End If
            If Val(mrs.Fields("Barvapozadi").Value & "") > 0 Then
                ucpBarvaPozadi.Color = System.Drawing.Color.FromKnownColor(CInt(Val(mrs.Fields("Barvapozadi").Value & "")))
            Else
                ucpBarvaPozadi.Color = ucpBarvaPozadi.DefaultColor
            End If

            nm_TydenUvazek.Value = Val(mrs.Fields("UvazekTyden").Value & "")

            NETCore.Strediska.UI.LoadList_Strediska(cboStredisko, CInt(Val(mrs.Fields("ID_Stredisko").Value & "")))
        End If
        mrs.Close()
        mrs = Nothing
        AX_PracovniSmenyPrestavky1.nacist(iID)
        ' Set only now, so the ValueChanged events raised while the controls were filled did not
        ' run UpdateData on half-loaded values.
        FormLoaded = True
        SetTlacitka()
        UpdateData()
    End Sub
    Private Sub Ulozit()
        Dim mrs As New ADODB.Recordset
        mrs.Open("SELECT * from DOCHAZKA_CIS_PracovniSmeny WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
        ' If no row matches iID, nothing is written and the form closes silently.
        If mrs.EOF = False Then
            mrs.Fields("Zkratka").Value = txtZkratka.Text
            mrs.Fields("Nazev").Value = txtNazev.Text
            mrs.Fields("Popis").Value = txtPopis.Text
            mrs.Fields("PocatekH").Value = nm_H_Od.Value
            mrs.Fields("PocatekM").Value = nm_M_Od.Value
            mrs.Fields("KonecH").Value = txtKonecPracH.Text
            mrs.Fields("KonecM").Value = txtKonecPracDobyM.Text
            mrs.Fields("KonecH").Value = txtKonecPracH.Text
            mrs.Fields("KonecH").Value = txtKonecPracH.Text
            mrs.Fields("DelkaH").Value = nm_Delka_Do_H.Value
            mrs.Fields("DelkaM").Value = nm_Delka_Do_M.Value

            mrs.Fields("MinPocetPrac").Value = nm_MinPocet.Value
            mrs.Fields("MaxPocetPrac").Value = nm_MaxPocet.Value
            mrs.Fields("OptPocetPrac").Value = nm_OptPocet.Value
            mrs.Fields("ID_Stredisko").Value = cboStredisko.SelectedItem.DataValue

            mrs.Fields("UvazekTyden").Value = nm_TydenUvazek.Value
            ' The weekly hours total is read from the text that UpdateData last computed, so it is
            ' only as current as the last recalculation.
            mrs.Fields("DelkaHTyden").Value = NETCore.Database.cSysnum(txtUvazekTydne_H.Text)

            ' ToKnownColor gives 0 for a colour that is not a named known colour, so such a colour
            ' loads back as the default.
            mrs.Fields("Barvatextu").Value = ucpBarvaTextu.Color.ToKnownColor
            mrs.Fields("Barvapozadi").Value = ucpBarvaPozadi.Color.ToKnownColor

            mrs.Update()
        End If

        mrs.Close()
        mrs = Nothing
    End Sub
    Private Sub SetTlacitka()
    End Sub
    ''' <summary>
    ''' Checks run in order, and the first failure shows its message and returns False, so only one
    ''' problem is reported per click.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If cboStredisko.SelectedItem.DataValue = -1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1115#>"), MsgBoxStyle.Information)
            Return False
        End If

        If Trim(txtNazev.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1116#>"), MsgBoxStyle.Information)
            Return False
        End If
        Dim dtOdH As New TimeSpan(nm_H_Od.Value, nm_M_Od.Value, 0)
        Dim dtKonecDobyH As New TimeSpan(Val(txtKonecPracH.Text & ""), Val(txtKonecPracDobyM.Text & ""), 0)
        ' A start of exactly 00:00 yields zero ticks and is rejected, as is an end of 00:00 in the
        ' next check.
        If dtOdH.Ticks = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1117#>"), MsgBoxStyle.Information)
            Return False
        End If
        If dtKonecDobyH.Ticks = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1118#>"), MsgBoxStyle.Information)
            Return False
        End If

        If nm_TydenUvazek.Value < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1119#>"), MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() Then
            ' Setting DialogResult before Close is what makes FormClosing save the row.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private FormLoaded As Boolean = False
    ''' <summary>
    ''' Worked example: start 22:00 plus length 8:30 gives 30:30, whose Hours and Minutes show the
    ''' end as 6:30. Because 6:30 is before 22:00, a day is added, making 30:30. Subtracting the
    ''' start gives 8:30, and subtracting 0:30 from GetDobaPrestavek gives 8:00. With a weekly value
    ''' of 5 this is TimeSpan(40,0,0), displayed as 40.
    ''' </summary>
    Private Sub UpdateData()
        Try
            ' Events fired while the controls are being filled exit here until nacist finishes.
            If FormLoaded = False Then Exit Sub
            Dim dtOdH As New TimeSpan(nm_H_Od.Value, nm_M_Od.Value, 0)
            Dim dtDelkaDo As New TimeSpan(nm_Delka_Do_H.Value, nm_Delka_Do_M.Value, 0)
            dtOdH = dtOdH.Add(dtDelkaDo)
            txtKonecPracH.Text = dtOdH.Hours
            txtKonecPracDobyM.Text = dtOdH.Minutes
            Dim dtOdHZacatek As New TimeSpan(nm_H_Od.Value, nm_M_Od.Value, 0)
            Dim dtOdH_konec As New TimeSpan(Val(txtKonecPracH.Text), Val(txtKonecPracDobyM.Text), 0)
            Dim dtOdH_Prestavky As New TimeSpan(GetDobaPrestavek)
            Dim DobaDne As New TimeSpan(1, 0, 0, 0, 0)
            ' An end earlier than the start means the shift crosses midnight, so one day is added
            ' before the start is subtracted.
            If dtOdH_konec < dtOdHZacatek Then
                If dtOdH_konec.Days < 1 Then
                    dtOdH_konec = dtOdH_konec.Add(DobaDne)
                End If
            Else
                If dtOdH_konec.Days > 0 Then
                    dtOdH_konec = dtOdH_konec.Subtract(DobaDne)
                End If
            End If
            Dim dtPracDoba As TimeSpan = dtOdH_konec.Subtract(dtOdHZacatek)
            dtPracDoba = dtPracDoba.Subtract(dtOdH_Prestavky)
            txtPracDobaH.Text = dtPracDoba.Hours
            txtPracDobaM.Text = dtPracDoba.Minutes

            Dim _uvDouble As Double = Val(txtPracDobaH.Text) * nm_TydenUvazek.Value
            ' Hours and minutes are scaled separately, and TimeSpan normalises the excess minutes.
            ' For example, 30 min × 5 = 150 min, so 40 h plus 150 min shows as 42.5.
            Dim _uvDoubleM As Double = Val(txtPracDobaM.Text) * nm_TydenUvazek.Value
            Dim dtUvazekTyden As New TimeSpan(_uvDouble, _uvDoubleM, 0)
            txtUvazekTydne_H.Text = dtUvazekTyden.TotalHours

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Returns the total in ticks of all rows whose ID_Smena equals iID, read from the database
    ''' rather than from the embedded control. Any error discards the partial sum and returns 0.
    ''' </summary>
    Private Function GetDobaPrestavek() As Long
        Dim DobaPrestavek As Long = 0
        Try
            Dim mrs As New ADODB.Recordset
            mrs.Open("SELECT * from DOCHAZKA_PracovniSmeny_CIS_Prestavky WHERE ID_Smena=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
            Do Until mrs.EOF
                Dim d As New TimeSpan(mrs.Fields("Cas_H").Value, mrs.Fields("Cas_M").Value, 0)
                DobaPrestavek = DobaPrestavek + d.Ticks
                mrs.MoveNext()
            Loop
            mrs.Close()
            mrs = Nothing
            Return DobaPrestavek
        Catch
            Return 0
        End Try
    End Function
    Private Sub nm_H_Od_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_H_Od.ValueChanged
        UpdateData()
    End Sub

    Private Sub nm_M_Od_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_M_Od.ValueChanged
        UpdateData()
    End Sub

    ''' <summary>
    ''' The embedded control's DataChange event triggers a recalculation so the subtracted duration
    ''' follows its edits.
    ''' </summary>
    Private Sub AX_PracovniSmenyPrestavky1_DataChange() Handles AX_PracovniSmenyPrestavky1.DataChange
        UpdateData()
    End Sub

    Private Sub Add_PracovniSmena_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If
        ' Cancelling an add-new dialog removes the row with iID, so no incomplete record stays in
        ' the table.
        If DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode = True Then
            Dim mrs As New ADODB.Recordset
            mrs.Open("DELETE DOCHAZKA_CIS_PracovniSmeny WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
        End If

    End Sub

    ''' <summary>
    ''' Neither handler has a Handles clause, so each runs only if wired elsewhere, and both call
    ''' the empty SetTlacitka.
    ''' </summary>
    Private Sub cboZaokrouPrichod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub cboZaokrouOdchod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub nm_Delka_Do_H_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_Delka_Do_H.ValueChanged
        UpdateData()
    End Sub
    Private Sub nm_Delka_Do_M_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_Delka_Do_M.ValueChanged
        UpdateData()
    End Sub
    Private Sub nm_TydenUvazek_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_TydenUvazek.ValueChanged
        UpdateData()
    End Sub
    Private Sub ucpBarvaTextu_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucpBarvaTextu.ColorChanged
        ' Round-tripping through ToKnownColor makes the preview show the colour as it will be
        ' stored by Ulozit.
        lblPreview.Appearance.ForeColor = System.Drawing.Color.FromKnownColor(ucpBarvaTextu.Color.ToKnownColor)
    End Sub

    Private Sub ucpBarvaPozadi_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucpBarvaPozadi.ColorChanged
        ' Same as the text colour preview, applied to the background.
        lblPreview.Appearance.BackColor = System.Drawing.Color.FromKnownColor(ucpBarvaPozadi.Color.ToKnownColor)
    End Sub
End Class
