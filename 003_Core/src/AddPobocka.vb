' A dialog that edits one row of NETCOM_PhoneLines, chosen by the ID passed to the constructor.
' The constructor loads the row right away. The load fills the checkboxes, shows or hides controls
' by PBX interface type, and then sets FormLoad and applies the group or extension wording. When
' the dialog closes with OK, the controls are written back with a single UPDATE. Cancelling in
' add-new mode deletes the row instead. The list of computer names is built from a network browse
' the first time the combo drops down.
Imports Core.NETCore, Core.hardware
Imports Infragistics.Win.UltraWinEditors
Imports NetworkComputers
Imports System.Data.SqlClient

Public Class AddPobocka



    ''' <summary>
    ''' Row key used in the WHERE clause of the load, the update and the delete.
    ''' </summary>
    Private iID As Integer
    ''' <summary>
    ''' When true, closing with Cancel deletes the row, so a row added for this dialog is discarded.
    ''' </summary>
    Private iAddNewMode As Boolean
    ''' <summary>
    ''' Decides which controls Nacist shows and which validation and licence rules apply. It is also
    ''' stored as its numeric value in the PBXType column.
    ''' </summary>
    Private ipbxtype As PBX.PBXInterfaceType
    ''' <summary>
    ''' Set after the first fill, so later drop-downs reuse the list without browsing the network
    ''' again.
    ''' </summary>
    Private ComboLoaded As Boolean = False
    ''' <summary>
    ''' Stays false while Nacist sets the checkboxes, so chkRegister_CheckedChanged and SetTlacitka
    ''' do nothing during loading.
    ''' </summary>
    Private FormLoad As Boolean = False
    ''' <summary>
    ''' Registration state as loaded. The licence check only runs when registration is switched on
    ''' for a line that was loaded unregistered.
    ''' </summary>
    Private RegisterExtension As Boolean = False
    ''' <summary>
    ''' Set when the load throws. FormClosing then skips the save so default control values do not
    ''' overwrite the stored row.
    ''' </summary>
    Private LoadFailed As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean, ByVal pbxtype As PBX.PBXInterfaceType)

        ' Volání pro návrháře.
        InitializeComponent()

        iID = ID
        iAddNewMode = AddNewMode
        ipbxtype = pbxtype

        ' Called after InitializeComponent because the load writes into the controls it creates.
        Me.Nacist()


    End Sub

    ''' <summary>
    ''' Fills the controls from the record. Val(x &amp; "") turns a DBNull into 0, so an empty flag
    ''' loads unchecked. Line_Num is loaded as text, so "0123" keeps its leading zero.
    ''' </summary>
    Private Sub Nacist()
        Dim sqq As New SqlCommand
        Dim RDR As SqlDataReader = Nothing
        Try
            sqq.CommandText = "SELECT * from NETCOM_PhoneLines WITH (NOLOCK) WHERE ID=" & iID

            sqq.Connection = NETCore.Database.Connection
            RDR = sqq.ExecuteReader

            ' If no row matches, the controls keep their designer values and LoadFailed stays
            ' false. The later UPDATE then simply matches no row.
            If RDR.Read Then



                txtKlapka.Text = Trim(RDR("Line_Num") & "")
                txtPopis.Text = Trim(RDR("Line_Name") & "")
                If Val(RDR("Is_Active") & "") = 1 Then
                    chkRegister.Checked = True
                    RegisterExtension = True
                Else
                    chkRegister.Checked = False
                    RegisterExtension = False
                End If
                If Val(RDR("Is_Controled") & "") = 1 Then
                    chkShowInManager.Checked = True
                Else
                    chkShowInManager.Checked = False
                End If
                If Val(RDR("RegisterAgent") & "") = 1 Then
                    chk_AgentStateChange.Checked = True
                Else
                    chk_AgentStateChange.Checked = False
                End If

                ' Ulozit writes 2 for a hunting group and 1 for an extension, as the line lists
                ' read them.
                If Val(RDR("ExtensionType") & "") = 2 Then
                    chkIsHountingGroup.Checked = True
                Else
                    chkIsHountingGroup.Checked = False

                End If
                If Val(RDR("CannotLogoutFromGroup") & "") = 1 Then
                    chkCannotLogoutFromQueue.Checked = True
                Else
                    chkCannotLogoutFromQueue.Checked = False
                End If
                ' Only the NexSpan branch reads ComputerName and shows the combo. Interface types
                ' not listed here keep the designer visibility.
                Select Case ipbxtype
                    Case PBX.PBXInterfaceType.NexSpan
                        cboComputerName.Visible = True
                        lblComputerName.Visible = True
                        cboComputerName.Text = Trim(RDR("ComputerName") & "")
                        chkRegister.Visible = True
                        chk_AgentStateChange.Visible = True
                        chkIsHountingGroup.Visible = True
                        chkCannotLogoutFromQueue.Visible = False
                    Case PBX.PBXInterfaceType.OmegaXapi
                        cboComputerName.Visible = False
                        lblComputerName.Visible = False
                        chkRegister.Visible = False
                        chk_AgentStateChange.Visible = False
                        chkIsHountingGroup.Visible = False
                        chkCannotLogoutFromQueue.Visible = False
                    Case PBX.PBXInterfaceType.ThreeCX
                        cboComputerName.Visible = False
                        lblComputerName.Visible = False
                        chkRegister.Visible = False
                        chk_AgentStateChange.Visible = False
                        chkIsHountingGroup.Visible = True
                        chkCannotLogoutFromQueue.Visible = True
                End Select

            End If

        Catch ex As Exception
            LoadFailed = True
            MsgBox("Nepodařilo se načíst údaje pobočky: " & ex.Message)
        Finally
            ' Runs whether or not the read succeeded, so the reader and command are released on
            ' every path.
            NETCore.Database.Close(RDR, sqq)
        End Try
        ' Set even after a failed load, so SetTlacitka applies the wording that matches the loaded
        ' hunting-group state.
        FormLoad = True
        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        Dim sqq As New SqlCommand
        Try
            ' Flags go in as literals, for example a checked hunting group gives ExtensionType=2
            ' and an unchecked one gives 1. The free-text fields are passed as parameters and
            ' trimmed.
            sqq.CommandText = "UPDATE NETCOM_PhoneLines SET " & _
                                "Line_Num=@LineNum, " & _
                                "Line_Name=@LineName , " & _
                                "Is_Active=" & IIf(chkRegister.Checked, 1, 0) & ", " & _
                                "Is_Controled=" & IIf(chkShowInManager.Checked, 1, 0) & ", " & _
                                "RegisterAgent=" & IIf(chk_AgentStateChange.Checked, 1, 0) & ", " & _
                                "ExtensionType=" & IIf(chkIsHountingGroup.Checked, 2, 1) & ", " & _
                                "CannotLogoutFromGroup=" & IIf(chkCannotLogoutFromQueue.Checked, 1, 0) & ", " & _
                                "PBXType=" & Val(ipbxtype) & ", " & _
                                "ComputerName=@ComputerName WHERE ID=" & iID
            sqq.Parameters.AddWithValue("@LineNum", Trim(txtKlapka.Text))
            sqq.Parameters.AddWithValue("@LineName", Trim(txtPopis.Text))
            sqq.Parameters.AddWithValue("@ComputerName", Trim(cboComputerName.Text))

            sqq.Connection = NETCore.Database.Connection
            sqq.ExecuteNonQuery()
        Catch
            ' Rethrown so FormClosing can show the error and keep the dialog open.
            Throw
        Finally
            NETCore.Database.Close(sqq)
        End Try


    End Sub

    Private Sub FillComputerNamesCombo()
        ' The current text is saved and put back after the list is rebuilt, so typing is not lost
        ' on the first drop-down.
        Dim ss As String = cboComputerName.Text
        If Not ComboLoaded Then

            ' The status window is shown during the enumeration and hidden once every domain's
            ' workstations have been added.
            NETCore.UserInterface.UI.TaskShow(Nothing, "Okolní počítače", "Procházím okolní počítače ...", "Zjištují se názvy okolních počítačů.")
            cboComputerName.Clear()

            Dim lx As Integer
            Dim ly As Integer
            ' Each domain is walked, and each of its workstation names is added to the combo.
            Dim nocsArray As DomainCollection = New DomainCollection
            For lx = 0 To nocsArray.Count - 1
                For ly = 0 To nocsArray.Item(lx).Workstations.Count - 1
                    cboComputerName.Items.Add(nocsArray.Item(lx).Workstations.Item(ly).Name)
                Next ly
            Next lx
            NETCore.UserInterface.UI.TaskHide()

        End If
        ComboLoaded = True
        cboComputerName.Text = ss

    End Sub


    ''' <summary>
    ''' Stops at the first rule that fails and returns False. A missing computer name on NexSpan
    ''' only warns. For example, with NexspanExtensionDigits = 4, the number "123" is rejected.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Trim(CStr(cboComputerName.Text.Length)) = 0 And ipbxtype = PBX.PBXInterfaceType.NexSpan Then
            MsgBox("Nezadali jste jméno počítače , tuto pobočku nebude možno zaregistrovat do skupiny")
        End If
        If Not MdCore.df.STRING_IsNumeric(txtKlapka.Text) Then
            MsgBox("Zadali jste neplatný formát čísla pobočky (klapka).")
            Return False
        End If
        If ipbxtype = PBX.PBXInterfaceType.NexSpan AndAlso txtKlapka.Text.Length <> Setting.SettingForPBX.NexspanExtensionDigits Then
            MsgBox("Zadali jste číslo pobočky s nesprávným počtem číslic! ( Dle nastavení telefonní ústředny ).")
            Return False
        End If
        ' A lookup result of -1 means no line uses this computer, and iID means it is this line.
        ' Any other ID is a conflict.
        If Phone.UI.GetLineIDByComputerName(cboComputerName.Text) <> iID Then
            If Phone.UI.GetLineIDByComputerName(cboComputerName.Text) <> -1 Then
                MsgBox("Zadali jste jméno počítače, který je již přiřazen k jiné pobočce. Odeberte prosím počítač z předešlého umístění.")
                Return False
            End If

        End If

        ' The same rule applies to the line number: iID or -1 passes, and any other line ID
        ' rejects.
        If Phone.UI.GetLineIDByLineNum(txtKlapka.Text) <> iID Then
            If Phone.UI.GetLineIDByLineNum(txtKlapka.Text) = -1 Then
                Return True
            Else
                MsgBox("Zadali jste číslo pobočky, která je již v systému nakonfigurována. Odeberte prosím pobočku.")
                Return False
            End If

        End If


        Return True

    End Function

    Private Sub AddPobocka_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only in add-new mode is a cancelled dialog allowed to remove its row.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel And iAddNewMode Then
            Dim SQL As New SqlCommand("DELETE FROM NETCOM_PhoneLines WHERE ID=" & iID, NETCore.Database.Connection)
            SQL.ExecuteNonQuery()
            NETCore.Database.Close(SQL)

        End If
        ' A failed save sets e.Cancel, so the form stays open with the user's edits still in
        ' place.
        If Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso Not LoadFailed Then
            Try
                Ulozit()
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit údaje pobočky: " & ex.Message)
                e.Cancel = True
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The list is filled lazily, which delays the network browse until the user actually opens the
    ''' combo.
    ''' </summary>
    Private Sub cboComputerName_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboComputerName.BeforeDropDown
        FillComputerNamesCombo()
    End Sub

    Private Sub chkRegister_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegister.CheckedChanged
        ' The check applies only after loading, only when switching on registration for a line
        ' loaded unregistered, and only for NexSpan. For example, with 10 licences used of 10, the
        ' box is cleared again. That re-raises this event with Checked false, so the check does
        ' not loop.
        If Me.chkRegister.Checked And Not Me.RegisterExtension And Me.FormLoad And (Me.ipbxtype = PBX.PBXInterfaceType.NexSpan) Then
            If Setting.SettingForPBX.NexspanUsedLicenceCount >= Setting.SettingForPBX.NexspanLicenceCount Then
                MsgBox("Překročili jste maximální možný počet poboček k registraci (" & Setting.SettingForPBX.NexspanLicenceCount & "), prosím odeberte některé z poboček právo registrace ")
                Me.chkRegister.Checked = False
            End If
        End If

    End Sub

    Private Sub chkIsHountingGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsHountingGroup.CheckedChanged
        SetTlacitka()
    End Sub
    ''' <summary>
    ''' Does nothing until loading ends. Group mode disables the agent-state, manager and
    ''' computer-name controls and relabels the fields for a group. Registration stays enabled in
    ''' both modes.
    ''' </summary>
    Private Sub SetTlacitka()
        If FormLoad Then

            If chkIsHountingGroup.Checked Then
                chk_AgentStateChange.Enabled = False
                chkRegister.Enabled = True
                chkRegister.Text = "Registrovat skupinu pro dohled v telefonní ústředně "
                chkShowInManager.Enabled = False
                cboComputerName.Enabled = False
                txtCisloPobocky.Text = "Číslo skupiny :"
                txtNazevPobocky.Text = "Název skupiny :"


            Else
                chk_AgentStateChange.Enabled = True
                chkRegister.Enabled = True
                chkRegister.Text = "Registrovat pobočku pro dohled v telefonní ústředně "
                chkShowInManager.Enabled = True
                cboComputerName.Enabled = True
                txtCisloPobocky.Text = "Číslo pobočky :"
                txtNazevPobocky.Text = "Název pobočky :"


            End If
        End If

    End Sub



End Class
