' A dialog edits one row of VRACENKY_Pravidla, chosen by the ID given to the constructor. Nacist
' fills the controls from that row as the form is built, and the Closing handler decides what
' happens to it. BtnOK and BtnStorno set DialogResult and close; OK saves the controls back
' through Ulozit, while Cancel deletes the row when AddNewMode is set. Every change of a solution
' option re-runs SetButtonLayout, which enables or disables the return-to-supplier checkbox.
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.Sklad
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports system.Data.SqlClient

Public Class AddZpetnyListVyhodnoceni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the edited row, used in the SELECT, UPDATE and DELETE; the constructor always
    ''' replaces the -1.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, closing with Cancel deletes the row iID points to instead of leaving it in the
    ''' table.
    ''' </summary>
    Private AddNewMode As Boolean = False

    Public Sub New(ID As Integer, AddNewMode As Boolean)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AddNewMode = AddNewMode
        iID = ID
        ' Must run after InitializeComponent, because it writes to the controls, and after iID is
        ' set, because the query uses it.
        Nacist()
    End Sub
    Private Sub Nacist()
        Dim SQLCommand As New SqlCommand
        Dim rsDB As SqlDataReader
        Try

            SQLCommand.CommandText = "SELECT * from VRACENKY_Pravidla where ID=" & iID
            SQLCommand.Connection = Database.Connection
            rsDB = SQLCommand.ExecuteReader
            If rsDB.Read = True Then
                ' Appending "" turns a NULL column into an empty string. Ulozit stores "A|B|C",
                ' which splits back into three parts; an empty or single-part value leaves the
                ' boxes as they are.
                Dim A As Array = Split(Trim(rsDB("Pravidlo") & ""), "|")
                If A.Length > 1 Then
                    Me.txtIdentifA.Text = A(0)
                    Me.txtIdentifB.Text = A(1)
                    Me.txtIdentifC.Text = A(2)
                End If
                ' Val gives 0 for an empty or NULL value, which falls through to opt_RES_Neni. The
                ' codes 1, 4, 5 and 6 are read back from the Solution values Ulozit stores, so
                ' this mapping and Ulozit's must stay in step.
                Select Case CInt(Val(rsDB("IDReseni") & ""))
                    Case 6
                        Me.opt_RES_Odkup.Checked = True
                    Case 4
                        Me.Opt_RES_Zaslzpet.Checked = True
                    Case 5
                        Me.Opt_RES_Storno.Checked = True
                    Case 1
                        Me.opt_RES_Dobropis.Checked = True
                    Case Else
                        Me.opt_RES_Neni.Checked = True
                End Select
                ' The checkbox is ticked only when the stored value is exactly 1.
                Me.chkVratitDodavateli.Checked = IIf(Val(rsDB("VratitDodavateli") & "") = 1, True, False)
            End If

        Catch ex As Exception
            MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(rsDB, SQLCommand)
        End Try
    End Sub
    Private Sub Ulozit()
        Dim SQLCommand As New SqlCommand
        Dim R As String
        Dim D As NETCore.ZpetneListy.Enums.Solution

        Try
            ' Empty boxes still keep their separators. For example, "X", "" and "" give "X||",
            ' which Nacist again splits into three parts.
            R = Trim(txtIdentifA.Text) & "|" & Trim(txtIdentifB.Text) & "|" & Trim(txtIdentifC.Text)

            If opt_RES_Dobropis.Checked Then
                D = NETCore.ZpetneListy.Enums.Solution.TakeBack
            ElseIf Opt_RES_Zaslzpet.Checked Then
                D = NETCore.ZpetneListy.Enums.Solution.SendBackToCustomer
            ElseIf Opt_RES_Storno.Checked Then
                D = NETCore.ZpetneListy.Enums.Solution.StornoDocument
            ElseIf opt_RES_Odkup.Checked Then
                D = NETCore.ZpetneListy.Enums.Solution.Purchase
            Else
                ' With no option checked, 0 is stored, and Nacist shows that as opt_RES_Neni.
                D = 0
            End If

            ' Only the text rule passes through CorrectSQLString. The solution code and the 0/1
            ' flag are numbers from the code and are concatenated directly.
            SQLCommand.CommandText = "UPDATE     VRACENKY_Pravidla SET " & _
             "           Pravidlo='" & Database.CorrectSQLString(R) & "', " & _
              "                   IDReseni=" & D & ", " & _
               "                   VratitDodavateli=" & IIf(chkVratitDodavateli.Checked, 1, 0) & " " & _
            "WHERE      ID=" & iID
            SQLCommand.Connection = Database.Connection
            SQLCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' The error goes to the events list for the Events interface type, and to a message
            ' box for any other type.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
        End Try

        '---------------------------------------------------------------------------------------------
        Sklady.PovolitPristupStrediska(iID, CurrentConnection.mdCurrent.IDStredisko)
    End Sub

    Private Sub Add_Sklad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saving happens here rather than in BtnOK_Click, so any close with DialogResult OK writes
        ' the controls to the row.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then Ulozit()
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            ' A cancelled add removes the row, so nothing is left behind for the abandoned entry.
            If AddNewMode = True Then
                Dim SQLCommand As New SqlClient.SqlCommand
                Try

                    SQLCommand.CommandText = "DELETE VRACENKY_Pravidla WHERE ID=" & iID
                    SQLCommand.Connection = Database.Connection
                    SQLCommand.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(SQLCommand)
                End Try
            End If
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DialogResult is set before Close so that the Closing handler can read it and choose
        ' between saving and deleting.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region " Procedures Enabled / Disabled Buttons "

    ''' <summary>
    ''' The return-to-supplier checkbox is enabled only for the Dobropis and Storno solutions.
    ''' Disabling it does not clear its tick, so Ulozit still stores whatever state it holds.
    ''' </summary>
    Private Sub SetButtonLayout()
        If opt_RES_Dobropis.Checked = True Then
            'dobropis
            chkVratitDodavateli.Enabled = True
        ElseIf opt_RES_Odkup.Checked = True Then
            'odkup
            chkVratitDodavateli.Enabled = False
        ElseIf Opt_RES_Storno.Checked = True Then
            'storno
            chkVratitDodavateli.Enabled = True
        ElseIf Opt_RES_Zaslzpet.Checked = True Then
            'zaslat zpet
            chkVratitDodavateli.Enabled = False
        ElseIf opt_RES_Neni.Checked = True Then
            'none
            chkVratitDodavateli.Enabled = False
        Else
            chkVratitDodavateli.Enabled = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' These handlers also fire when Nacist checks an option during construction, so the checkbox
    ''' state matches the loaded solution from the start.
    ''' </summary>
    Private Sub opt_RES_Neni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_RES_Neni.CheckedChanged
        SetButtonLayout()
    End Sub

    Private Sub opt_RES_Dobropis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_RES_Dobropis.CheckedChanged
        SetButtonLayout()
    End Sub

    Private Sub opt_RES_Odkup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_RES_Odkup.CheckedChanged
        SetButtonLayout()
    End Sub

    Private Sub Opt_RES_Storno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_RES_Storno.CheckedChanged
        SetButtonLayout()
    End Sub

    Private Sub Opt_RES_Zaslzpet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_RES_Zaslzpet.CheckedChanged
        SetButtonLayout()
    End Sub

End Class
