' Edits a single row of EXPORTY_StavSkladu_Settings, the one chosen by iID, as a dialog. The
' constructor calls Nacist, which copies the row's columns into the controls. BtnOk calls Ulozit
' to write them back with an UPDATE. A cancelled close in add-new mode deletes the row in
' FormClosing. SetTlacitka enables the FTP fields and groupNSG from the current choices, but only
' once iLoaded shows that loading has finished.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.Database
Imports Core.NETCore.Sklad.Export
Imports Core.Sklad.UI
Public Class SetExportStavu
#Region "Variables"
    ''' <summary>
    ''' Key of the settings row, used by the SELECT, the UPDATE and the DELETE alike.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, a cancelled close removes the row instead of leaving it in the table.
    ''' </summary>
    Private iAddNewMode As Boolean = False
    ''' <summary>
    ''' Stays False while Nacist fills the controls, so the ValueChanged and CheckedChanged events
    ''' raised by that filling do nothing in SetTlacitka.
    ''' </summary>
    Private iLoaded As Boolean = False

#End Region

    Public Sub New(ByVal _ID As Integer, ByVal _AddNewMode As Boolean)
        InitializeComponent()
        iID = _ID
        iAddNewMode = _AddNewMode
        ' Runs after InitializeComponent because it writes straight into the designer's controls.
        Nacist()
    End Sub
#Region "Functions"
    ''' <summary>
    ''' Rebuilds the two-item list and selects the item whose DataValue equals Typ.
    ''' </summary>
    Public Sub FillComboType(ByVal Typ As ExportType)
        Me.cboFormatExportu.Items.Clear()
        Me.cboFormatExportu.Items.Add(ExportType.Dorvonia, "Dorvonia Trading s.r.o.")
        Me.cboFormatExportu.Items.Add(ExportType.NSG, "Náš Servis Group s.r.o.")

        For i As Integer = 0 To cboFormatExportu.Items.Count - 1
            If cboFormatExportu.Items(i).DataValue = Typ Then
                cboFormatExportu.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' Typ matched no item, for example 0 from an empty IDFormat, so the first format is
        ' selected.
        cboFormatExportu.SelectedIndex = 0
    End Sub
    Private Sub Nacist()

        Dim cmd As New SqlCommand
        Dim Dr As SqlDataReader = Nothing
        Try
            cmd.CommandText = "SELECT * FROM EXPORTY_StavSkladu_Settings WITH (NOLOCK) WHERE ID=" & iID
            cmd.Connection = Connection
            Dr = cmd.ExecuteReader
            ' With no matching row the format combo is never filled, so SetTlacitka's read of
            ' SelectedItem cannot succeed, and the Catch then disables BtnOk.
            If Dr.Read = True Then
                ' Appending "" turns DBNull into an empty string, which Val reads as 0.
                FillComboType(Val(Dr("IDFormat") & ""))
                SeznamSkladu(Me.cboSklad, Val(Dr("IDSklad") & ""))

                Me.txtNazevSouboru.Text = Trim(Dr("OutputFile") & "")
                Me.txtNazevSlozky.Text = Trim(Dr("OutputFolder") & "")
                ' Flags are stored as 1/0, and any value other than 1 leaves the box unchecked.
                If Val(Dr("FTPUpload") & "") = 1 Then
                    Me.chkFTPUpload.Checked = True
                Else
                    Me.chkFTPUpload.Checked = False
                End If
                Me.txtFTPIPAdress.Text = Trim(Dr("FTPServer") & "")

                Me.txtFTPUser.Text = Trim(Dr("FTPLogin") & "")
                Me.txtFTPPass.Text = Trim(Dr("FTPPass") & "")
                Me.txtDestinationFTPFile.Text = Trim(Dr("FTPFileName") & "")
                If Val(Dr("FTPActive") & "") = 1 Then
                    Me.chkFTPActive.Checked = True
                Else
                    Me.chkFTPActive.Checked = False
                End If
                ' Invariant culture makes the decimal separator ".", which Val understands: 12.5
                ' becomes "12.5" and then 12.5. A comma culture would give "12,5", and Val would
                ' stop at the comma and return 12.
                Me.nmPrirazka.Value = Val(Convert.ToString(Dr("Prirazka"), Globalization.CultureInfo.InvariantCulture))
                Me.txtPoznamka.Text = Trim(Dr("Poznamka") & "")

                If Val(Dr("ZahrnoutNuloveStavy") & "") = 1 Then
                    Me.chkExportNuloveKarty.Checked = True
                Else
                    Me.chkExportNuloveKarty.Checked = False
                End If
            End If
            ' Set only after every control is filled, then SetTlacitka is called once to apply the
            ' loaded state.
            iLoaded = True
            SetTlacitka()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' A failed load leaves OK disabled, so partially filled controls can't overwrite the
            ' row.
            Me.BtnOk.Enabled = False
        Finally
            Database.Close(Dr, cmd)
        End Try


    End Sub
    ''' <summary>
    ''' The text fields go through parameters, while the format, warehouse, flag and markup values
    ''' are built into the SQL. Errors are passed on to BtnOk, which then keeps the form open.
    ''' </summary>
    Private Sub Ulozit()
        Dim cmd As New SqlCommand
        Try
            ' IIf writes 1/0 for the flags, which matches the "= 1" tests in Nacist.
            cmd.CommandText = "UPDATE EXPORTY_StavSkladu_Settings SET IDFormat=" & cboFormatExportu.SelectedItem.DataValue & ", " & _
            "IDSklad=" & cboSklad.SelectedItem.DataValue & ", " & _
            "OutputFile=@OutputFile, " & _
            "OutputFolder=@OutputFolder, " & _
            "FTPUpload=" & IIf(chkFTPUpload.Checked = True, 1, 0) & ", " & _
            "FTPServer=@FTPServer, " & _
            "FTPLogin=@FTPLogin, " & _
            "FTPPass=@FTPPass, " & _
            "FTPFileName=@FTPFileName, " & _
            "FTPActive=" & IIf(chkFTPActive.Checked = True, 1, 0) & ", " & _
            "Prirazka=" & cSQLnum(nmPrirazka.Value) & ", " & _
            "Poznamka=@Poznamka, " & _
            "ZahrnoutNuloveStavy=" & IIf(chkExportNuloveKarty.Checked = True, 1, 0) & _
            " WHERE ID=" & iID
            cmd.Parameters.AddWithValue("@OutputFile", txtNazevSouboru.Text)
            cmd.Parameters.AddWithValue("@OutputFolder", txtNazevSlozky.Text)
            cmd.Parameters.AddWithValue("@FTPServer", txtFTPIPAdress.Text)
            cmd.Parameters.AddWithValue("@FTPLogin", txtFTPUser.Text)
            cmd.Parameters.AddWithValue("@FTPPass", txtFTPPass.Text)
            cmd.Parameters.AddWithValue("@FTPFileName", txtDestinationFTPFile.Text)
            cmd.Parameters.AddWithValue("@Poznamka", txtPoznamka.Text)

            cmd.Connection = Connection

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            Database.Close(cmd)
        End Try

    End Sub
    ''' <summary>
    ''' The FTP fields follow chkFTPUpload, and groupNSG is enabled only for ExportType.NSG. Before
    ''' iLoaded is set, nothing changes.
    ''' </summary>
    Private Sub SetTlacitka()
        If iLoaded = True Then
            If chkFTPUpload.Checked = True Then
                Me.txtFTPIPAdress.Enabled = True
                Me.txtFTPUser.Enabled = True
                Me.txtFTPPass.Enabled = True
                Me.txtDestinationFTPFile.Enabled = True
                Me.chkFTPActive.Enabled = True

            Else
                Me.txtFTPIPAdress.Enabled = False
                Me.txtFTPUser.Enabled = False
                Me.txtFTPPass.Enabled = False
                Me.txtDestinationFTPFile.Enabled = False
                Me.chkFTPActive.Enabled = False

            End If
            ' SelectedItem is read directly, so the format combo must already hold items when this
            ' runs.
            Dim iTyp As ExportType = cboFormatExportu.SelectedItem.DataValue
            If iTyp = ExportType.NSG Then
                groupNSG.Enabled = True
            Else
                groupNSG.Enabled = False
            End If
        End If
    End Sub
#End Region
#Region "Control Events"
    Private Sub chkFTPUpload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFTPUpload.CheckedChanged
        SetTlacitka()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        Try
            ' Ulozit rethrows its errors, so a failed save reaches the Catch below.
            Ulozit()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' BtnOk's own DialogResult (OK) would still close the dialog as saved.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End Try
        ' Set only after a successful save, so FormClosing never deletes a row that was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
    Private Sub SetExportStavu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with the window's close button also leaves DialogResult as Cancel, so in add-new
        ' mode that discards the new row as well. "And" evaluates both sides, which is harmless
        ' here.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode = True Then
            Dim cmd As New SqlCommand
            Try

                cmd.CommandText = "DELETE FROM EXPORTY_StavSkladu_Settings WHERE ID=" & iID

                cmd.Connection = Connection

                cmd.ExecuteNonQuery()
            Catch ex As Exception

            Finally
                Database.Close(cmd)
            End Try
        End If
    End Sub

    Private Sub btnSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFolder.Click
        Try
            Dim fold As New Windows.Forms.FolderBrowserDialog
            ' A cancelled folder picker leaves the folder text unchanged.
            If fold.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtNazevSlozky.Text = fold.SelectedPath
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changing the format updates whether groupNSG is enabled.
    ''' </summary>
    Private Sub cboFormatExportu_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormatExportu.ValueChanged
        SetTlacitka()
    End Sub
#End Region

End Class
