' Dialog for choosing an entry of DOKLADY_CIS_Druh_Prijmu together with a date. The constructor
' fills CboDruhPrijmu from that table with IDDruhPrijmu passed in and sets the date picker from
' Datum. Date editing is allowed only when permission 488 is granted. Each change of selection
' looks up that row's Popis and shows it in LblPopis.
Imports VB = Microsoft.VisualBasic
Public Class frmDruhPrijmu

    Public Sub New(ByVal IDDruhPrijmu As Integer, ByVal Datum As Date)
        InitializeComponent()
        ' Must follow InitializeComponent, because the combo has to exist before it is filled.
        MdCore.df.dg_DB_Seznam("DOKLADY_CIS_Druh_Prijmu", CboDruhPrijmu, 1, IDDruhPrijmu, False, " ", True)
        DT_Prijemka.Value = Datum
        'Povolení změny Datumu Příjemky
        If (Uzivatele.Opravneni.OveritOpravneni(488, False)) Then
            DT_Prijemka.Enabled = True
        Else
            DT_Prijemka.Enabled = False
        End If

    End Sub


    Private Sub Get_DruhVydeje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Get_DruhVydeje_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ' Any error from Focus is ignored, such as when the combo cannot take focus at that
        ' moment.
        On Error Resume Next
        CboDruhPrijmu.Focus()
    End Sub


    Private Sub CboDruhVydeje_ValueChanged(sender As Object, e As EventArgs) Handles CboDruhPrijmu.ValueChanged
        Try
            Dim sSQLCommand As New SqlClient.SqlCommand("SELECT Popis,Statistiky from DOKLADY_CIS_Druh_Prijmu with (nolock) where ID=@ID", NETCore.Database.Connection)
            ' With nothing selected, the description is blanked and no query runs.
            If CboDruhPrijmu.SelectedItem Is Nothing Then
                LblPopis.Text = ""
                Exit Sub
            End If
            sSQLCommand.Parameters.AddWithValue("@ID", CboDruhPrijmu.SelectedItem.DataValue)
            Dim sSQLReader As SqlClient.SqlDataReader
            sSQLReader = sSQLCommand.ExecuteReader()
            Try
                If sSQLReader.Read Then
                    ' Appending "" turns a DBNull Popis into an empty string before Trim is
                    ' applied.
                    LblPopis.Text = Trim(sSQLReader.Item("Popis") & "")


                Else
                    ' "---" marks a selected ID that has no matching row.
                    LblPopis.Text = "---"
                End If
            Finally
                ' Closes the reader and command even if reading throws, before the outer Catch
                ' reports the error.
                NETCore.Database.Close(sSQLReader, sSQLCommand)
            End Try
        Catch ex As Exception
            ' For the Events interface type the error is logged as an event instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    
End Class
