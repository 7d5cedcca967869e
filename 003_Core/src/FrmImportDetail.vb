''' <summary>
''' Shows one import record read-only. The constructor builds the designer controls and then loads
''' the record by ID from CROSS_Import, left-joined to UZIVATELE for the user's name. The loaded
''' values fill the text boxes, the window caption and a colored status field. Load errors go to a
''' private UI event for the Presentation interface and to a message box otherwise.
''' </summary>
Public Class FrmImportDetail

    ''' <summary>
    ''' Nacist must run after InitializeComponent because it writes into the controls created there.
    ''' </summary>
    Sub New(IDImport As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Nacist(IDImport)

    End Sub

    Private Sub Nacist(ImportID As Integer)

        Dim CMD As New SqlClient.SqlCommand
        ' DR starts as Nothing so the Finally block can pass it to Close even when ExecuteReader
        ' throws.
        Dim DR As SqlClient.SqlDataReader = Nothing

        Try

            ' The left join keeps an import whose user is missing; Uzivatel is then null and shows
            ' as empty.
            CMD.CommandText = _
         "SELECT " & _
       "     CROSS_Import.ID, " & _
       "     CROSS_Import.Zruseno, " & _
       "     CROSS_Import.Nazev, " & _
       "     CROSS_Import.Zacatek, " & _
       "     CROSS_Import.Konec , " & _
       "     CROSS_Import.Soubor , " & _
       "     CROSS_Import.Poznamka ,  " & _
       "			CROSS_Import.Report, " & _
       "     UZIVATELE.Jmeno + N' ' + UZIVATELE.Prijmeni AS Uzivatel, " & _
       "     CROSS_Import.Zruseno_Datum" & _
       " FROM " & _
       "       CROSS_Import " & _
       "        LEFT OUTER JOIN " & _
       "       UZIVATELE ON CROSS_Import.ID_Uzivatel = UZIVATELE.ID " & _
       " WHERE " & _
       "       CROSS_Import.ID=" & ImportID
            CMD.Connection = NETCore.Database.Connection
            DR = CMD.ExecuteReader

            ' When no row matches, the controls keep their designer values and no error is shown.
            If DR.Read Then

                ' Prefixing "" turns a DBNull field into an empty string before Trim.
                Me.Text = Translator.LocalizedStringByKey("<LS:2527#>") & " " & Trim("" & DR("Nazev")) & " " & Translator.LocalizedStringByKey("<LS:2528#>") & " " & Trim("" & DR("Zacatek"))
                TxtNazevImportu.Text = Trim("" & DR("Nazev"))
                TxtZacatek.Text = Trim("" & DR("Zacatek"))
                TxtKonec.Text = Trim("" & DR("Konec"))
                TxtPoznamka.Text = Trim("" & DR("Poznamka"))
                TxtDatabaze.Text = Trim("" & DR("Soubor"))
                TxtUzivatel.Text = Trim("" & DR("Uzivatel"))
                txtProtokol.Text = Trim("" & DR("Report"))

                ' Val gives 0 for both 0 and a null or empty value, so either shows the green
                ' status; any other number shows red with the cancellation date appended.
                If Val("" & DR("Zruseno")) = 0 Then
                    TxtStav.Text = Translator.LocalizedStringByKey("<LS:2529#>")
                    TxtStav.ForeColor = Color.LightSeaGreen
                Else
                    TxtStav.Text = Translator.LocalizedStringByKey("<LS:2530#>") & Trim("" & DR("Zruseno_Datum"))
                    TxtStav.ForeColor = Color.Red
                End If

            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Presentation Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " &
                       System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(DR, CMD)
        End Try

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        Close()

    End Sub

End Class
