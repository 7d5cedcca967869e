' Decides whether the current user may perform an action on a right identified by a GUID, fills a
' combo with a user's accounts, and reads or writes a per-user menu-visibility flag. All of these
' run SQL on the shared Database.Connection and take the current user's ID and group from
' CurrentConnection.mdCurrent.User. HaveAccess checks the user's own rights row first and falls
' back to the group row only when no user row exists. Each reader is passed with its command to
' Database.Close before the next query is opened on the same connection.
Namespace NETCore
Namespace Uzivatele

Public Class UserAdvancedRights
    ''' <summary>
    ''' Funkce ověří zda uživatel je oprávněn k požadované akci (typ)
    ''' </summary>
    ''' <param name="GUID">GUID záznamu oprávnění v DB</param>
    ''' <param name="Type">Typ akce pro kontrolu</param>
    ''' <param name="Name">Name for dialog in case that access is restricted</param>
    ''' <param name="Desc">Desc for dialog in case that access is restricted</param>
    ''' <returns>TRUE pokud je uživatel oprávněn. Pokud ne je vrácena FALSE a je zobrazen dialog umožňující restriction request na pozadí </returns>
    Public Shared Function HaveAccess(ByVal GUID As String, ByVal Type As AdvancedRightTypes, ByVal Name As String, ByVal Desc As String) As Boolean
        Try
            ' Supervisors are granted access at once, with no database lookup and no dialog.
            If CurrentConnection.mdCurrent.User.IsSupervisor = True Then : Return True : End If
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(" SELECT     * FROM UZIVATELE_AdvancedRights WHERE ID_Uzivatel=" & Core.CurrentConnection.mdCurrent.User.ID & " AND GUID=@GUID", Database.Connection)
            ' A Nothing GUID is sent as an empty string, so it matches only rows whose GUID is
            ' empty.
            cmd.Parameters.AddWithValue("@GUID", If(GUID, ""))
            Dim tmpDataReader As SqlClient.SqlDataReader
            tmpDataReader = cmd.ExecuteReader
            Dim vr As Boolean = False
            ' When a user row exists, its result is final and the group row is never read. For
            ' example, a user row with Allow_Edit=0 and a group row with Allow_Edit=1 gives False
            ' and shows the dialog.
            If tmpDataReader.Read = True Then
                Select Case Type
                    ' Appending "" turns DBNull into an empty string, which Val reads as 0. A NULL
                    ' flag therefore denies access, and only a numeric 1 grants it.
                    Case AdvancedRightTypes._View : If Val(tmpDataReader("Allow_View") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Edit : If Val(tmpDataReader("Allow_Edit") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Export : If Val(tmpDataReader("Allow_Export") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Delegate : If Val(tmpDataReader("Allow_Delegate") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Delete : If Val(tmpDataReader("Allow_Delete") & "") = 1 Then vr = True
                End Select
                ' The date check runs after the permission check and can only revoke access. A
                ' past DateRestrictionTo forces False even when the Allow flag is 1. A NULL date
                ' makes CDate throw, so the call ends in the Catch and returns False without the
                ' dialog.
                If Val(tmpDataReader("DateRestriction") & "") = 1 Then
                    'value is TRUE
                    If CDate(tmpDataReader("DateRestrictionTo")) < Now() Then vr = False
                End If

                Database.Close(tmpDataReader, cmd)
                ' The restricted-access dialog is modal and opens only after the reader has been
                ' closed.
                If vr = False Then : Dim dlg As New frmAdvancedRightRestrictedAccess(Name, Desc, Type) : dlg.ShowDialog()
                End If
                HaveAccess = vr : Exit Function
            End If
            ' Control reaches this line only when no user row was found, so vr is still False.
            Database.Close(tmpDataReader, cmd)
            ' The group fallback uses the same GUID and the same column rules, keyed by the user's
            ' group ID.
            cmd = New SqlClient.SqlCommand(" SELECT     * FROM UZIVATELE_AdvancedRights WHERE ID_Skupina=" & Core.CurrentConnection.mdCurrent.User.IDGroup & " AND GUID=@GUID", Database.Connection)
            cmd.Parameters.AddWithValue("@GUID", If(GUID, ""))
            tmpDataReader = cmd.ExecuteReader
            If tmpDataReader.Read = True Then
                Select Case Type
                    Case AdvancedRightTypes._View : If Val(tmpDataReader("Allow_View") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Edit : If Val(tmpDataReader("Allow_Edit") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Export : If Val(tmpDataReader("Allow_Export") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Delegate : If Val(tmpDataReader("Allow_Delegate") & "") = 1 Then vr = True
                    Case AdvancedRightTypes._Delete : If Val(tmpDataReader("Allow_Delete") & "") = 1 Then vr = True
                End Select
                If Val(tmpDataReader("DateRestriction") & "") = 1 Then
                    'value is TRUE
                    If CDate(tmpDataReader("DateRestrictionTo")) < Now() Then vr = False
                End If
                Database.Close(tmpDataReader, cmd)
            Else
                ' With neither a user row nor a group row, access is denied and the dialog below
                ' is shown.
                vr = False
                Database.Close(tmpDataReader, cmd)
            End If

            If vr = False Then : Dim dlg As New frmAdvancedRightRestrictedAccess(Name, Desc, Type) : dlg.ShowDialog()
            End If
            Return vr
        Catch ex As Exception
            ' In the Events interface the error is only logged and the function returns its
            ' default False without a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) : Exit Function
            ' Outside the Events interface, an error shows a message box and returns False, and
            ' the restricted-access dialog is not opened.
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation, Nothing) : Return False
        End Try
    End Function
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Opens the rights manager modally for one GUID. The five flags are passed through to the form
    ''' unchanged.
    ''' </summary>
    Public Shared Sub ShowAdvancedManagement(ByVal RightGUID As String, ByVal Name As String, ByVal Desc As String, ByVal ViewAllowOpen As Boolean, ByVal ViewAllowEdit As Boolean, ByVal ViewAllowExport As Boolean, ByVal ViewAllowDelegate As Boolean, ByVal ViewAllowDelete As Boolean)
        Dim f As New frmAdvancedRightsManager(RightGUID, Name, Desc, ViewAllowOpen, ViewAllowEdit, ViewAllowExport, ViewAllowDelegate, ViewAllowDelete) : f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Each value selects which Allow_ column HaveAccess reads. A Type outside 1–5 matches no Case,
    ''' so the result is False.
    ''' </summary>
    Public Enum AdvancedRightTypes
        _View = 1
        _Edit = 2
        _Export = 3
        _Delegate = 4
        _Delete = 5
    End Enum
End Class

''' <summary>
''' Všeobecné funkce pro práci s uživateli
''' </summary>
Public Class UI
    Public Shared Sub GetList_Accounts(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDUser As Integer)
        ' An ID of -1 leaves the combo with one disabled placeholder item keyed -1.
        If IDUser = -1 Then
            cBox.Items.Clear() : cBox.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1942#>")) : cBox.SelectedIndex = 0 : cBox.Enabled = False
            Exit Sub
        End If
        cBox.Enabled = True
        cBox.Items.Clear()
        ' The display text is built in SQL by self-joining UZIVATELE_Ucty as Skupiny to get the
        ' group login. When INDIV_RIGHTS is non-zero, a group login "G" becomes "(G +
        ' individuální)".
        Dim cmd As New SqlClient.SqlCommand("SELECT      UZIVATELE_Ucty.ID,             UZIVATELE_Ucty.ID_Uzivatel,             UZIVATELE_Ucty.ID_Skupina,             'Oprávnění pro účet : ' + UZIVATELE_Ucty.Login + ' (' + CASE WHEN isnull(UZIVATELE_Ucty.INDIV_RIGHTS,0) = 0 THEN isnull(Skupiny.Login,'') ELSE isnull(Skupiny.Login,'') + ' + individuální' END + ')' as Login  FROM       UZIVATELE_Ucty Left outer JOIN            UZIVATELE_Ucty Skupiny ON UZIVATELE_Ucty.ID_Skupina =             Skupiny.ID WHERE      UZIVATELE_Ucty.ID_Uzivatel=" & IDUser & " ORDER BY   UZIVATELE_Ucty.Login ", Database.Connection)
        Dim tmpReader As SqlClient.SqlDataReader = cmd.ExecuteReader

        ' The placeholder for no accounts ensures index 0 exists when SelectedIndex is set at the
        ' end.
        If tmpReader.HasRows = False Then
            cBox.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1943#>"))
        End If

        Do Until tmpReader.Read = False
            cBox.Items.Add(tmpReader("ID"), Trim(CStr(tmpReader("Login") & "")))
        Loop

        Database.Close(tmpReader, cmd)
        cBox.SelectedIndex = 0
    End Sub
End Class

End Namespace

Namespace Users
''' <summary>
''' Internal CORE class to store personal user settings and their references
''' </summary>
Public Class PersonalSetting
    ''' <summary>
    ''' There is no caching, so every get and set hits the database.
    ''' </summary>
    Public Shared Property InterfaceMenuVisible As Boolean
        Get
            Dim tmpCMD As New SqlClient.SqlCommand("SELECT isnull(Interface_MenuVisible,1) FROM UZIVATELE WHERE ID=" & CurrentConnection.mdCurrent.User.ID, Database.Connection)
            ' A NULL column reads as visible through isnull(...,1). A missing user row makes
            ' ExecuteScalar return Nothing, which becomes "" and then 0, so the getter returns
            ' False.
            Dim IMV As Boolean = IIf(Val(tmpCMD.ExecuteScalar & "") = 1, True, False)
            Database.Close(tmpCMD)
            Return IMV
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes exactly 1 or 0, so the getter's test for = 1 round-trips the
            ' value.
            Dim tmpCMD As New SqlClient.SqlCommand("UPDATE UZIVATELE SET Interface_MenuVisible=" & IIf(value = True, 1, 0) & " WHERE ID=" & CurrentConnection.mdCurrent.User.ID, Database.Connection)
            tmpCMD.ExecuteNonQuery()
            Database.Close(tmpCMD)
        End Set
    End Property
    Public Sub New()
    End Sub
End Class
End Namespace

End Namespace
