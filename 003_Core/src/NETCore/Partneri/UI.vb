' Looks up partners by a contact value, by ICO or by supplier shortcut, and fills lists of order
' groups and branches. Lookups use -1 for "not found" and query the shared Connection with nolock
' hints. FindByKontakt searches person contact lists first and falls back to partner contact
' lists. A branch hit is mapped to its IDSidla. The list methods either refill an UltraComboEditor
' or return a Collection.
Imports System.Reflection

Namespace NETCore.Partneri
Public Class UI

#Region "Enums"
    Public Enum SupllierSection
        ZakladniNastaveni = 1
        Nastroje = 2
        TvorbaCen = 3
        NakupniCenik = 4
        StavSkladuDodavatele = 5
        Minicross = 6
    End Enum
#End Region

#Region "PartnerSearchResult"
    ''' <summary>
    ''' Result of FindByKontakt: -1 marks an ID that was not found, and IDProvozovna is set only
    ''' when Partner.JeProvozovna reports the match as a branch.
    ''' </summary>
    Public Structure PartnerSearchResult
        Dim IDKontakt As Integer
        Dim IDProvozovna As Integer
        Dim IDOsoba As Integer
    End Structure
#End Region


    ''' <summary>
    ''' ExecuteScalar takes only the first row, so when several contacts match, which one is
    ''' returned depends on the order the database returns rows in.
    ''' </summary>
    Public Shared Function FindByKontakt(ByVal Kontakt As String, Optional ByVal Metoda As Core.Enums.MetodaHledani = Core.Enums.MetodaHledani.Kdekoli) As PartnerSearchResult
        Dim oCMD As SqlClient.SqlCommand
        ' With fewer than five non-space characters no search runs; IDKontakt and IDOsoba are -1,
        ' but IDProvozovna stays 0.
        If Len(Trim(Kontakt)) < 5 Then
            Return New UI.PartnerSearchResult With {.IDKontakt = -1, .IDOsoba = -1}
        Else
            Kontakt = MdCore.df.STRING_UnicodeFormat(Kontakt, False)
            Dim iKontakt As String
            ' Builds the LIKE wildcards: Kdekoli gives '%x%', ZacatekPole 'x%', KonecPole '%x',
            ' and PresnaHodnota leaves x unchanged.
            Select Case Metoda
                Case Core.Enums.MetodaHledani.Kdekoli : Kontakt = "%" & Kontakt & "%"
                Case Core.Enums.MetodaHledani.ZacatekPole : Kontakt = Kontakt & "%"
                Case Core.Enums.MetodaHledani.KonecPole : Kontakt = "%" & Kontakt
                Case Core.Enums.MetodaHledani.PresnaHodnota :
            End Select

            ' iKontakt starts from the already wildcarded value. The prefix strip below can
            ' therefore only match when no leading % was added, and the second Select adds the
            ' wildcards again; '%%x%%' matches the same rows as '%x%'.
            iKontakt = Kontakt
            'Format Phone numbers - remove specified numbers by settings => total number of phone digits
            If Core.Setting.SettingForPBX.UsedPBXInterfaceType = hardware.PBX.PBXInterfaceType.ThreeCX Then
                ' Applies only to the 3CX interface and only when the value is longer than the
                ' configured digit count. Example: with PresnaHodnota, 9 digits and a combined
                ' prefix of '00', '00123456789' (11 characters) becomes '123456789'.
                If iKontakt.Length > Core.Setting.SettingForPBX.ThreeCX_PhoneNumberDigits Then
                    Dim RemoveNumber As String = Trim(Setting.SettingForPBX.ThreeCX_LocalPrefix & Setting.SettingForPBX.ThreeCX_InternationalPrefix)
                    If iKontakt.StartsWith(RemoveNumber) Then iKontakt = Mid(iKontakt, RemoveNumber.Length + 1, iKontakt.Length - RemoveNumber.Length)
                End If
            End If

            Select Case Metoda
                Case Core.Enums.MetodaHledani.Kdekoli : iKontakt = "%" & iKontakt & "%"
                Case Core.Enums.MetodaHledani.ZacatekPole : iKontakt = iKontakt & "%"
                Case Core.Enums.MetodaHledani.KonecPole : iKontakt = "%" & iKontakt
                Case Core.Enums.MetodaHledani.PresnaHodnota :
            End Select

            ' The second LIKE is added only when stripping changed the value; @iKontakt is bound
            ' either way and is simply unused otherwise.
            oCMD = New SqlClient.SqlCommand("SELECT OsobaID from SYSTEM_Kontakty_Osoby_SeznamKontaktu with (nolock) " & _
                                            "where ObsahKontaktu_Unicode like @Kontakt" & IIf(iKontakt <> Kontakt, " OR ObsahKontaktu_Unicode like @iKontakt", ""), Connection)
            oCMD.Parameters.AddWithValue("@Kontakt", Kontakt)
            oCMD.Parameters.AddWithValue("@iKontakt", iKontakt)
            Dim res As New PartnerSearchResult With {.IDKontakt = -1, .IDProvozovna = -1}
            Dim Ident As Integer
            ' No row gives Nothing, which & "" turns into '' and Val into 0; the next line maps
            ' that to -1.
            Ident = CInt(Val(oCMD.ExecuteScalar & ""))
            res.IDOsoba = IIf(Ident > 0, Ident, -1)
            Close(oCMD)
            If res.IDOsoba <> -1 Then
                ' The value Osoby.DefaultInstance returns for the person is used as a contact ID.
                ' If it is a branch, it goes to IDProvozovna, and IDKontakt becomes its IDSidla.
                If Not Core.NETCore.Partneri.Partner.JeProvozovna(Osoby.DefaultInstance(res.IDOsoba)) Then
                    res.IDProvozovna = -1
                    res.IDKontakt = Osoby.DefaultInstance(res.IDOsoba)
                Else
                    res.IDProvozovna = Osoby.DefaultInstance(res.IDOsoba)
                    res.IDKontakt = Core.NETCore.Partneri.Partner.IDSidla(res.IDProvozovna)

                End If
            Else

                ' Reached only when no person matched. It searches the partners' own contact lists
                ' with the same patterns, and IDOsoba stays -1.
                oCMD = New SqlClient.SqlCommand("SELECT KontaktID from SYSTEM_Kontakty_SeznamKontaktu with (nolock) " & _
            "where ObsahKontaktu_Unicode like @Kontakt" & IIf(iKontakt <> Kontakt, " OR ObsahKontaktu_Unicode like @iKontakt", ""), Connection)
                oCMD.Parameters.AddWithValue("@Kontakt", Kontakt)
                oCMD.Parameters.AddWithValue("@iKontakt", iKontakt)
                res.IDProvozovna = -1
                res.IDKontakt = CInt(Val(oCMD.ExecuteScalar & ""))
                res.IDKontakt = IIf(res.IDKontakt > 0, res.IDKontakt, -1)
                res.IDOsoba = -1
                If res.IDKontakt > 0 Then
                    If Core.NETCore.Partneri.Partner.JeProvozovna(res.IDKontakt) Then
                        res.IDProvozovna = res.IDKontakt
                        res.IDKontakt = Core.NETCore.Partneri.Partner.IDSidla(res.IDProvozovna)
                        res.IDOsoba = -1
                    End If
                End If
                Close(oCMD)

            End If
            Return res
        End If

    End Function


    ''' <summary>
    ''' The trimmed length decides whether to search, but the untrimmed ICO is compared, so input
    ''' with leading spaces finds no row unless it is stored that way. Returns the first row's ID,
    ''' or -1.
    ''' </summary>
    Public Shared Function FindByICO(ByVal ICO As String) As Integer
        Dim oCMD As SqlClient.SqlCommand
        Dim oDR As SqlClient.SqlDataReader
        If Len(Trim(ICO)) < 5 Then
            Return -1
        Else
            oCMD = New SqlClient.SqlCommand("SELECT ID from SYSTEM_Kontakty with (nolock) WHERE ICO=@ICO ", Connection)
            oCMD.Parameters.AddWithValue("@ICO", ICO)
            oDR = oCMD.ExecuteReader
            If oDR.Read Then
                FindByICO = CInt(Val(oDR("ID") & ""))

            Else
                FindByICO = -1
            End If

            Close(oDR, oCMD)
        End If
    End Function


    Public Shared Function FindBySupplierShortcut(ByVal Shortcut As String) As Integer
        Dim oCMD As New SqlClient.SqlCommand
        Try
            ' Because this is LIKE on the trimmed shortcut, any % or _ in it act as wildcards.
            ' Rows with non-zero Archivace are skipped, and NULL counts as not archived.
            oCMD.CommandText = "SELECT ID FROM SYSTEM_Kontakty with (nolock) WHERE JeDodavatel_Zkratka Like @Shortcut AND isnull(Archivace,0)=0 "
            oCMD.Parameters.AddWithValue("@Shortcut", Trim(Shortcut))
            oCMD.Connection = Connection
            ' No row gives 0, which is turned into -1. When an exception occurs, nothing has been
            ' assigned, so the function returns 0.
            FindBySupplierShortcut = Val(oCMD.ExecuteScalar & "")
            If FindBySupplierShortcut = 0 Then FindBySupplierShortcut = -1
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString & "")
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString & "", MsgBoxStyle.Exclamation)
            End If
        Finally
            Close(oCMD)
        End Try
    End Function
  

    ''' <summary>
    ''' Refills the combo with each distinct order group, using the same trimmed text as both value
    ''' and label; isnull folds NULL into the empty group.
    ''' </summary>
    Public Shared Sub GetList_SkupinyObjednavek(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cBox.Items.Clear()
        Dim oCMD As New SqlClient.SqlCommand("SELECT isnull(Objednavky_Skupina,'') Objednavky_Skupina from SYSTEM_Kontakty with (nolock) GROUP BY isnull(Objednavky_Skupina,'') ", Connection)
        Dim oDR As SqlClient.SqlDataReader = oCMD.ExecuteReader
        Do While oDR.Read
            cBox.Items.Add(Trim(oDR("Objednavky_Skupina") & ""), Trim(oDR("Objednavky_Skupina") & ""))
        Loop
        Close(oDR, oCMD)
    End Sub

    Public Shared Function GetList_SkupinyObjednavek() As Collection
        Dim cBox As New Collection
        Dim oCMD As New SqlClient.SqlCommand("SELECT isnull(Objednavky_Skupina,'') Objednavky_Skupina from SYSTEM_Kontakty with (nolock) GROUP BY isnull(Objednavky_Skupina,'') ", Connection)
        Dim oDR As SqlClient.SqlDataReader = oCMD.ExecuteReader
        Do While oDR.Read
            ' Trimming can make two grouped values equal, such as ' A' and 'A', and Collection
            ' keys ignore case. The Contains check therefore avoids the duplicate-key error from
            ' Add.
            If Not cBox.Contains(Trim(oDR("Objednavky_Skupina") & "")) Then cBox.Add(Trim(oDR("Objednavky_Skupina") & ""), Trim(oDR("Objednavky_Skupina") & ""))

        Loop
        Close(oDR, oCMD)
        Return cBox
    End Function

  
    ''' <summary>
    ''' The first entry is the partner itself, labelled 'Fakturační adresa'. It is followed by its
    ''' branches (ID_Centraly = IDPartner, Je_Provozovna = 1, own ID excluded), each shown as
    ''' 'NazevFirmy (Mesto, Ulice)'.
    ''' </summary>
    Public Shared Sub ListOfProvozovny(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDPartner As Integer, ByVal SelectedID As Integer)
        cBox.Items.Clear()
        cBox.Items.Add(IDPartner, "Fakturační adresa")
        Dim oCMD As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT * FROM SYSTEM_Kontakty with (nolock) WHERE ID_Centraly=" & IDPartner & " AND Je_Provozovna=1 AND ID<>" & IDPartner, Connection)
        Dim oDR As SqlClient.SqlDataReader = oCMD.ExecuteReader
        Do While oDR.Read
            cBox.Items.Add(oDR("ID"), oDR("NazevFirmy") & " (" & oDR("Mesto") & ", " & oDR("Ulice") & ")")
        Loop
        Close(oDR, oCMD)
        ' Index 0 is the default. If SelectedID matches a later item, that item is selected, and
        ' when several match, the last one wins.
        cBox.SelectedIndex = 0
        If cBox.Items.Count > 1 Then
            For i As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(i).DataValue = SelectedID Then
                    cBox.SelectedIndex = i
                End If
            Next
        End If
    End Sub


End Class
End Namespace
